''' <summary>
''' Splits free-form person names into their parts and assembles the running name lists used in
''' buyer and seller memo text. LastNameOnly works from the right end of a name, removing
''' generational suffixes until it reaches the final word. FMLNameAll instead splits the name on
''' spaces and uses the title list from LoadPrefixes to decide where the first name sits.
''' BuildBuyerSellerMemoNames is called once per name with the same ByRef strings, and each call
''' extends them. Callers therefore start those strings empty and pass the names in index order.
''' </summary>
Public Class BuyerSeller
    Public Shared Function LastNameOnly(ByVal sFullName As String) As String
        ' Any runtime error skips the failing statement and execution continues, so errors never
        ' reach the caller.
        On Error Resume Next
        Dim sTempFullName As String
        Dim lPos As Integer
        Dim sTempName As String
        Dim sTempStr As String

        sTempStr = Trim(sFullName)

LoopBack:

        ' Control returns here after each suffix is removed, and the shortened string is scanned
        ' again from its last character. A string with no space leaves the loop normally and is
        ' returned whole. An empty string returns empty.
        lPos = Len(sTempStr)

        For sPos = lPos To 1 Step -1
            sTempName = Mid(sTempStr, sPos, 1)

            If sTempName = " " Then
                If sPos - 1 > 0 Then
                    sTempName = Mid(sTempStr, sPos - 1, 1)

                    'LAST NAME SUFFIXES SUCH AS JR OR SR ETC
                    If sTempName = "," Then
                        ' A comma just before the space marks the trailing word as a suffix
                        ' candidate. For 'John Smith, Jr.' the candidate is 'JR.', which matches,
                        ' so the text is cut to 'John Smith' (dropping ', ') and scanned again. If
                        ' the text after the comma is not a listed suffix, it is returned as the
                        ' result; 'Doe, John' returns 'John'.
                        sTempName = UCase(Trim(Mid(sTempStr, sPos + 1)))
                        If sTempName = "SR" Or sTempName = "SR." Or
                         sTempName = "JR" Or sTempName = "JR." Or sTempName = "I" Or
                         sTempName = "II" Or sTempName = "III" Or sTempName = "IV" Then 'REMOVES SUFFIX AND FIND THE LAST NAME
                            sTempStr = Left(sTempStr, sPos - 2)
                            GoTo LoopBack
                        Else
                            GoTo exit_function
                        End If
                    End If

                    ' Without a comma, the last word is still checked against the same suffixes.
                    ' 'John Smith Jr' is cut to 'John Smith' and scanned again; 'SMITH' is not a
                    ' suffix, so control falls through and returns 'Smith'.
                    sTempName = UCase(Trim(Mid(sTempStr, sPos)))

                    If sTempName = "SR" Or sTempName = "SR." Or
                 sTempName = "JR" Or sTempName = "JR." Or sTempName = "I" Or
                 sTempName = "II" Or sTempName = "III" Or sTempName = "IV" Then 'REMOVES SUFFIX AND FIND THE LAST NAME
                        sTempStr = Left(sTempStr, sPos - 1)

                        GoTo LoopBack
                    End If
                End If

' Execution reaches this point both by falling through and by the GoTo from the comma branch. sPos
' still points at the space, so everything after it is the result.
exit_function:
                sTempFullName = Mid(sTempStr, sPos + 1)
                Return sTempFullName
            End If
        Next sPos

        ' No space remains, so the whole trimmed and possibly suffix-stripped string is the last
        ' name.
        sTempFullName = sTempStr
        Return sTempFullName

    End Function

    ''' <summary>
    ''' Fills all five ByRef parts from one name string. For example, 'Dr. Jane Ann Doe, PhD' gives
    ''' suffix 'PhD', prefix 'Dr.', first 'Jane', middle 'Ann' and last 'Doe'.
    ''' </summary>
    Public Shared Sub FMLNameAll(ByRef firstName As String,
                  ByRef middleName As String,
                  ByRef lastName As String,
                  ByRef prefix As String,
                  ByRef suffix As String,
                  ByVal FullName As String)

        Dim fullTrimmed As String = FullName.Trim
        Dim OrigLen As Int16 = fullTrimmed.Length

        ' firstName starts as the whole trimmed input. If no space is left after the suffix is
        ' removed, the method exits with firstName still holding that full text. The other parts
        ' stay empty, except suffix when a comma was found.
        firstName = fullTrimmed
        middleName = String.Empty
        lastName = String.Empty
        prefix = String.Empty
        suffix = String.Empty

        If (fullTrimmed.Length = 0) Then Exit Sub

        ' Only the last comma splits off the suffix, and everything after it, including further
        ' words, becomes the suffix.
        Dim indstart As Int16 = InStrRev(fullTrimmed, ",")

        If indstart <> 0 Then
            suffix = Trim(Mid(fullTrimmed, indstart + 1))
            fullTrimmed = Trim(Left(fullTrimmed, indstart - 1))
        End If

        indstart = InStr(1, fullTrimmed, " ")

        If indstart = 0 Then Exit Sub

        ' Split with no delimiter splits on single spaces, so runs of spaces produce empty pieces
        ' that count as words here.
        Dim pieces As String() = Split(fullTrimmed)
        Dim ubnd As Int16 = UBound(pieces)
        Dim start As Int16
        Dim i As Int16

        If ubnd = -1 Then Exit Sub
        ubnd = UBound(pieces)

        ' A recognised title in the first piece moves the first name to the second piece. The
        ' comparison ignores case, so 'DR.' also matches.
        If LoadPrefixes().Contains(pieces(0).Trim, StringComparer.OrdinalIgnoreCase) Then
            prefix = pieces(0).Trim
            firstName = pieces(1).Trim
            start = 2
        Else
            firstName = Trim(pieces(0))
            start = 1
        End If

        ' lastName is set only when a piece lies after the first name. 'Dr. Jane' has start 2 and
        ' ubnd 1, so lastName stays empty.
        If start <= ubnd Then lastName = pieces(ubnd)

        ' Pieces between the first and last name are joined with spaces to form the middle name.
        ' For 'Jane Doe' the loop runs from 1 to 0, so the middle name stays empty.
        For i = start To ubnd - 1
            middleName = middleName & pieces(i) & " "
        Next
        middleName = Trim(middleName)

    End Sub

    ''' <summary>
    ''' Builds a new list on every call. Duplicate entries such as 'Fr.' and 'Frau' do not change
    ''' the Contains check in FMLNameAll.
    ''' </summary>
    Private Shared Function LoadPrefixes() As List(Of String)
        Dim prefixes As New List(Of String) From {
            "Jr.", "Abbot", "Admiral", "Adm.", "Ambassador", "Amb.", "Baron", "Baroness", "Brnss.", "Bishop",
            "BG", "Brother", "Br.", "Cpt.", "Capt.", "Chancellor", "Chan.", "Chaplain", "Chapln.", "CPO",
            "Commander", "Cmdr.", "Colonel", "Col.", "Corporal", "Cpl.", "Count", "Countess", "Cntss.", "Dean",
            "Dr.", "Duke", "Ensign", "Ens.", "Father", "Fr.", "Friar", "Fr.", "Frau", "Fr.", "Frau", "General",
            "Gen.", "Governor", "Gov.", "Judge", "Justice", "Lord", "Lieutenant", "Lt.", "Mademoiselle", "Mlle.",
            "Major", "Maj.", "Master", "Miss", "Madame", "Mme.", "Monsieur", "M.", "Monsignor", "Msgr.", "Mr.",
            "Mrs.", "Ms.", "President", "Pres.", "Princess", "Professor", "Prof.", "Rabbi", "Representative",
            "Rep.", "Reverend", "Rev.", "Sergeant", "Sgt.", "Senator", "Sen.", "Senor", "Sr.", "Senora", "Sra.",
            "Senorita", "Srta.", "Sheikh", "Sir", "Sister", "Sr."
        }
        Return prefixes
    End Function

    ''' <summary>
    ''' Appends nameToAppend to three accumulated strings and sets the pronoun. A call with an empty
    ''' nameToAppend changes only the pronoun.
    ''' </summary>
    Public Shared Sub BuildBuyerSellerMemoNames(ByRef buyerSellerNames As String, ByRef buyerSellerNamesAttach As String, ByRef buyerSellerAcknowledge As String, ByRef buyerSellerNamesJoin As String, nameToAppend As String, nameAttachToAppend As String, nameJoiner As String, nameGender As String, nameIndex As Integer, nameCount As Integer)

        Dim sJoin As String

        '//Set the Acknowledgement to they/he/she/its
        If Len(buyerSellerNames) > 1 Then
            ' The test runs before this call's name is appended. The first name therefore takes
            ' its pronoun from nameGender, and any later name switches it to 'they'.
            buyerSellerAcknowledge = "they"
        Else
            ' Only the first letter of nameGender counts: M gives 'he', F or W gives 'she', and
            ' anything else gives 'its'. An empty nameGender leaves the pronoun unchanged.
            If Len(nameGender) <> 0 Then
                Dim sGender As String = Left(nameGender, 1)
                Select Case sGender
                    Case "M"
                        buyerSellerAcknowledge = "he"
                    Case "F", "W"
                        buyerSellerAcknowledge = "she"
                    Case Else
                        buyerSellerAcknowledge = "its"
                End Select
            End If
        End If

        '//Add to the The Buyer/Seller Names variable.
        If Len(nameToAppend) <> 0 Then
            sJoin = ", "

            ' The last name of a multi-name list is joined with ' And ' and the others with ', '.
            ' Names A, B and C with count 3 build 'A', then 'A, B', then 'A, B And C', so
            ' nameIndex must equal nameCount on the final name.
            If nameCount > 1 And nameIndex = nameCount Then sJoin = " And "

            If Len(buyerSellerNames) Then
                buyerSellerNames = buyerSellerNames & sJoin
            End If
            buyerSellerNames = buyerSellerNames & nameToAppend
        End If

        '//Add to the The Buyer/Seller Names Attachment variable.
        If Len(nameToAppend) <> 0 Then
            ' Entries are separated by a space, and each name is followed by ', ' plus its
            ' attachment text and then the joiner. For example, 'Ann', 'a single woman' and 'and'
            ' add 'Ann, a single woman and'.
            If Len(buyerSellerNamesAttach) Then
                buyerSellerNamesAttach = buyerSellerNamesAttach & " "
            End If
            buyerSellerNamesAttach = buyerSellerNamesAttach & nameToAppend
            If Len(nameAttachToAppend) <> 0 Then buyerSellerNamesAttach = buyerSellerNamesAttach & ", " & nameAttachToAppend

            If Len(nameJoiner) <> 0 Then
                ' A joiner that starts with a comma is attached directly, with no space before it;
                ' any other joiner gets a leading space.
                If Left(nameJoiner, 1) <> "," Then
                    buyerSellerNamesAttach = buyerSellerNamesAttach & " " & nameJoiner
                Else
                    buyerSellerNamesAttach = buyerSellerNamesAttach & nameJoiner
                End If

            End If
        End If

        '//Add to the The Buyer/Seller Names Join variable.
        If Len(nameToAppend) <> 0 Then
            ' Built like the attachment string but without nameAttachToAppend, so 'Ann' with
            ' joiner 'and' adds 'Ann and'.
            If Len(buyerSellerNamesJoin) Then
                buyerSellerNamesJoin = buyerSellerNamesJoin & " "
            End If
            buyerSellerNamesJoin = buyerSellerNamesJoin & nameToAppend
            If Len(nameJoiner) <> 0 Then
                If Left(nameJoiner, 1) <> "," Then
                    buyerSellerNamesJoin = buyerSellerNamesJoin & " " & nameJoiner
                Else
                    buyerSellerNamesJoin = buyerSellerNamesJoin & nameJoiner
                End If
            End If
        End If

    End Sub

    Public Shared Function PhoneTypeListsFileName() As String
        ' The list file name is appended directly, so DatabasesPath must end with a path
        ' separator.
        Return dataPath.DatabasesPath & "Lists - PhoneTypes.dat"
    End Function
End Class
