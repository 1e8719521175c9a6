' Keeps the seller entries of a closing's 1099-S data file in step with the seller records of the
' current closing file. Check1099SettlementData loads the .IRS file into the shared ten99
' structure through ReadIRSFile. It then builds parallel old and new arrays from that file and
' from the sellers in BSINFO, and gets a text list of differences from Check1099Arrays. If the
' user agrees, the new values overwrite the matching payee slots and WriteIRSFile rewrites the
' whole file in the line layout ReadIRSFile parses. bReadIRSFailed carries a read failure back so
' that nothing is compared or written.
Imports BLL = CALMENO.BLL
Public Class Ten99s

    ''' <summary>
    ''' ReadIRSFile and WriteIRSFile both work on this field and never create it, so it must be set
    ''' before either runs.
    ''' </summary>
    Public ten99 As IRS1099DataStructure

    Private bReadIRSFailed As Boolean

    ''' <summary>
    ''' Does nothing when no .IRS file exists for the current file number, or when reading it fails.
    ''' sFormCaption is used only as the title of the confirmation box.
    ''' </summary>
    Public Sub Check1099SettlementData(ByVal sFormCaption As String)

        ' The name is the current file number passed through ValidFileName, with an .IRS
        ' extension, under the 1099 work-up folder.
        Dim ten99DataFileName As String = TelteNex_Public_Variables.dataPath.Ten99WorkUpPath & ValidFileName(FileInfo.Instance.CurrentFileNo) & ".IRS"

        If System.IO.File.Exists(ten99DataFileName) Then
            ten99 = New IRS1099DataStructure
            ' gw makes the empty payee lists that ReadIRSFile appends to.
            ten99.gw()

            ReadIRSFile(ten99DataFileName)
            If bReadIRSFailed Then
                Exit Sub
            End If

            Dim nSellers() As String
            ' ReDim takes the upper bound, so each array has NumberofPayees + 1 slots. With 2
            ' payees they run 0–2, and the old arrays' slot 2 stays Nothing.
            ReDim nSellers(ten99.NumberofPayees)
            Dim nSellerAddress() As String
            ReDim nSellerAddress(ten99.NumberofPayees)
            Dim nSellerCity() As String
            ReDim nSellerCity(ten99.NumberofPayees)
            Dim nSellerState() As String
            ReDim nSellerState(ten99.NumberofPayees)
            Dim nSellerZip() As String
            ReDim nSellerZip(ten99.NumberofPayees)
            Dim nSellerTaxID() As String
            ReDim nSellerTaxID(ten99.NumberofPayees)
            Dim nSellerForeign() As String
            ReDim nSellerForeign(ten99.NumberofPayees)

            Dim oSellers() As String
            ReDim oSellers(ten99.NumberofPayees)
            Dim oSellerAddress() As String
            ReDim oSellerAddress(ten99.NumberofPayees)
            Dim oSellerCity() As String
            ReDim oSellerCity(ten99.NumberofPayees)
            Dim oSellerState() As String
            ReDim oSellerState(ten99.NumberofPayees)
            Dim oSellerZip() As String
            ReDim oSellerZip(ten99.NumberofPayees)
            Dim oSellerTaxID() As String
            ReDim oSellerTaxID(ten99.NumberofPayees)
            Dim oSellerForeign() As String
            ReDim oSellerForeign(ten99.NumberofPayees)

            Dim ssCnt As Short

            ' Copies the seller fields as read from the file, the "from" side of the comparison;
            ' with zero payees the body does not run.
            For ssCnt = 0 To ten99.NumberofPayees - 1
                oSellers(ssCnt) = ten99.PayeeName(ssCnt)
                oSellers(ssCnt) = ten99.PayeeName(ssCnt)
                oSellerAddress(ssCnt) = ten99.MailAddress(ssCnt)
                oSellerCity(ssCnt) = ten99.cityName(ssCnt)
                oSellerState(ssCnt) = ten99.StateAbbr(ssCnt)
                oSellerZip(ssCnt) = ten99.ZIPCode(ssCnt)
                oSellerTaxID(ssCnt) = ten99.IDNumber(ssCnt)
                oSellerForeign(ssCnt) = ten99.ForeignCountry(ssCnt)
            Next

            ' Loads the closing's buyer/seller records only when FileInfo has none cached, and
            ' keeps them there.
            If FileInfo.Instance.BSINFO Is Nothing Then
                Dim bsInfoService = New BLL.BsInfoBLL(TelteNex_Public_Variables.dataPath.DatabasesPath,
                              TelteNex_Public_Variables.dbEngine)
                FileInfo.Instance.BSINFO = bsInfoService.GetRecord(FileInfo.Instance.CurrentFileNo)
            End If

            ' BSINFO holds the buyers too; only the sellers fill the slots, in their stored order.
            ssCnt = 0
            For Each bsrecord In FileInfo.Instance.BSINFO.Where(Function(i) i.BSFLAG = "S")
                ' Sellers beyond the array size are ignored, so with 2 payees at most 3 sellers
                ' are taken.
                If ssCnt > nSellers.Count - 1 Then
                    Exit For
                End If

                nSellers(ssCnt) = bsrecord.BSNAME

                nSellerAddress(ssCnt) = bsrecord.BSSTREET

                nSellerCity(ssCnt) = bsrecord.BSCITY

                ' Converted to initials so it is in the same form as the StateAbbr value from the
                ' file.
                nSellerState(ssCnt) = StateNamesRoutines.StateNameToInitials(bsrecord.BSSTATE)

                nSellerZip(ssCnt) = bsrecord.BSZIP

                nSellerTaxID(ssCnt) = bsrecord.BSSSNTAXID

                ' BSFOREIGN of 1 becomes "T" and any other value "F"; this text is compared with
                ' the file's ForeignCountry entry.
                If bsrecord.BSFOREIGN = 1 Then
                    nSellerForeign(ssCnt) = "T"

                Else
                    nSellerForeign(ssCnt) = "F"

                End If

                ssCnt = ssCnt + 1
            Next

            ' An empty result means every compared field matched, and the user is not asked
            ' anything.
            Dim sChangeTen99 As String = Check1099Arrays(oSellers, oSellerAddress, oSellerCity, oSellerState, oSellerZip, oSellerTaxID, oSellerForeign,
                                                        nSellers, nSellerAddress, nSellerCity, nSellerState, nSellerZip, nSellerTaxID, nSellerForeign)

            If sChangeTen99 <> String.Empty Then
                sChangeTen99 = "Change 1099S data to: " & vbCrLf & vbCrLf & sChangeTen99 & vbCrLf & vbCrLf & "Update 1099S ?"

                ' vbDefaultButton2 makes No the default, so pressing Enter leaves the file
                ' untouched.
                If MsgBox(sChangeTen99, vbYesNo + vbQuestion + vbDefaultButton2, sFormCaption) = vbYes Then
                    ' Only payee slots 0 to NumberofPayees − 1 are overwritten, and the guard
                    ' below also stops at the old array's size. Payee fields other than these
                    ' seven, such as payment amounts, keep their read values.
                    Dim NumberOfSellers As Int16 = ten99.NumberofPayees - 1
                    For ssCnt = 0 To NumberOfSellers
                        If ssCnt > (oSellers.Count - 1) Then
                            Exit For
                        End If
                        ten99.PayeeName(ssCnt) = nSellers(ssCnt)
                        ten99.MailAddress(ssCnt) = nSellerAddress(ssCnt)
                        ten99.cityName(ssCnt) = nSellerCity(ssCnt)
                        ten99.StateAbbr(ssCnt) = nSellerState(ssCnt)
                        ten99.ZIPCode(ssCnt) = nSellerZip(ssCnt)
                        ten99.IDNumber(ssCnt) = nSellerTaxID(ssCnt)
                        ten99.ForeignCountry(ssCnt) = nSellerForeign(ssCnt)
                    Next
                    ' Rewrites the whole file from ten99, so unchanged fields are written back as
                    ' they were read. A write failure passes out of this method after its message
                    ' box.
                    WriteIRSFile(ten99DataFileName)
                End If
            End If
        End If


    End Sub
    ''' <summary>
    ''' Payor and filer fields are first seeded from companyInfo and the file number. They keep
    ''' those values when the version line is not "1.0", and the three filer address fields also
    ''' keep them when the file lists no payees.
    ''' </summary>
    Public Sub ReadIRSFile(ten99DataFileName As String)
        With ten99
            .PayorName = companyInfo.CompanyName
            .FilerAddress1 = companyInfo.CompanyStreet1
            .FilerAddress2 = companyInfo.CompanyStreet2
            .FilerCityStateZIP = companyInfo.CompanyCityStateZip
            .PayorEIN = companyInfo.CompanyTaxIDNumber
            .ClosingFileName = FileInfo.Instance.CurrentFileNo
            ' Reset so that a file of another version leaves zero payees and the caller's loops do
            ' nothing.
            .NumberofPayees = 0
            bReadIRSFailed = False

            Try
                Dim allLines() As String = System.IO.File.ReadAllLines(ten99DataFileName)

                ' Only version "1.0" is parsed; any other first line is accepted without error and
                ' leaves the payee lists empty.
                .dbRecordVersion = allLines(0)
                Select Case .dbRecordVersion
                    Case "1.0"
                        .PayorName = allLines(1)
                        .PayorEIN = allLines(2)
                        .ClosingFileName = allLines(3)
                        ' The count is converted from text, and every later index depends on it. A
                        ' count larger than the lines present therefore ends in the Catch below.
                        .NumberofPayees = allLines(4)

                        ' Layout: 17 lines per payee starting at index 5, then one tax line per
                        ' payee, two contact lines per payee, three filer lines and one
                        ' foreign-person line per payee. With 2 payees, the payee lines are 5–38,
                        ' taxes 39–40, contacts 41–44, filer 45–47 and foreign 48–49.
                        If .NumberofPayees > 0 Then
                            Dim linesCount As Integer = 5
                            Dim payeeCnt As Short

                            For payeeCnt = 0 To .NumberofPayees - 1
                                ' Each field goes into its own list, so index payeeCnt of every
                                ' list describes one payee. The order of these reads must match
                                ' the writes in WriteIRSFile.
                                .NameControl.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .Individual.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .IDNumber.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .PayeeName.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .MailAddress.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .cityName.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .StateAbbr.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ZIPCode.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .PropertyDesc.Add(allLines(linesCount))
                                linesCount = linesCount + 1
                                ' Multi-line descriptions are stored on one line with "[R]" for
                                ' each break; this restores the breaks that WriteIRSFile encodes.
                                .PropertyDesc(payeeCnt) = Replace(.PropertyDesc(payeeCnt), "[R]", vbCrLf)

                                .PaymentAmt.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ReceiveServices.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .PrincipalResidence.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ClosingDate.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ActualDate.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .PaymentYear.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ForeignCountry.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .CorrectedReturn.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                            Next

                            For payeeCnt = 0 To .NumberofPayees - 1
                                .SellerPaidPropTaxes.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                            Next

                            ' Counts from 1 rather than 0, but still runs NumberofPayees times,
                            ' reading a person line and a phone line each time.
                            For payeeCnt = 1 To .NumberofPayees
                                .ContactPerson.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                                .ContactPhone.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                            Next

                            ' Replaces the companyInfo filer address set above. These lines are
                            ' read only inside the payee-count check, matching the writer, which
                            ' omits them when there are no payees.
                            .FilerAddress1 = allLines(linesCount)
                            linesCount = linesCount + 1

                            .FilerAddress2 = allLines(linesCount)
                            linesCount = linesCount + 1

                            .FilerCityStateZIP = allLines(linesCount)
                            linesCount = linesCount + 1

                            For payeeCnt = 0 To .NumberofPayees - 1
                                .ForeignPerson.Add(allLines(linesCount))
                                linesCount = linesCount + 1

                            Next
                        End If

                End Select
            Catch ex As Exception
                ' Any failure, such as a short file or a non-numeric payee count, shows this
                ' message and is recorded so the caller does not compare or rewrite. The method
                ' then returns normally.
                bReadIRSFailed = True
                MsgBox("Error reading IRS file")
            End Try
        End With
    End Sub
    'Procedure responsible for writing 1099 Data
    Public Sub WriteIRSFile(ten99DataFileName As String)

        ' Replaces the file with the contents of ten99; any failure shows a message and is
        ' rethrown to the caller.
        Try
            If System.IO.File.Exists(ten99DataFileName) Then
                System.IO.File.Delete(ten99DataFileName)
            End If

            ' Creates the empty file and releases its handle at once so that the StreamWriter
            ' below can open it.
            System.IO.File.Create(ten99DataFileName).Dispose()

            Dim sCnt As Int16
            Dim tmpStr As String

            Using newTen99 As New System.IO.StreamWriter(ten99DataFileName)

                With ten99
                    .dbRecordVersion = "1.0"
                    newTen99.WriteLine(.dbRecordVersion)
                    newTen99.WriteLine(.PayorName)
                    newTen99.WriteLine(.PayorEIN)
                    newTen99.WriteLine(.ClosingFileName)
                    ' With zero payees the file ends after this count line, which ReadIRSFile
                    ' accepts because it reads nothing further in that case.
                    newTen99.WriteLine(.NumberofPayees)

                    If .NumberofPayees > 0 Then
                        ' Every payee list must hold at least NumberofPayees entries; the writes
                        ' mirror ReadIRSFile's reads line for line.
                        For sCnt = 0 To .NumberofPayees - 1
                            newTen99.WriteLine(.NameControl(sCnt))
                            newTen99.WriteLine(.Individual(sCnt))
                            newTen99.WriteLine(.IDNumber(sCnt))

                            newTen99.WriteLine(.PayeeName(sCnt))
                            newTen99.WriteLine(.MailAddress(sCnt))
                            newTen99.WriteLine(.cityName(sCnt))
                            newTen99.WriteLine(.StateAbbr(sCnt))
                            newTen99.WriteLine(.ZIPCode(sCnt))
                            tmpStr = .PropertyDesc(sCnt)
                            ' A CR LF pair is replaced before a lone CR, so the pair becomes one
                            ' "[R]" with no stray LF. For example, "Lot 1" CR LF "Block 2" is
                            ' written as "Lot 1[R]Block 2".
                            tmpStr = Replace(tmpStr, vbCrLf, "[R]")
                            tmpStr = Replace(tmpStr, vbCr, "[R]")

                            newTen99.WriteLine(tmpStr)
                            newTen99.WriteLine(.PaymentAmt(sCnt))
                            newTen99.WriteLine(.ReceiveServices(sCnt))
                            newTen99.WriteLine(.PrincipalResidence(sCnt))
                            newTen99.WriteLine(.ClosingDate(sCnt))
                            newTen99.WriteLine(.ActualDate(sCnt))
                            newTen99.WriteLine(.PaymentYear(sCnt))
                            newTen99.WriteLine(.ForeignCountry(sCnt))
                            newTen99.WriteLine(.CorrectedReturn(sCnt))

                        Next

                        For sCnt = 0 To .NumberofPayees - 1
                            newTen99.WriteLine(.SellerPaidPropTaxes(sCnt))

                        Next

                        For sCnt = 0 To .NumberofPayees - 1
                            newTen99.WriteLine(.ContactPerson(sCnt))
                            newTen99.WriteLine(.ContactPhone(sCnt))
                        Next

                        newTen99.WriteLine(.FilerAddress1)
                        newTen99.WriteLine(.FilerAddress2)
                        newTen99.WriteLine(.FilerCityStateZIP)

                        For sCnt = 0 To .NumberofPayees - 1
                            newTen99.WriteLine(.ForeignPerson(sCnt))
                        Next

                    End If
                End With
            End Using
        Catch ex As Exception
            ' Shows the exception text before it is rethrown, so the caller also sees the failure.
            MsgBox("Error writing to IRS file " & ex.Message)

            Throw ex
        End Try
    End Sub
    ''' <summary>
    ''' Compares old and new seller values index by index and returns one line per differing field;
    ''' an empty string means no differences. The arrays are passed ByRef but are only read. Seller
    ''' numbers in the text are zero-based, for example "Seller 0 Address from: 'Oak St' to: 'Elm
    ''' St'".
    ''' </summary>
    Public Function Check1099Arrays(ByRef sOldNames() As String, ByRef sOldAddress() As String, ByRef sOldCity() As String, ByRef sOldState() As String, ByRef sOldZip() As String, ByRef sOldTaxID() As String, ByRef sOldForeign() As String,
                                  ByRef sNewNames() As String, ByRef sNewAddress() As String, ByRef sNewCity() As String, ByRef sNewState() As String, ByRef sNewZip() As String, ByRef sNewTaxID() As String, ByRef sNewForeign() As String) As String

        Dim sCnt As Short
        Dim nTaxID As String
        Dim oTaxID As String
        Dim ssString As String = String.Empty


        For sCnt = 0 To sOldNames.Count - 1
            ' Underscores and hyphens are removed before comparing, so "123-45-6789" and
            ' "123456789" count as equal; the message shows the stripped forms.
            oTaxID = Replace(sOldTaxID(sCnt), "_", String.Empty)
            oTaxID = Replace(oTaxID, "-", String.Empty)

            nTaxID = Replace(sNewTaxID(sCnt), "_", String.Empty)
            nTaxID = Replace(nTaxID, "-", String.Empty)

            If sCnt > sNewNames.Count - 1 Then Exit For

            ' Added at the start of each later seller once any text exists, even when that seller
            ' has no change. Since each change line already ends in CR LF, this leaves a blank
            ' line between sellers.
            If ssString <> String.Empty Then
                ssString = ssString & vbCrLf
            End If

            ' Text fields are compared case-insensitively through UCase. VB string comparison
            ' treats Nothing and an empty string as equal, so an unfilled slot matches a blank
            ' value.
            If UCase(sOldNames(sCnt)) <> UCase(sNewNames(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " Name from: '" & sOldNames(sCnt) & "' to: '" & sNewNames(sCnt) & "'" & vbCrLf
            End If
            If UCase(sOldForeign(sCnt)) <> UCase(sNewForeign(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " Foreign Address from: '" & sOldForeign(sCnt) & "' to: '" & sNewForeign(sCnt) & "'" & vbCrLf
            End If


            If UCase(sOldAddress(sCnt)) <> UCase(sNewAddress(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " Address from: '" & sOldAddress(sCnt) & "' to: '" & sNewAddress(sCnt) & "'" & vbCrLf
            End If

            If UCase(sOldCity(sCnt)) <> UCase(sNewCity(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " City from: '" & sOldCity(sCnt) & "' to: '" & sNewCity(sCnt) & "'" & vbCrLf
            End If

            If UCase(sOldState(sCnt)) <> UCase(sNewState(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " State from: '" & sOldState(sCnt) & "' to: '" & sNewState(sCnt) & "'" & vbCrLf
            End If

            If UCase(sOldZip(sCnt)) <> UCase(sNewZip(sCnt)) Then
                ssString = ssString & "Seller " & sCnt & " Zip from: '" & sOldZip(sCnt) & "' to: '" & sNewZip(sCnt) & "'" & vbCrLf
            End If

            If oTaxID <> nTaxID Then
                ssString = ssString & "Seller " & sCnt & " Tax ID from: '" & oTaxID & "' to: '" & nTaxID & "'" & vbCrLf
            End If

        Next

        Return ssString

    End Function

End Class
