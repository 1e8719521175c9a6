''' <summary>
''' Helper routines that split multi-line text into name and address fields, join them back, format
''' integer times, split a string at a joiner and strip repeated edge substrings. The splitters take
''' the first line, then loop through a GoTo label that peels one line at a time. Each line ends at
''' CRLF or a lone CR. Blank lines are skipped until enough non-blank lines are collected. Most
''' routines run under On Error Resume Next, so a failing step is passed over instead of raising.
''' NameAddressMultiLineText cleans a text box's text and then delegates to
''' NameAddressMultiLineString.
''' </summary>
Module String_Routines
    ''' <summary>
    ''' Puts the first line in addr1, the next non-blank line in addr2 and the one after in
    ''' cityState; lines beyond those are dropped. Example: "1 Rd" CRLF CRLF "Unit 4" CRLF "Town ST"
    ''' gives "1 Rd", "Unit 4", "Town ST".
    ''' </summary>
    Public Sub Addr12CityStateStrings(ByRef addr1 As String, ByRef addr2 As String, ByRef cityState As String, ByVal textStringBox As String)

        On Error Resume Next

        addr1 = String.Empty
        addr2 = String.Empty
        cityState = String.Empty
        Dim txtBoxValue As String = Trim(textStringBox)

        If IsNullOrWhiteSpace(txtBoxValue) Then Return

        Dim loc As Int16
        Dim strAddr As String

        ' CRLF is searched first, and a lone CR only if no CRLF exists; the cut then skips two
        ' characters for CRLF, one for CR.
        loc = InStr(1, txtBoxValue, vbCrLf)
        If loc = 0 Then loc = InStr(1, txtBoxValue, vbCr)
        If loc > 0 Then
            strAddr = RTrim$(Left$(txtBoxValue, loc - 1))
            txtBoxValue = Mid$(txtBoxValue, loc + If(Mid$(txtBoxValue, loc, 2) = vbCrLf, 2, 1))
        Else
            strAddr = RTrim$(txtBoxValue)
            txtBoxValue = String.Empty
        End If

        Dim txtBoxLen As Int16 = Len(txtBoxValue)
        ' Separators not split on, such as a bare LF, are removed from the line instead of
        ' starting a new one.
        addr1 = Replace(strAddr, vbCrLf, String.Empty)
        addr1 = Replace(addr1, vbCr, String.Empty)
        addr1 = Replace(addr1, vbLf, String.Empty)
        If txtBoxLen = 0 Then Return

        Dim lineCount As Int16 = 0
' Each pass peels one line; it repeats after a blank line while text remains, or until two
' non-blank lines are kept.
lockLinesFromText:

        loc = InStr(1, txtBoxValue, vbCrLf)
        If loc = 0 Then loc = InStr(1, txtBoxValue, vbCr)

        If loc > 0 Then
            strAddr = RTrim$(Left$(txtBoxValue, loc - 1))
            txtBoxValue = Mid$(txtBoxValue, loc + If(Mid$(txtBoxValue, loc, 2) = vbCrLf, 2, 1))
        Else
            strAddr = RTrim$(txtBoxValue)
            txtBoxValue = String.Empty
        End If

        txtBoxLen = Len(txtBoxValue)

        If strAddr <> String.Empty Then

            If lineCount = 0 Then addr2 = strAddr
            If lineCount = 1 Then cityState = strAddr
            lineCount = lineCount + 1
            If lineCount < 2 Then GoTo lockLinesFromText
        Else
            If txtBoxLen > 0 Then GoTo lockLinesFromText
        End If

        addr2 = Replace(addr2, vbCrLf, String.Empty)
        addr2 = Replace(addr2, vbCr, String.Empty)
        addr2 = Replace(addr2, vbLf, String.Empty)
        cityState = Replace(cityState, vbCrLf, String.Empty)
        cityState = Replace(cityState, vbCr, String.Empty)
        cityState = Replace(cityState, vbLf, String.Empty)
    End Sub

    ''' <summary>
    ''' Joins name and address with CRLF, dropping one separator that ends the address; an empty
    ''' name returns empty and ignores the address. Example: "ABC" and "1 Rd" CRLF give "ABC" CRLF
    ''' "1 Rd".
    ''' </summary>
    Function MultiLineTextNameAddress(ByVal PayeeName As String, ByVal payeeAddress As String) As String
        On Error Resume Next
        Dim sName As String = RTrim(PayeeName)
        If Len(sName) = 0 Then Return sName

        Dim sTemp As String = RTrim(payeeAddress)
        Dim address_length As Int16 = Len(sTemp)
        If address_length > 0 Then
            sName = sName & vbCrLf
            Dim loc As Int16
            Dim crLfCount As Int16 = 2
            loc = InStrRev(sTemp, vbCrLf)
            If loc = 0 Then
                loc = InStrRev(sTemp, vbCr)
                crLfCount = 1
            End If
            ' The last separator is dropped only when it ends the string: CRLF at length-1 or CR
            ' at length.
            If loc = address_length - (crLfCount - 1) Then
                sName = sName & Left(sTemp, address_length - crLfCount)
            Else
                sName = sName & sTemp
            End If
        End If

        Return sName
    End Function

    ''' <summary>
    ''' Makes the first line the name and appends up to three following non-blank lines to
    ''' payeeAddress, skipping blanks and dropping the rest.
    ''' </summary>
    Public Sub NameAddressMultiLineString(ByRef PayeeName As String, ByRef payeeAddress As String, ByVal textStringBox As String)

        On Error Resume Next

        PayeeName = String.Empty
        payeeAddress = String.Empty
        Dim txtBoxValue As String = RTrim(textStringBox)

        If IsNullOrWhiteSpace(txtBoxValue) Then Return

        Dim loc As Int16
        Dim strAddr As String

        loc = InStr(1, txtBoxValue, vbCrLf)
        If loc = 0 Then loc = InStr(1, txtBoxValue, vbCr)
        If loc > 0 Then
            strAddr = RTrim$(Left$(txtBoxValue, loc - 1))
            txtBoxValue = Mid$(txtBoxValue, loc + If(Mid$(txtBoxValue, loc, 2) = vbCrLf, 2, 1))
        Else
            strAddr = RTrim$(txtBoxValue)
            txtBoxValue = String.Empty
        End If

        Dim txtBoxLen As Int16 = Len(txtBoxValue)
        PayeeName = strAddr
        If txtBoxLen = 0 Then Exit Sub

        Dim lineCount As Int16 = 0
lockLinesFromText:

        loc = InStr(1, txtBoxValue, vbCrLf)
        If loc = 0 Then loc = InStr(1, txtBoxValue, vbCr)

        If loc > 0 Then
            strAddr = RTrim$(Left$(txtBoxValue, loc - 1))
            txtBoxValue = Mid$(txtBoxValue, loc + If(Mid$(txtBoxValue, loc, 2) = vbCrLf, 2, 1))
        Else
            strAddr = RTrim$(txtBoxValue)
            txtBoxValue = String.Empty
        End If

        txtBoxLen = Len(txtBoxValue)

        If strAddr <> String.Empty Then

            ' Every kept line, the last included, ends in CRLF; MultiLineTextNameAddress trims
            ' that final CRLF when rejoining.
            payeeAddress = payeeAddress & strAddr & vbCrLf
            lineCount = lineCount + 1
            If lineCount < 3 Then GoTo lockLinesFromText
        Else
            If txtBoxLen > 0 Then GoTo lockLinesFromText
        End If

    End Sub

    Public Sub NameAddressMultiLineText(ByRef PayeeName As String, ByRef payeeAddress As String, ByVal txtBox As TextBox)

        On Error Resume Next

        PayeeName = String.Empty
        payeeAddress = String.Empty
        ' Leading CRLF pairs are also stripped, so blank lines at the top do not become an empty
        ' name.
        Dim txtBoxValue As String = StringStrippedTrailing(RTrim(txtBox.Text), vbCrLf)

        If IsNullOrWhiteSpace(txtBoxValue) Then Return

        NameAddressMultiLineString(PayeeName, payeeAddress, txtBoxValue)

    End Sub

    ''' <summary>
    ''' Reads the digits as HMMSS or HHMMSS and formats a 12-hour time; fewer than five digits give
    ''' an empty string. Example: 93000 gives "9:30 AM", 143015 gives "2:30 PM".
    ''' </summary>
    Public Function FormattedTime(ByVal nTimeValue As Integer) As String

        On Error Resume Next

        Dim sTimeValue As String = CStr(nTimeValue)
        Select Case Len(sTimeValue)
            Case Is < 5
                sTimeValue = String.Empty
            Case Is < 6
                sTimeValue = Format(TimeSerial(CInt(Left(sTimeValue, 1)), CInt(Mid(sTimeValue, 2, 2)), CInt(Right(sTimeValue, 2))), "h:mm tt")
            Case Else
                sTimeValue = Format(TimeSerial(CInt(Left(sTimeValue, 2)), CInt(Mid(sTimeValue, 3, 2)), CInt(Right(sTimeValue, 2))), "h:mm tt")
        End Select

        Return sTimeValue
    End Function

    ''' <summary>
    ''' Cuts cardAddress at the first case-insensitive sJoiner: the text before it stays, the text
    ''' after goes to cardAddress2. With no match cardAddress is unchanged and cardAddress2 is
    ''' empty. Example: "A apt 3" with " Apt " gives "A" and "3".
    ''' </summary>
    Public Sub SplitAddressIn2(ByRef cardAddress As String, ByRef cardAddress2 As String, ByVal sJoiner As String)

        cardAddress2 = String.Empty

        On Error Resume Next

        Dim sc As String
        Dim sloc As Int16 = InStr(1, cardAddress, sJoiner, CompareMethod.Text)

        If sloc = 0 Then Return
        sc = cardAddress
        cardAddress = Left$(sc, sloc - 1)
        Dim lsJoin As Int16 = Len(sJoiner)
        If Len(sc) + lsJoin > sloc Then cardAddress2 = Mid$(sc, sloc + lsJoin)

    End Sub

    ''' <summary>
    ''' Removes every repeated copy of sTrailer from both the start and the end. Example: CRLF CRLF
    ''' "x" CRLF with CRLF gives "x".
    ''' </summary>
    Public Function StringStrippedTrailing(ByVal sText As String, ByVal sTrailer As String) As String
        On Error Resume Next
        Dim sTempText As String = sText
        Dim lenTrail As Int16 = Len(sTrailer)

        ' Needed before the loops: with a zero-length trailer, Left and Right return an empty
        ' string that always matches, so the loops would never end.
        If lenTrail = 0 Then Return sTempText

        While Left(sTempText, lenTrail) = sTrailer
            sTempText = Mid(sTempText, lenTrail + 1)
        End While

        While Right(sTempText, lenTrail) = sTrailer
            sTempText = Left(sTempText, Len(sTempText) - lenTrail)
        End While

        Return sTempText
    End Function

    ''' <summary>
    ''' True for Nothing, empty, or text that String.Trim reduces to empty, which includes spaces,
    ''' tabs and line breaks.
    ''' </summary>
    Public Function IsNullOrWhiteSpace(ByVal value As String) As Boolean
        Return (String.IsNullOrEmpty(value) OrElse String.IsNullOrEmpty(value.Trim()))
    End Function

End Module
