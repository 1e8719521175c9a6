''' <summary>
''' Splits a "City, State ZIP" string into its pieces and turns a state name into its two-letter
''' postal code. DecodeCityStateZIP finds the first comma with InStr, then calls BlankInstr with a
''' start past the end of the string so it scans backward for the last blank. The text between the
''' comma and that blank becomes the state, and the text after the blank becomes the ZIP. The three
''' parsing routines run under On Error Resume Next, so a runtime error skips the failing statement
''' instead of raising it. StateNameToInitials is independent and uses a fixed name-to-code table.
''' </summary>
Public Class StateNamesRoutines

    ''' <summary>
    ''' The three parts come back through the ByRef parameters; the input string is the last
    ''' argument.
    ''' </summary>
    Public Shared Sub DecodeCityStateZIP(ByRef cityName As String, ByRef stateName As String, ByRef ZIPCode As String, CityStateZIP As String)
        On Error Resume Next

        Dim StringLen As Integer
        Dim NextCommaPos As Integer
        Dim LastBlankPos As Integer

        ' With no comma, the whole input is returned as the city, and the state and ZIP stay
        ' empty.
        cityName = CityStateZIP
        stateName = ""
        ZIPCode = ""
        NextCommaPos = InStr(1, CityStateZIP, ",")
        If NextCommaPos > 0 Then
            cityName = Trim(Left(CityStateZIP, NextCommaPos - 1))

            'Skip past comma and any following blanks
            NonBlankInstr(NextCommaPos + 1, CityStateZIP)

            'Find last blank past comma
            StringLen = Len(CityStateZIP)
            ' A start of Len+1 makes BlankInstr scan backward, so it returns the last blank in the
            ' string, or 0 if there is none.
            LastBlankPos = BlankInstr(StringLen + 1, CityStateZIP)    'Scan from last byte
            ' Trace for "Springfield, IL 62701": the comma is at 12 and the last blank at 16, so
            ' the ZIP is "62701". The state length is 16-12=4, and Mid(13,4) gives " IL ", which
            ' trims to "IL".
            If LastBlankPos > NextCommaPos Then
                ZIPCode = Trim(Mid(CityStateZIP, LastBlankPos))
                Dim stateNameLength = LastBlankPos - NextCommaPos
                If stateNameLength > 0 Then
                    stateName = Trim(Mid(CityStateZIP, NextCommaPos + 1, stateNameLength))
                End If
            Else
                ' With no blank after the comma, as in "Boston,MA", everything after the comma
                ' lands in the ZIP for now.
                ZIPCode = Trim(Mid(CityStateZIP, NextCommaPos + 1))
            End If

            ' Moves a lone token into the state. For "Boston, MA" the last blank is at 8 and the
            ' comma at 7, so the ZIP is "MA" and the state slice " " trims to empty, giving state
            ' "MA" and an empty ZIP.
            If stateName = "" And Not String.IsNullOrEmpty(ZIPCode) Then
                stateName = ZIPCode
                ZIPCode = ""
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns the 1-based position of the first blank found scanning forward from startPos, or 0
    ''' if there is none. A startPos of 0 or less is treated as 1.
    ''' </summary>
    Public Shared Function BlankInstr(startPos As Integer, sourceString As String) As Integer
        On Error Resume Next

        Dim Pntr, StartAt, Statestep, StopAfter As Integer
        Dim checkChar As String
        BlankInstr = 0

        StartAt = startPos
        Statestep = 1
        StopAfter = Len(sourceString)

        If StartAt <= 0 Then StartAt = 1
        ' A start past the end reverses the scan: for a 21-character string and start 22, it
        ' checks positions 21 down to 1. For an empty string the loop runs from 0 to 1 with Step
        ' -1, does nothing and returns 0.
        If StartAt > Len(sourceString) Then
            StartAt = Len(sourceString)
            StopAfter = 1
            Statestep = -1
        End If
        For Pntr = StartAt To StopAfter Step Statestep
            checkChar = Mid(sourceString, Pntr, 1)
            If checkChar = " " Then
                BlankInstr = Pntr
                Exit For
            End If
        Next Pntr
    End Function
    ''' <summary>
    ''' Mirrors BlankInstr with the test inverted: it returns the first non-blank position, with the
    ''' same clamping and backward-scan rule.
    ''' </summary>
    Public Shared Function NonBlankInstr(startPos As Integer, sourceString As String) As Integer
        On Error Resume Next
        Dim Pntr, StartAt, Statestep, StopAfter As Integer
        Dim checkChar As String
        NonBlankInstr = 0

        StartAt = startPos
        Statestep = 1
        StopAfter = Len(sourceString)

        If StartAt <= 0 Then StartAt = 1
        If StartAt > Len(sourceString) Then
            StartAt = Len(sourceString)
            StopAfter = 1
            Statestep = -1
        End If
        For Pntr = StartAt To StopAfter Step Statestep
            checkChar = Mid(sourceString, Pntr, 1)
            If checkChar <> " " Then
                NonBlankInstr = Pntr
                Exit For
            End If
        Next Pntr

    End Function

    Public Shared Function StateNameToInitials(sStateGiven As String) As String

        ' Case, surrounding blanks, periods and commas are normalized first, so "n.y." becomes
        ' "NY". Inner spaces are left as they are, so multi-word names must use single spaces to
        ' match.
        Dim sState As String = Trim(UCase(sStateGiven))

        sState = Replace(sState, ".", "")
        sState = Replace(sState, ",", "")
        Dim sStateOut As String = String.Empty

        Dim sStateLen As Int16 = Len(sState)

        If sStateLen = 0 Then
            ' Empty or blank input returns Nothing, unlike an unmatched name.
            Return Nothing

        ElseIf sStateLen = 2 Then
            ' Any two-character result is passed back unchecked as if it were already a code.
            sStateOut = sState
            Return sStateOut

        Else
            Select Case sState
                Case "ALABAMA"
                    sStateOut = "AL"
                Case "ALASKA"
                    sStateOut = "AK"
                Case "ARIZONA"
                    sStateOut = "AZ"
                Case "ARKANSAS"
                    sStateOut = "AR"
                Case "CALIFORNIA"
                    sStateOut = "CA"
                Case "COLORADO"
                    sStateOut = "CO"
                Case "CONNECTICUT"
                    sStateOut = "CT"
                Case "DISTRICT OF COLUMBIA"
                    sStateOut = "DC"
                Case "DELAWARE"
                    sStateOut = "DE"
                Case "FLORIDA"
                    sStateOut = "FL"
                Case "GEORGIA"
                    sStateOut = "GA"
                Case "HAWAII"
                    sStateOut = "HI"
                Case "IDAHO"
                    sStateOut = "ID"
                Case "ILLINOIS"
                    sStateOut = "IL"
                Case "INDIANA"
                    sStateOut = "IN"
                Case "IOWA"
                    sStateOut = "IA"
                Case "KANSAS"
                    sStateOut = "KS"
                Case "KENTUCKY"
                    sStateOut = "KY"
                Case "LOUISIANA"
                    sStateOut = "LA"
                Case "MAINE"
                    sStateOut = "ME"
                Case "MARYLAND"
                    sStateOut = "MD"
                Case "MASSACHUSETTS"
                    sStateOut = "MA"
                Case "MICHIGAN"
                    sStateOut = "MI"
                Case "MINNESOTA"
                    sStateOut = "MN"
                Case "MISSISSIPPI"
                    sStateOut = "MS"
                Case "MISSOURI"
                    sStateOut = "MO"
                Case "MONTANA"
                    sStateOut = "MT"
                Case "NEBRASKA"
                    sStateOut = "NE"
                Case "NEVADA"
                    sStateOut = "NV"
                Case "NEW HAMPSHIRE"
                    sStateOut = "NH"
                Case "NEW JERSEY"
                    sStateOut = "NJ"
                Case "NEW MEXICO"
                    sStateOut = "NM"
                Case "NEW YORK"
                    sStateOut = "NY"
                Case "NORTH CAROLINA"
                    sStateOut = "NC"
                Case "NORTH DAKOTA"
                    sStateOut = "ND"
                Case "OHIO"
                    sStateOut = "OH"
                Case "OKLAHOMA"
                    sStateOut = "OK"
                Case "OREGON"
                    sStateOut = "OR"
                Case "PENNSYLVANIA"
                    sStateOut = "PA"
                Case "PUERTO RICO"
                    sStateOut = "PR"
                Case "RHODE ISLAND"
                    sStateOut = "RI"
                Case "SOUTH CAROLINA"
                    sStateOut = "SC"
                Case "SOUTH DAKOTA"
                    sStateOut = "SD"
                Case "TENNESSEE"
                    sStateOut = "TN"
                Case "TEXAS"
                    sStateOut = "TX"
                Case "UTAH"
                    sStateOut = "UT"
                Case "VERMONT"
                    sStateOut = "VT"
                Case "VIRGINIA"
                    sStateOut = "VA"
                Case "WASHINGTON"
                    sStateOut = "WA"
                Case "WEST VIRGINIA"
                    sStateOut = "WV"
                Case "WISCONSIN"
                    sStateOut = "WI"
                Case "WYOMING"
                    sStateOut = "WY"
            End Select
            ' A name not in the table returns String.Empty. For example, "Washington, D.C."
            ' normalizes to "WASHINGTON DC", which matches no case.
            Return sStateOut
        End If

    End Function
End Class
