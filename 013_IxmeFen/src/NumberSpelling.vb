''' <summary>
''' Spells numbers as English words for percentages and dollar amounts. SpellPercents and
''' SpellDollars format their input to a fixed number of decimals and pass the whole string to
''' SpellNumber for the whole part. They build the fraction text themselves: percents use named
''' fractions or an n/100-style ratio, and dollars pass the two cent digits through SpellNumber
''' again. SpellNumber drops everything after the point and spells digits right to left in groups of
''' three. Each function runs under On Error Resume Next, so a failing statement is skipped rather
''' than raised.
''' </summary>
Public Class NumberSpelling

#Region "SPELL FUNCTIONS"

#Region "---- Spell Percents ----------------------------------"
    ''' <summary>
    ''' Example: 7.25 formats as "7.25"; the fraction digits "25" match a named case and the whole
    ''' part spells "Seven", giving "Seven &amp; one quarter percent".
    ''' </summary>
    Shared Function SpellPercents(ByVal pctAmount As Double) As String
        'Inputs:  pctAmount - percentage to be spelled
        'returns a string that spells a percentage amount
        '-----------------------------------------------------------------------------------------------------------
        Dim i%
        Dim sPct$, sNum$, sFrac$

        SpellPercents = ""
        On Error Resume Next
        '
        sPct = Format$(pctAmount, "###########.#####")
        sFrac = "" 'initialize fractions
        If sPct.Length <> 0 Then
            i = InStr(1, sPct, ".")
            If i Then
                sNum = Mid$(sPct, i + 1)
                If Val(sNum) > 0 Then
                    ' The all-'#' format keeps at most five fraction digits and drops trailing
                    ' zeros, so 7.50 arrives as "5"; only exact matches get a name, and "33" falls
                    ' to the ratio form below.
                    Select Case sNum
                        Case "1"
                            sFrac = " & one tenth percent"
                        Case "125"
                            sFrac = " & one eighth percent"
                        Case "2"
                            sFrac = " & one fifth percent"
                        Case "25"
                            sFrac = " & one quarter percent"
                        Case "3"
                            sFrac = " & three tenths percent"
                        Case "4"
                            sFrac = " & two fifths percent"
                        Case "5"
                            sFrac = " & one half percent"
                        Case "6"
                            sFrac = " & three fifths percent"
                        Case "7"
                            sFrac = " & seven tenths percent"
                        Case "75"
                            sFrac = " & three quarters percent"
                        Case "8"
                            sFrac = " & four fifths percent"
                        Case "9"
                            sFrac = " & nine tenths percent"
                        Case Else
                            ' Unnamed fractions become their digits over a power of ten, e.g.
                            ' 0.333 gives " & 333/1000 percent"; every one-digit fraction is
                            ' already named above.
                            Select Case Len(sNum)
                                Case 2
                                    sFrac = " & " & sNum & "/100 percent"
                                Case 3
                                    sFrac = " & " & sNum & "/1000 percent"
                                Case 4
                                    sFrac = " & " & sNum & "/10000 percent"
                                Case 5
                                    sFrac = " & " & sNum & "/100000 percent"
                            End Select
                    End Select
                End If
            End If
            ' A value below one, such as 0.25, formats as ".25", so SpellNumber sees no whole
            ' digits and the result is "Zero & one quarter percent".
            If pctAmount <> 0 Then
                SpellPercents = SpellNumber(sPct) & sFrac
            Else
                SpellPercents = "Zero percent"
            End If
        End If
    End Function
#End Region

#Region "---- Number Spelling ---------------------------------"
    ''' <summary>
    ''' Spell a numeric string
    ''' </summary>
    ''' <param name="StrNum">numeric input data</param>
    ''' <returns></returns>
    ''' <remarks>Called from SpellPercents() and SpellDollars()</remarks>
    Shared Function SpellNumber(ByVal StrNum As String) As String
        'Purpose:  Convert a numeric string into english text
        '-----------------------------------------------------------------------------------------------------------
        Dim sNum$ = "", DecLoc%, i%, Digits%, FirstTwoNums$, Pointer%
        Dim sSpell As String = "", sTemp As String = ""
        '
        On Error Resume Next
        '
        SpellNumber = ""
        '
        sNum = StrNum.Trim
        ' Only the whole part is spelled: "12.99" is read as "12".
        DecLoc = InStr(1, sNum, ".")
        If DecLoc Then
            sNum = Left$(sNum, DecLoc - 1)
        End If
        Digits = Len(sNum)
        If Digits > 15 Then 'Keep within limits of a double
            Exit Function
        End If
        For i = Digits To 1 Step -1
            ' DecLoc is reused as the digit's value minus one, "1" giving 0 and "9" giving 8; "0"
            ' and "-" are not found and give -1, meaning no word. This index selects a fixed-width
            ' slot in the word strings below.
            DecLoc = InStr(1, "123456789", Mid$(sNum, i, 1), vbTextCompare) - 1

            ' Distance from the last digit mod 3 is the place within a three-digit group: 0 ones,
            ' 1 tens, 2 hundreds.
            Select Case (Digits - i) Mod 3 'try for trillion, billion, million, .Thousand Hundred.
                Case 0  'hundred
                    If i < Digits Then
                        ' At the ones digit of each higher group, a scale word is added only if
                        ' one of the group's three digits is neither "0" nor "-", so "1000000"
                        ' gets "Million" but no "Thousand", and "-500" gets no "Thousand" for the
                        ' sign alone.
                        For Pointer = i To i - 2 Step -1
                            If Pointer > 0 Then
                                FirstTwoNums = Mid$(sNum, Pointer, 1)
                                If FirstTwoNums <> "0" And FirstTwoNums <> "-" Then
                                    ' Pointer is reused as the start of a 9-character slot: 3
                                    ' places from the end gives 1 (Thousand), 6 gives 10, 9 gives
                                    ' 19, 12 gives 28; Exit For follows at once.
                                    Pointer = ((Digits - i) \ 3 - 1) * 9 + 1
                                    FirstTwoNums = RTrim$(Mid$("Thousand Million  Billion  Trillion", Pointer, 9))
                                    sSpell = FirstTwoNums & " " & sSpell
                                    Exit For
                                End If
                            End If
                        Next Pointer
                    End If
                    '
                    If DecLoc > -1 Then
                        FirstTwoNums = Mid$("One  Two  ThreeFour Five Six  SevenEightNine Ten", DecLoc * 5 + 1, 5) 'spell it - Hundred equivalent in string below
                        If i > 1 Then
                            ' A "1" before the ones digit makes a teen: the ones digit picks a
                            ' 10-character slot and i drops by one so the tens digit is not
                            ' spelled again, e.g. "13" gives "Thirteen". "10" never reaches this
                            ' point because "0" gives -1; its "1" is spelled "Ten" at the tens
                            ' place.
                            If Mid$(sNum, i - 1, 1) = "1" Then
                                FirstTwoNums = Mid$("Eleven    Twelve    Thirteen  Fourteen  Fifteen   Sixteen   Seventeen Eighteen  Nineteen", DecLoc * 10 + 1, 10) 'spell it - Hundred equivalent in string below
                                i = i - 1
                            End If
                        End If
                    End If

                Case 1  'Ten replacement
                    If DecLoc > -1 Then
                        FirstTwoNums = Mid$("Ten     Twenty  Thirty  Forty   Fifty   Sixty   Seventy Eighty  Ninety", DecLoc * 8 + 1, 8) 'spell it - Hundred equivalent in string below
                    End If
                    '
                Case 2  'Thousand
                    If DecLoc > -1 Then
                        FirstTwoNums = Mid$("One  Two  ThreeFour Five Six  SevenEightNine Ten", DecLoc * 5 + 1, 5) 'spell it - Hundred equivalent in string below
                        FirstTwoNums = RTrim$(FirstTwoNums) & " Hundred"
                    End If
                    '
            End Select
            '
            If i = 1 And DecLoc = -1 Then
                ' A leading "-" becomes "Negative"; setting DecLoc to 0 lets the add step below
                ' take it, so "-5" gives "Negative Five".
                If Mid$(sNum, i, 1) = "-" Then  'Negative Symbol
                    FirstTwoNums = "Negative"
                    DecLoc = 0
                End If
            End If
            '
            If DecLoc > -1 Then
                sSpell = RTrim$(FirstTwoNums) & " " & sSpell
            End If
            '
        Next
        ' Zeros add no word, so a whole part of zero (none before the point, as in ".5") reads "Zero".
        SpellNumber = If(sSpell = "", "Zero", RTrim$(sSpell))
    End Function
#End Region
#Region "---- Spell Dollars -----------------------------------"
    ''' <summary>
    ''' Example: 1234.5 formats as "1234.50", giving "One Thousand Two Hundred Thirty Four dollars
    ''' &amp; Fifty cents " with a trailing space; with cents "00" the default " &amp; no cents"
    ''' stays.
    ''' </summary>
    Shared Function SpellDollars(ByVal DlrAmount As Decimal) As String
        'Inputs:  dlrAmount - amount in dollars to be spelled
        'returns a string that spells a dollar amount
        '-----------------------------------------------------------------------------------------------------------
        Dim i%, sMills$
        Dim sCents$ = ""
        '
        SpellDollars = ""
        On Error Resume Next
        '
        sMills = Format$(DlrAmount, "###########.00")
        sCents = " & no cents"  'initialize cents
        If sMills.Length <> 0 Then
            i = InStr(1, sMills, ".")
            If i Then
                ' The cent digits are spelled as a number, so "05" gives "Five" because the
                ' leading zero adds no word.
                If Val(Mid$(sMills, i + 1, 2)) > 0 Then
                    sCents = " & " & SpellNumber(Mid$(sMills, i + 1, 2)) & " cents "
                End If
            End If
            If DlrAmount <> 0 Then
                SpellDollars = SpellNumber(sMills) & " dollars" & sCents
            Else
                SpellDollars = "Zero dollars and no cents"
            End If
        End If
    End Function
#End Region

#End Region

End Class
