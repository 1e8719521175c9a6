Imports System.IO
Imports System.Text.RegularExpressions

''' <summary>
''' The shared helpers that 010's classes and the programs that use 010 call as
''' welteTix.HelperFunctions. This part holds the rules that need no dialog: file names, phone
''' numbers, state names, addresses, RTF text, times and the Boolean/Integer flags (the
''' members that open the credential, document and printer dialogs come with the forms).
''' </summary>
Partial Public Class HelperFunctions

    Public Shared Function IsRTFText(ByVal sText As String) As Boolean

        Dim bRC As Boolean = False
        ' The length check comes first so Substring cannot throw on text shorter than five
        ' characters. The "{\rtf" match is case-sensitive.
        If sText.Length >= 5 Then
            If sText.Substring(0, 5) = "{\rtf" Then
                bRC = True
            End If
        End If

        Return bRC

    End Function

    ''' <summary>
    ''' Replaces each character Windows forbids in file names, e.g. "12/34:5" becomes "12!34^5".
    ''' Different inputs can map to one name: "A/B" and "A!B" both give "A!B".
    ''' </summary>
    Public Shared Function ValidFileName(ByVal fileNo As String) As String

        On Error Resume Next

        Dim validFileNumber As String = fileNo.Trim()

        If validFileNumber.Length = 0 Then

            Return validFileNumber

        End If

        validFileNumber = Replace(validFileNumber, "/", "!")
        validFileNumber = Replace(validFileNumber, "\", "@")
        validFileNumber = Replace(validFileNumber, "|", "#")
        validFileNumber = Replace(validFileNumber, "?", "$")
        validFileNumber = Replace(validFileNumber, "*", "%")
        validFileNumber = Replace(validFileNumber, ":", "^")
        validFileNumber = Replace(validFileNumber, "<", "(")
        validFileNumber = Replace(validFileNumber, ">", ")")
        validFileNumber = Replace(validFileNumber, """", "_")

        ValidFileName = validFileNumber

        Return ValidFileName

    End Function

    ''' <summary>
    ''' Turns stored "HHMM" or "HHMMSS" text into 12-hour time, e.g. "1430" gives "02:30 PM". Two
    ''' leading blanks count as hour 00. Any other length gives "__:__", and an unparsable time
    ''' gives "".
    ''' </summary>
    Public Shared Function FormatHHMMSS(ByVal ItemTime As Object, ByVal bShowSeconds As Boolean) As String


        Dim itemTimeStr = ItemTime.ToString()
        Dim sHours As String = Left(itemTimeStr, 2)
        Dim sTimeWithColons As String
        Dim sRC As String = ""
        If sHours = "  " Then
            sHours = "00"
        End If

        Select Case itemTimeStr.Length
            Case 4
                '"400" 
                sTimeWithColons = sHours & ":" & Right(itemTimeStr, 2)
                Dim dt As DateTime
                ' Today's date is prefixed only so TryParse accepts the text; the output format
                ' drops it.
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    sRC = dt.ToString("hh:mm tt")
                End If
            Case 6
                '"410333"  
                sTimeWithColons = sHours & ":" & Mid(itemTimeStr, 3, 2)
                Dim dt As DateTime
                If DateTime.TryParse(DateTime.Now.Month.ToString() & "/" & DateTime.Now.Day.ToString() & "/" & DateTime.Now.Year.ToString() & " " & sTimeWithColons, dt) Then
                    If bShowSeconds Then
                        sRC = dt.ToString("hh:mm:ss tt")
                    Else
                        sRC = dt.ToString("hh:mm tt")
                    End If
                End If
            Case Else
                sRC = "__:__"
        End Select

        FormatHHMMSS = sRC

        Return sRC

    End Function

    Public Shared Function BooleanToInteger(ByVal value As Boolean) As Integer
        Select Case value
            Case True
                Return CType(1, Integer)
            Case Else
                Return CType(0, Integer)
        End Select
    End Function
    ''' <summary>
    ''' Only "true" (any case, trimmed) gives 1, so "1" or "yes" give 0.
    ''' </summary>
    Public Shared Function BooleanToInteger(ByVal value As String) As Integer
        Select Case value.Trim.ToLower
            Case "true"
                Return CType(1, Integer)
            Case Else
                Return CType(0, Integer)
        End Select
    End Function
    Public Shared Function IntegerToBoolean(ByVal value As Integer) As Boolean
        Select Case value
            Case 0
                Return False
            Case Else
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Blank or "0" give False; anything else, including "false", gives True.
    ''' </summary>
    Public Shared Function IntegerToBoolean(ByVal value As String) As Boolean
        If value.Trim = String.Empty Then
            Return False
        End If
        Select Case value.Trim
            Case "0"
                Return False
            Case Else
                Return True
        End Select
    End Function

    ' Keeps only the digits and lays them out as "(###) ###-####", so "555.123.4567" gives
    ' "(555) 123-4567"; extra digits go into the area code. Empty input comes back as it was, and
    ' digits too many for a number come back bare.
    Public Shared Function PhoneNumberFormat(ByVal phone As String) As String
        If String.IsNullOrEmpty(phone) Then Return phone
        Dim digits As String = Regex.Replace(phone, "[^\d]", "")
        Dim number As Long
        If Not Long.TryParse(digits, number) Then Return digits
        Return number.ToString("(###) ###-####")
    End Function

    ' "New Jersey" or "NJ" gives "NJ"; String.Empty when the state is unknown.
    Public Shared Function StateNameToInitials(ByVal stateName As String) As String
        Return StateRoutinesClass.StateNameToInitials(stateName)
    End Function

    ' "NJ" gives "New Jersey"; String.Empty when the initials are unknown.
    Public Shared Function StateInitialsToName(ByVal initials As String) As String
        Return StateRoutinesClass.StateInitialsToName(initials)
    End Function

    ' The address as the labels and the buyer/seller property show it: the street lines, then
    ' "City, ST ZIP", one per line; empty parts leave no blank line.
    Public Shared Function MakeAddress(ByVal street1 As String, ByVal street2 As String, ByVal city As String, ByVal state As String, ByVal zip As String) As String
        Dim lines As New List(Of String)
        If Not String.IsNullOrWhiteSpace(street1) Then lines.Add(street1.Trim())
        If Not String.IsNullOrWhiteSpace(street2) Then lines.Add(street2.Trim())
        Dim cityLine As String = If(city, String.Empty).Trim()
        Dim stateZip As String = (If(state, String.Empty).Trim() & " " & If(zip, String.Empty).Trim()).Trim()
        If cityLine <> String.Empty AndAlso stateZip <> String.Empty Then cityLine &= ", "
        cityLine &= stateZip
        If cityLine <> String.Empty Then lines.Add(cityLine)
        Return String.Join(Environment.NewLine, lines)
    End Function

    ' The plain text of a memo that may hold RTF; text that is not RTF comes back as it was.
    Public Shared Function GetTextFromRTF(ByVal text As String) As String
        If text Is Nothing OrElse Not IsRTFText(text) Then Return text
        Using box As New RichTextBox()
            box.Rtf = text
            Return box.Text
        End Using
    End Function

End Class
