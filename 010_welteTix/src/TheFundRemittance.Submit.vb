' Handles the remittance submit button by turning every checked grid row into a RemittanceFile,
' then handing the list to a background job. Which grid is read depends on whether rgMessage is
' visible. In the rgMessage path, each file's owner and loan documents are merged and uploaded
' separately through a RadForm1 dialog. In the other path, the merged PDFs are written to a
' per-file folder, zipped, and only the zip is uploaded. The document IDs the dialog returns are
' used to look for an existing record in remittanceFiles; only when none matches are the lender,
' owner, endorsement and parcel data queried to build a new one. The collected list is stored in
' the form's partialFiles field just before _submitremittancePartialThread is started.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System.IO
Imports File = System.IO.File
Imports Telerik.WinControls.Zip.Extensions
Imports WindowsApplication1
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Schema
Imports Newtonsoft.Json.Linq
Imports welteTix.ccLink

Partial Public Class TheFundRemittance
    Inherits RadForm


#Region "Events"


    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        ' The database engine is created only on the first click and then reused; args(2) serves
        ' both as its codebase and as the root folder under which "ARCHIVE DOCUMENTS" is read and
        ' written.
        If dbEngine Is Nothing Then
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))
        End If

        ' One Random per click supplies a 0–99 suffix for the merged PDF names, so two files
        ' merged on the same day are less likely to share a name.
        Dim randomizer As New Random()
        ' Each checked row adds at most one entry here, either an already known RemittanceFile or
        ' a freshly built one.
        Dim partialFiles As New List(Of RemittanceFile)
        'Fidelity Remit
        If rgMessage.Visible = True Then
            ' This branch runs when rgMessage is visible; rows are only processed if the checkbox
            ' in column 0 is ticked.
            For Each row As GridViewRowInfo In rgMessage.Rows
                If row.Cells(0).Value = True Then
                    Dim file = CType(row.DataBoundItem, ExportExcel)

                    ' Both IDs start at 0, so a file without owner or loan documents is matched
                    ' and saved with the string "0" for that side.
                    Dim loanDocId As Long = 0
                    Dim fileName As String
                    Dim ownerDocId As Long = 0

                    If file.ownerDocs IsNot Nothing AndAlso file.ownerDocs.Count > 0 Then
                        ' The name is the cleaned file number, a policy tag, the date as
                        ' MM-dd-yyyy and the random suffix, e.g. file "A1" with suffix 7 gives
                        ' "A1_ownerPolicy" + date + "7.pdf".
                        fileName = HelperFunctions.ValidFileName(file.FileNo) + "_" + "ownerPolicy" +
                            Date.Now.ToString("MM-dd-yyyy") + CStr(randomizer.Next(100)) +
                                                            ".pdf"

                        ' The merged bytes MergeDoc returns are not used in this branch; the
                        ' dialog below is only given the path and name under the file's archive
                        ' folder.
                        MergeDoc(file.ownerDocs, fileName, file.ccMasterID, file.FileNo)

                        ' The dialog is modal, so the loop waits for the upload to finish;
                        ' documentIDCreated is read after it closes and becomes the owner-side key
                        ' for this row.
                        Using tempFrm As RadForm1 = New RadForm1
                            tempFrm.StartPosition = FormStartPosition.CenterParent
                            tempFrm.creds = creds
                            tempFrm.uploadDocumentFullName = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(file.FileNo) + "\" + fileName
                            tempFrm.uploadDocumentName = fileName
                            tempFrm.ccMasterId = file.ccMasterID
                            tempFrm.clientId = ClientID
                            tempFrm.lkpDocumentType = 111
                            tempFrm.ShowDialog()
                            ownerDocId = tempFrm.documentIDCreated
                        End Using
                    End If
                    ' Same steps as the owner block, with the "LoanPolicy" tag, giving the
                    ' loan-side key.
                    If file.LoanDocs IsNot Nothing AndAlso file.LoanDocs.Count > 0 Then
                        fileName = HelperFunctions.ValidFileName(file.FileNo) + "_" + "LoanPolicy" +
                            Date.Now.ToString("MM-dd-yyyy") + CStr(randomizer.Next(100)) +
                                                            ".pdf"
                        MergeDoc(file.LoanDocs, fileName, file.ccMasterID, file.FileNo)

                        Using tempFrm As RadForm1 = New RadForm1
                            tempFrm.StartPosition = FormStartPosition.CenterParent
                            tempFrm.creds = creds
                            tempFrm.uploadDocumentFullName = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(file.FileNo) + "\" + fileName
                            tempFrm.uploadDocumentName = fileName
                            tempFrm.ccMasterId = file.ccMasterID
                            tempFrm.clientId = ClientID
                            tempFrm.lkpDocumentType = 111
                            tempFrm.ShowDialog()
                            loanDocId = tempFrm.documentIDCreated
                        End Using
                    End If

                    ' An existing record is reused only when both its loan and owner document IDs
                    ' match the ones just created, compared as strings; the same filter runs
                    ' twice, once to test and once to take the first match.
                    If remittanceFiles IsNot Nothing AndAlso remittanceFiles.Where(Function(i) (i.loanPolicyDocument = loanDocId.ToString) And (i.ownerPolicyDocument = ownerDocId.ToString)).Count > 0 Then
                        partialFiles.Add(remittanceFiles.Where(Function(i) (i.loanPolicyDocument = loanDocId.ToString) And (i.ownerPolicyDocument = ownerDocId.ToString)).FirstOrDefault)
                    Else
                        'create new record

                        Dim tiLender = New TiLendersDAL(args(2), dbEngine).GetRecord(file.FileNo)
                        ' These lookups are keyed by FileNo; policy is fetched but not put into
                        ' the record.
                        Dim tiOwner = New TiOwnersDAL(args(2), dbEngine).GetRecord(file.FileNo)
                        Dim tiEndorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(file.FileNo)
                        Dim policy = New CcMasterDAL(args(2), dbEngine).GetRecord(file.FileNo)
                        Dim remittanceFile As New RemittanceFile
                        remittanceFile.ccMasterID = file.ccMasterID
                        remittanceFile.ClientID = ClientID
                        remittanceFile.loanPolicyDocument = CStr(loanDocId)
                        remittanceFile.ownerPolicyDocument = CStr(ownerDocId)

                        ' Endorsements are gathered only for a policy that exists and has a
                        ' non-zero premium: lender rows use POLICYCD "L" and owner rows use "O".
                        ' For example, a zero owner premium leaves out every "O" endorsement.
                        Dim allEndorsements As New List(Of TIENDORSEMENT)
                        If tiLender IsNot Nothing AndAlso tiEndorsements IsNot Nothing Then
                            If tiLender.PREMIUM <> 0 Then
                                allEndorsements.AddRange(tiEndorsements.Where(Function(i) i.POLICYCD = "L").ToList)
                            End If
                        End If
                        If tiOwner IsNot Nothing AndAlso tiEndorsements IsNot Nothing Then
                            If tiOwner.PREMIUM <> 0 Then
                                allEndorsements.AddRange(tiEndorsements.Where(Function(i) i.POLICYCD = "O").ToList)
                            End If
                        End If
                        remittanceFile.endorsements = allEndorsements
                        remittanceFile.lenderPolicy = tiLender
                        remittanceFile.ownerPolicy = tiOwner

                        remittanceFile.FileNo = file.FileNo
                        ' RemitAmount becomes the total to remit, and TotalPremium becomes the net
                        ' amount.
                        remittanceFile.TotalRemitAmount = file.RemitAmount
                        remittanceFile.NetAmount = file.TotalPremium

                        If policyDocs IsNot Nothing Then
                            ' policyDocs pairs a file number with its documents; only the first
                            ' pair whose file number matches is used, and only its DocumentId
                            ' values are kept.
                            Dim documents = policyDocs.Where(Function(i) i.Item1 = file.FileNo).Select(Function(i) i.Item2).FirstOrDefault()

                            If documents IsNot Nothing Then

                                remittanceFile.documents = documents.Select(Function(i) i.DocumentId).ToList
                            End If
                        End If

                        If partner = "WestCor" Then
                            ' The property record is read with 1 as its second argument, and its
                            ' PROPIDENT selects which "LGL" parcel supplies the legal description.
                            Dim property1 = New PropertyDAL(args(2), dbEngine).GetRecord(file.FileNo, 1)
                            Dim parcels = New ParcelDAL(args(2), dbEngine).GetParcels(file.FileNo)

                            ' SingleOrDefault raises an exception when the first property has more
                            ' than one legal ("LGL") parcel, while the two exception lookups below
                            ' take the first match.
                            Dim parcel = parcels.Where(Function(P) P.PROPID = property1.PROPIDENT AndAlso P.TYPECODE = "LGL").Select(Function(p) p).SingleOrDefault
                            If parcel IsNot Nothing Then
                                ' Parcel text is stored as RTF and is reduced to plain text before
                                ' it goes into the record.
                                remittanceFile.LegalDesc = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If

                            ' Lender and owner exceptions come from the first "LE" or "OE" parcel,
                            ' the codes the WestCor import saves them under.
                            parcel = parcels.Where(Function(p) p.TYPECODE = "LE").Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                remittanceFile.LenderExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If
                            parcel = parcels.Where(Function(p) p.TYPECODE = "OE").Select(Function(p) p).FirstOrDefault
                            If parcel IsNot Nothing Then
                                remittanceFile.OwnerExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                            End If
                        End If

                        partialFiles.Add(remittanceFile)
                    End If

                End If
            Next
            If partialFiles.Count > 0 Then
                ' SetButtons(False) is called and the list is published to the form field before
                ' the worker starts, so both are in place once the job is running.
                SetButtons(False)
                Me.partialFiles = partialFiles
                ResultWaitingBar.StartWaiting()
                ResultWaitingBar.Visible = True
                _submitremittancePartialThread.RunWorkerAsync()
            Else
                ' Reached when no row was ticked, or when no entry was added for any ticked row.
                MsgBox("Please select files to Remit", MsgBoxStyle.Exclamation Or vbOKOnly, "Remittance")
            End If
        Else
            'Other Remit
            For Each row As GridViewRowInfo In uxFilesList.Rows
                With row
                    ' The bound item is cast before the checkbox test, so every row, ticked or
                    ' not, must be bound to an ExportExcel.
                    Dim remitFile = CType(row.DataBoundItem, ExportExcel)
                    If row.Cells(0).Value = True Then
                        'Zip All docs for a file and create a new record
                        Dim folder As String = args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(remitFile.FileNo) + "\TheFundRemitZip"
                        If Directory.Exists(folder) = False Then
                            Directory.CreateDirectory(folder)
                        End If
                        Dim loanDocId As Long = 0
                        Dim fileName As String

                        If remitFile.ownerDocs IsNot Nothing AndAlso remitFile.ownerDocs.Count > 0 Then
                            fileName = HelperFunctions.ValidFileName(remitFile.FileNo) + "_" + "ownerPolicy" +
                            Date.Now.ToString("MM-dd-yyyy") + CStr(randomizer.Next(100)) +
                                                                ".pdf"

                            ' In this branch the merged bytes are written straight into the zip
                            ' folder under the generated name.
                            Dim docBytes = MergeDoc(remitFile.ownerDocs, fileName, remitFile.ccMasterID, remitFile.FileNo)
                            File.WriteAllBytes(folder + "\" + fileName, docBytes)
                        End If
                        If remitFile.LoanDocs IsNot Nothing AndAlso remitFile.LoanDocs.Count > 0 Then
                            fileName = HelperFunctions.ValidFileName(remitFile.FileNo) + "_" + "LoanPolicy" +
                            Date.Now.ToString("MM-dd-yyyy") + CStr(randomizer.Next(100)) +
                                                                ".pdf"
                            Dim docBytes = MergeDoc(remitFile.LoanDocs, fileName, remitFile.ccMasterID, remitFile.FileNo)
                            File.WriteAllBytes(folder + "\" + fileName, docBytes)
                        End If

                        Dim ratingWorksheet() As Byte = Nothing
                        If ratingWorksheet IsNot Nothing Then
                            File.WriteAllBytes(folder + "\Policy Rating Worksheet.PDF", ratingWorksheet)
                        End If

                        ' The zip name holds only the date (MMddyyyy), so a second submit on the
                        ' same day targets the same path; the existing zip is deleted first so it
                        ' can be created again.
                        Dim zipFileName As String = "TheFundRemit" + Date.Now.ToString("MMddyyyy") + ".zip"

                        If File.Exists(args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(remitFile.FileNo) + "\" + zipFileName) = True Then
                            File.Delete(args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(remitFile.FileNo) + "\" + zipFileName)
                        End If
                        ' The zip is written to the file's archive folder, one level above the
                        ' folder being zipped.
                        ZipFile.CreateFromDirectory(folder, args(2) + "ARCHIVE DOCUMENTS\" + HelperFunctions.ValidFileName(remitFile.FileNo) + "\" + zipFileName)

                        'create a new document record for that zip
                        Using tempFrm As RadForm1 = New RadForm1
                            tempFrm.StartPosition = FormStartPosition.CenterParent
                            tempFrm.creds = creds
                            tempFrm.uploadDocumentFullName = args(2) + "ARCHIVE DOCUMENTS\" +
                                                                HelperFunctions.ValidFileName(remitFile.FileNo) + "\" + zipFileName
                            tempFrm.uploadDocumentName = zipFileName
                            tempFrm.ccMasterId = remitFile.ccMasterID
                            tempFrm.clientId = ClientID
                            tempFrm.lkpDocumentType = 111
                            ' One upload covers the whole zip, and its returned ID is kept in
                            ' loanDocId even though the zip may include owner documents.
                            tempFrm.ShowDialog()
                            loanDocId = tempFrm.documentIDCreated
                        End Using

                        ' Here a record is reused when its loanPolicyDocument matches the zip's
                        ' document ID alone; the owner side is not compared.
                        If remittanceFiles IsNot Nothing AndAlso remittanceFiles.Where(Function(i) (i.loanPolicyDocument = loanDocId.ToString)).Count > 0 Then
                            partialFiles.Add(remittanceFiles.Where(Function(i) (i.loanPolicyDocument = loanDocId.ToString)).FirstOrDefault)
                        Else
                            'create new record

                            Dim tiLender = New TiLendersDAL(args(2), dbEngine).GetRecord(remitFile.FileNo)
                            Dim tiOwner = New TiOwnersDAL(args(2), dbEngine).GetRecord(remitFile.FileNo)
                            Dim tiEndorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(remitFile.FileNo)
                            Dim policy = New CcMasterDAL(args(2), dbEngine).GetRecord(remitFile.FileNo)
                            Dim remittanceFile As New RemittanceFile
                            remittanceFile.ccMasterID = remitFile.ccMasterID
                            remittanceFile.ClientID = ClientID
                            ' ownerPolicyDocument is not set in this branch, since the zip's
                            ' single ID stands for all documents of the file.
                            remittanceFile.loanPolicyDocument = CStr(loanDocId)

                            Dim allEndorsements As New List(Of TIENDORSEMENT)
                            ' Same endorsement rule as the first branch: only policies with a
                            ' non-zero premium contribute their "L" or "O" endorsements.
                            If tiLender IsNot Nothing AndAlso tiEndorsements IsNot Nothing Then
                                If tiLender.PREMIUM <> 0 Then
                                    allEndorsements.AddRange(tiEndorsements.Where(Function(i) i.POLICYCD = "L").ToList)
                                End If
                            End If
                            If tiOwner IsNot Nothing AndAlso tiEndorsements IsNot Nothing Then
                                If tiOwner.PREMIUM <> 0 Then
                                    allEndorsements.AddRange(tiEndorsements.Where(Function(i) i.POLICYCD = "O").ToList)
                                End If
                            End If
                            remittanceFile.endorsements = allEndorsements
                            remittanceFile.lenderPolicy = tiLender
                            remittanceFile.ownerPolicy = tiOwner

                            remittanceFile.FileNo = remitFile.FileNo
                            remittanceFile.TotalRemitAmount = remitFile.RemitAmount
                            remittanceFile.NetAmount = remitFile.TotalPremium

                            If partner = "WestCor" Then
                                ' In this branch document IDs are taken from policyDocs only when
                                ' the partner is WestCor, unlike the first branch, which does this
                                ' for any partner.
                                Dim documents = policyDocs.Where(Function(i) i.Item1 = remitFile.FileNo).Select(Function(i) i.Item2).FirstOrDefault()

                                If documents IsNot Nothing Then

                                    remittanceFile.documents = documents.Select(Function(i) i.DocumentId).ToList
                                End If
                            End If

                            If partner = "WestCor" Then
                                Dim property1 = New PropertyDAL(args(2), dbEngine).GetRecord(remitFile.FileNo, 1)
                                Dim parcels = New ParcelDAL(args(2), dbEngine).GetParcels(remitFile.FileNo)

                                ' As in the first branch, SingleOrDefault raises an exception if
                                ' the first property has more than one "LGL" parcel.
                                Dim parcel = parcels.Where(Function(P) P.PROPID = property1.PROPIDENT AndAlso P.TYPECODE = "LGL").Select(Function(p) p).SingleOrDefault
                                If parcel IsNot Nothing Then
                                    remittanceFile.LegalDesc = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                                End If

                                ' Exceptions come from the first "LE" and "OE" parcels, converted
                                ' from RTF just like the legal description.
                                parcel = parcels.Where(Function(p) p.TYPECODE = "LE").Select(Function(p) p).FirstOrDefault
                                If parcel IsNot Nothing Then
                                    remittanceFile.LenderExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                                End If
                                parcel = parcels.Where(Function(p) p.TYPECODE = "OE").Select(Function(p) p).FirstOrDefault
                                If parcel IsNot Nothing Then
                                    remittanceFile.OwnerExceptions = HelperFunctions.GetTextFromRTF(parcel.TEXT)
                                End If
                            End If

                            partialFiles.Add(remittanceFile)
                        End If
                    End If
                End With
                'For the remittance, collect information of zipfile(Document ID) written , LoaderNumber, ValidFileName, 
            Next
            If partialFiles.Count > 0 Then
                SetButtons(False)
                Me.partialFiles = partialFiles
                ' This path shows uxFilesWaitingBar rather than ResultWaitingBar, but starts the
                ' same worker with the same partialFiles field.
                uxFilesWaitingBar.StartWaiting()
                uxFilesWaitingBar.Visible = True
                _submitremittancePartialThread.RunWorkerAsync()
            Else
                MsgBox("Please select files to Remit", MsgBoxStyle.Exclamation Or vbOKOnly, "Remittance")
            End If
        End If

    End Sub

#End Region

End Class
