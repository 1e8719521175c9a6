' Collects the policy data, endorsement documents and policy documents for one file, then packages
' them into a zip and submits them as a remittance in two steps on one form. In step one (formType
' 0), Load reads the lender, owner and endorsement records, LoadGrid works out the premium and
' remittance totals, and the user attaches prior-policy and endorsement documents. btnNext runs
' ValidatePage, then SaveData, which copies documents into the zipfilePath staging folder, and
' then switches to step two. In step two the user builds the loan, owner and rating-sheet lists,
' and btnRemit merges each list into one PDF in the same folder, zips the folder, uploads the zip
' and posts fundRemitobject. args, fileno, fundRemitobject and the credentials must be set before
' the form loads, because Load reads them at once.
Imports System.ComponentModel
Imports System.IO
Imports File = System.IO.File
Imports System.Text
Imports welteTix.ccLink
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl

Public Class TheFundRemitDocs
    ''' <summary>
    ''' Picks the source in every document path: when True, documents are fetched through the API or
    ''' the cloud picker; when False, they are read from local paths and the local file dialog is
    ''' used.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Saved documents for the file. Step two replaces this list, and so does picking files in
    ''' OpenFileDialog1. Both document grids are built from it.
    ''' </summary>
    Dim _docs As New List(Of AttachDocuments)
    Public partner As String
    ''' <summary>
    ''' Only indexes 0, 1 and 2 are read. args(0) is sent as ClientNo and used for the document-ID
    ''' lookup. args(1) is the key for the endorsement rows and the suffix for queued file names.
    ''' args(2) is joined directly to "ARCHIVE DOCUMENTS\", so it has to end with a path separator.
    ''' </summary>
    Public args As String()
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public orderNumber As String = String.Empty
    Public fileno As String = String.Empty
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public checkDocs As List(Of Long) = Nothing
    Public NoMergePolicyDocs As List(Of AttachDocuments)
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Built up across both steps and serialized whole in btnRemit. It must be assigned before
    ''' Load, because Load reads its FileNo to name the staging folder.
    ''' </summary>
    Public fundRemitobject As TheFundRemittanceFile
    ''' <summary>
    ''' Set to True only after the remittance API reports success, so the caller knows whether to
    ''' refresh.
    ''' </summary>
    Public refreshOrders As Boolean = False
    ''' <summary>
    ''' Staging folder. Everything in it becomes the zip, so only files meant for the remittance may
    ''' be copied here.
    ''' </summary>
    Dim zipfilePath As String
    ''' <summary>
    ''' Filled by the background merge-and-upload work with the ID returned from the upload dialog.
    ''' </summary>
    Public ownerDocID As Long
    Public loanDocID As Long
    Dim tiOwnerRecord As TIOWNER = Nothing
    Dim Tilenders As TILENDER = Nothing
    Dim tiendos As List(Of TIENDORSEMENT) = Nothing
    Dim endorsements As List(Of ValidEndorsement) = Nothing
    ''' <summary>
    ''' 0 while the info page is shown and 1 on the document page. LoadGrid, SaveData and
    ''' ValidatePage all branch on it.
    ''' </summary>
    Dim formType As Integer = 0
    ''' <summary>
    ''' Cleared in Load when there is no owner record with STATUS "T". The lender flag below follows
    ''' the same rule.
    ''' </summary>
    Public hasOwnerPolicy As Boolean = True
    Public hasLenderPolicy As Boolean = True
    Private currentMergeOrder As Integer = 0
    Private WithEvents _MergeDocsThread As New BackgroundWorker

    ''' <summary>
    ''' Prepares the form. It rebuilds the staging folder, loads the records and renders step one.
    ''' ValidateFile has to run before LoadGrid, because LoadGrid loops over tiendos and binds
    ''' endorsements.
    ''' </summary>
    Private Sub TheFundRemitDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' This path is built from fundRemitobject.FileNo, while the other paths in the form use
        ' fileno.
        zipfilePath = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & "TheFundRemitZip")
        NoMergePolicyDocs = New List(Of AttachDocuments)
        ValidateFile()
        pnlInfo.Visible = True
        pnlDocuments.Visible = False
        ' Deleting and then recreating the folder makes sure files staged in an earlier run cannot
        ' end up in this zip.
        If Not Directory.Exists(zipfilePath) Then
            Directory.CreateDirectory(zipfilePath)
        Else
            Directory.Delete(zipfilePath, True)
            Directory.CreateDirectory(zipfilePath)
        End If

        Tilenders = New TiLendersDAL(args(2), dbEngine).GetRecord(fileno)
        tiOwnerRecord = New TiOwnersDAL(args(2), dbEngine).GetRecord(Me.fileno)
        ' A policy counts only when its record exists and has STATUS "T". Disabling the button
        ' here also makes ValidatePage skip the check for that list, because it tests
        ' btnOwner.Enabled and btnLoan.Enabled.
        If tiOwnerRecord Is Nothing OrElse tiOwnerRecord.STATUS <> "T" Then
            btnOwner.Enabled = False
            uxOwnerDocs.Enabled = False
            hasOwnerPolicy = False
        End If
        If Tilenders Is Nothing OrElse Tilenders.STATUS <> "T" Then
            btnLoan.Enabled = False
            uxLoanDocs.Enabled = False
            hasLenderPolicy = False
        End If
        Me.LoadGrid()

    End Sub
    ''' <summary>
    ''' Handles the View button in both document grids. In cloud mode it first downloads the
    ''' document into the file's Downloads subfolder and then opens that copy. If the expected file
    ''' is not there, nothing is shown.
    ''' </summary>
    Private Sub rgvDocuments_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgvDocuments.CommandCellClick, uxAttachDocumentsGridView.CommandCellClick
        Try
            Dim strColumn = e.Column.Name
            If strColumn = "View" Then
                Dim selAttachment As AttachDocuments = e.Row.DataBoundItem
                If docsInCloud Then
                    HelperFunctions.DownloadDocumentFromCloud(fileno, clientId, ccMasterId, args(2), creds, CStr(selAttachment.DocumentId))
                    Dim docPath As String = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fileno) & "\Downloads\" & selAttachment.DocName)
                    If IO.File.Exists(docPath) Then
                        Using _frm As New DocViewer
                            _frm.docPath = docPath
                            _frm.documentName = selAttachment.DocName
                            _frm.ShowDialog()
                        End Using
                    End If
                Else
                    Dim docPath As String = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fileno) & "\" & selAttachment.DocName)
                    If IO.File.Exists(docPath) Then
                        Using _frm As New DocViewer
                            _frm.docPath = docPath
                            _frm.documentName = selAttachment.DocName
                            _frm.ShowDialog()
                        End Using
                    End If
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles both radio buttons, so exactly one of the two grids is visible. btnLoan, btnOwner
    ''' and btnRatingDoc read the selection from whichever grid is visible, so this toggle decides
    ''' where added rows come from.
    ''' </summary>
    Private Sub rbPolicyDocument_ToggleStateChanged(ByVal sender As System.Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rbPolicyDocument.ToggleStateChanged, rbOtherDocuments.ToggleStateChanged
        If rbPolicyDocument.IsChecked Then
            Me.uxAttachDocumentsGridView.Visible = False
            rgvDocuments.Visible = True
        Else
            Me.uxAttachDocumentsGridView.Visible = True
            rgvDocuments.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Turns a null amount into 0 so it can be added to the totals. For example, Nothing gives 0
    ''' and 12.5 gives 12.5.
    ''' </summary>
    Private Function GetValue(val As Decimal?) As Decimal
        If val Is Nothing Then
            Return 0
        Else
            Return CDec(val)
        End If
    End Function

    ''' <summary>
    ''' Saves step-one data into fundRemitobject and stages the related documents. Only the first
    ''' document of each endorsement is staged. AddToZipFile returns the path to use: the original
    ''' path for a PDF, or the converted file for anything else. Name is then reset to the last
    ''' segment of that path.
    ''' </summary>
    Private Sub SaveData()
        If formType = 0 Then
            For Each _end In endorsements
                If _end.IMAGE_IND Then
                    ' ValidatePage has already rejected any IMAGE_IND endorsement with no
                    ' documents, so index 0 exists here.
                    Dim attach = _end.documents(0)
                    attach.FileName = AddToZipFile(attach.Name, attach.FileName)
                    Dim paths As String() = attach.FileName.Split("\"c)
                    attach.Name = paths(paths.Length - 1)
                    _end.documentName = attach.Name
                End If
            Next
            fundRemitobject.Endorsements = endorsements

            ' The owner reissue amount is checked first. The lender branch is used only when the
            ' owner amount is absent or not positive, so at most one prior-policy block is
            ' written.
            If tiOwnerRecord IsNot Nothing AndAlso tiOwnerRecord.REISSUEAMT IsNot Nothing AndAlso CDec(tiOwnerRecord.REISSUEAMT) > 0 Then
                With fundRemitobject
                    .priorPolicyDate = uxEffectiveDate.Value
                    .priorPolicyExposureAmount = uxPriorExposureAmount.Value
                    .priorPolicyPrefix = uxPriorPolicyType.Text
                    .priorPolicySerialNumber = uxPriorPolicyNumber.Text
                    .priorPolicyUnderwriterName = uxPriorUnderwriter.Text
                    .priorPolicyUsedAmount = uxPriorUsedAmount.Value

                    ' The prior-policy document is optional. When present it is staged like an
                    ' endorsement document, and its Name becomes the staged or converted file
                    ' name.
                    If fundRemitobject.priorPolicyDocument IsNot Nothing Then
                        Dim attach = fundRemitobject.priorPolicyDocument
                        attach.FileName = AddToZipFile(attach.Name, attach.FileName)
                        Dim paths As String() = attach.FileName.Split("\"c)
                        attach.Name = paths(paths.Length - 1)
                        fundRemitobject.priorPolicyDocument = attach
                    End If

                End With
            ElseIf Tilenders IsNot Nothing AndAlso Tilenders.REISSUEAMT IsNot Nothing AndAlso CDec(Tilenders.REISSUEAMT) > 0 Then
                With fundRemitobject
                    .priorPolicyDate = uxEffectiveDate.Value
                    .priorPolicyExposureAmount = uxPriorExposureAmount.Value
                    .priorPolicyPrefix = uxPriorPolicyType.Text
                    .priorPolicySerialNumber = uxPriorPolicyNumber.Text
                    .priorPolicyUnderwriterName = uxPriorUnderwriter.Text
                    .priorPolicyUsedAmount = uxPriorUsedAmount.Value

                    If fundRemitobject.priorPolicyDocument IsNot Nothing Then
                        Dim attach = fundRemitobject.priorPolicyDocument
                        attach.FileName = AddToZipFile(attach.Name, attach.FileName)
                        Dim paths As String() = attach.FileName.Split("\"c)
                        attach.Name = paths(paths.Length - 1)
                        fundRemitobject.priorPolicyDocument = attach
                    End If
                End With
            End If


        End If


        ' This is outside the formType test. The original-policy fields are copied whenever the
        ' modification box is checked, and the unpaid balance is stored as text.
        If uxMortgModification.Checked Then
            With fundRemitobject
                .OrigEffDate = uxOrigEffDate.Value
                .OrigPolicyType = uxOrigPolicyType.Text
                .OrigPolNumber = uxOrigPolNumber.Text
                .OrigUnderwriter = uxOrigUnderwriter.Text
                .OrigUnpaidBalance = CStr(uxUnpaidBalance.Value)
            End With
        End If
    End Sub
    ''' <summary>
    ''' Renders whichever step formType selects. In step one it sets the totals and the prior-policy
    ''' panel. In step two it loads saved documents and splits them between the policy grid and the
    ''' other-documents grid. LoadAttachDocumentsGrid = False leaves the current binding of the
    ''' other-documents grid unchanged.
    ''' </summary>
    Private Sub LoadGrid(Optional LoadAttachDocumentsGrid As Boolean = True)
        If formType = 0 Then
            pnlInfo.Visible = True
            pnlDocuments.Visible = False

            'to generate total premium data
            Dim totalPremiumData As Decimal = 0
            Dim totalRemitAmount As Decimal = 0
            ' Totals example: lender 500 premium / 400 remit, plus owner 1000 / 800, gives 1500 /
            ' 1200. If the owner then has REISSUEAPP False, REISSUEPRM 60 and REISSUERMT 50, the
            ' totals become 1440 / 1150. Endorsement rows are added after that.
            If Tilenders IsNot Nothing AndAlso Tilenders.STATUS = "T" Then
                fundRemitobject.loanPremium = Tilenders.PREMIUM
                fundRemitobject.loanRemitAmount = Tilenders.REMITTANCE
                totalPremiumData = totalPremiumData + Tilenders.PREMIUM
                totalRemitAmount = totalRemitAmount + Tilenders.REMITTANCE

                If Tilenders.EFFDATE IsNot Nothing Then
                    fundRemitobject.policyEffDate = Tilenders.EFFDATE

                End If
            End If

            If tiOwnerRecord IsNot Nothing AndAlso tiOwnerRecord.STATUS = "T" Then
                fundRemitobject.ownerPremium = tiOwnerRecord.PREMIUM
                fundRemitobject.ownerRemitAmount = tiOwnerRecord.REMITTANCE

                'to generate total premium data
                totalPremiumData = totalPremiumData + tiOwnerRecord.PREMIUM
                totalRemitAmount = totalRemitAmount + tiOwnerRecord.REMITTANCE
                ' The lender effective date wins. The owner date fills policyEffDate only when it
                ' is still the default (Nothing) date.
                If fundRemitobject.policyEffDate = Nothing AndAlso tiOwnerRecord.EFFDATE IsNot Nothing Then
                    fundRemitobject.policyEffDate = tiOwnerRecord.EFFDATE
                End If
                ' The reissue amounts are subtracted only when REISSUEAPP has a value, that value
                ' is False, and REISSUERMT is positive. A null REISSUEAPP leaves the totals
                ' unchanged.
                If tiOwnerRecord.REISSUEAPP.HasValue AndAlso Not tiOwnerRecord.REISSUEAPP.Value AndAlso tiOwnerRecord.REISSUERMT IsNot Nothing AndAlso CDec(tiOwnerRecord.REISSUERMT) > 0 Then
                    totalPremiumData = totalPremiumData - tiOwnerRecord.REISSUEPRM
                    totalRemitAmount = totalRemitAmount - tiOwnerRecord.REISSUERMT
                End If
            End If
            'Total Added on 9/22/2022
            For Each _end In tiendos
                totalPremiumData = totalPremiumData + GetValue(_end.PREMIUMDLR)
                totalRemitAmount = totalRemitAmount + GetValue(_end.REMITDLR)
            Next
            fundRemitobject.TotalRemitAmount = totalRemitAmount
            fundRemitobject.totalPremium = totalPremiumData

            ' The grid binds to a collection, so the single remittance object is wrapped in a
            ' one-item list.
            Dim remitdata As List(Of TheFundRemittanceFile) = New List(Of TheFundRemittanceFile)
            remitdata.Add(fundRemitobject)
            rgPremiumData.DataSource = remitdata

            ' Makes sure both policy lists exist, so step two can bind them without null checks.
            If fundRemitobject.OwnerpolicyDocs Is Nothing Then
                fundRemitobject.OwnerpolicyDocs = New List(Of AttachDocuments)
            End If

            If fundRemitobject.LoanpolicyDocs Is Nothing Then
                fundRemitobject.LoanpolicyDocs = New List(Of AttachDocuments)
            End If


            pnlDocuments.Visible = False
            pnlInfo.Visible = True

            btnNext.Visible = True
            btnRemit.Visible = False

            ' Uses the same owner-first order as SaveData. The panel is enabled and the exposure
            ' amount filled in only when a positive reissue amount exists.
            If tiOwnerRecord IsNot Nothing AndAlso tiOwnerRecord.REISSUEAMT IsNot Nothing AndAlso CDec(tiOwnerRecord.REISSUEAMT) > 0 Then
                pnlPriorPolicy.Enabled = True
                uxPriorExposureAmount.Value = CDec(tiOwnerRecord.REISSUEAMT)
            ElseIf Tilenders IsNot Nothing AndAlso Tilenders.REISSUEAMT IsNot Nothing AndAlso CDec(Tilenders.REISSUEAMT) > 0 Then
                pnlPriorPolicy.Enabled = True
                uxPriorExposureAmount.Value = CDec(Tilenders.REISSUEAMT)
            Else
                pnlPriorPolicy.Enabled = False
            End If

            rgEndorsements.DataSource = endorsements

        Else
            pnlInfo.Visible = False
            pnlDocuments.Visible = True

            btnNext.Visible = False
            btnRemit.Visible = True
            Using New WaitCursor
                ' Fetched each time step two is shown, so _docs reflects the current saved
                ' documents.
                _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), fileno, docsInCloud, Nothing)
            End Using

            ' Asks the API which document names count as policy documents for this client, master
            ' ID and partner.
            Dim remitCategories As List(Of tblDocument) = JsonConvert.DeserializeObject(Of List(Of tblDocument))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "CCData\GetPolicyDocuments?ClientID=" & clientId & "&ccMasterID=" & ccMasterId & "&Partner=" & partner, ""))

            ' Names whose lkpDocumentType is anything other than 111 form the policy-name list. A
            ' saved document goes into rgvDocuments only when its DocName matches one of these
            ' names exactly. Every other document goes into uxAttachDocumentsGridView.
            Dim filteredDocs = remitCategories.Where(Function(i) i.lkpDocumentType <> 111).Select(Function(i) i.DocumentName).ToList()
            Dim otherDocCategory = remitCategories.Where(Function(i) i.lkpDocumentType = 111).Select(Function(i) i.DocumentName).ToList()
            rgvDocuments.DataSource = Nothing
            Dim filteredDocsData As List(Of AttachDocuments) = _docs.Where(Function(i) filteredDocs.Contains(i.DocName)).Distinct().ToList()
            rgvDocuments.DataSource = filteredDocsData

            Dim ExcludedDocsData As List(Of AttachDocuments) = _docs.Where(Function(i) Not filteredDocs.Contains(i.DocName)).Distinct().ToList()


            uxAttachDocumentsGridView.TableElement.BeginUpdate()
            uxAttachDocumentsGridView.SortDescriptors.Clear()
            ' Sorting by DocName is only for display. The loan and owner lists keep their own
            ' order, and that order is the merge order.
            uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", ListSortDirection.Ascending))
            uxAttachDocumentsGridView.EnableSorting = True

            If LoadAttachDocumentsGrid Then
                uxAttachDocumentsGridView.DataSource = Nothing
                uxAttachDocumentsGridView.DataSource = ExcludedDocsData
            End If

            ' Rebinding the policy grids brings back lists gathered earlier, so their order and
            ' contents survive a reload.
            If fundRemitobject.LoanpolicyDocs IsNot Nothing Then
                uxLoanDocs.DataSource = fundRemitobject.LoanpolicyDocs
            End If

            If fundRemitobject.OwnerpolicyDocs IsNot Nothing Then
                uxOwnerDocs.DataSource = fundRemitobject.OwnerpolicyDocs
            End If
        End If
        ' Passing Nothing for the event arguments works because the handler reads only the radio
        ' buttons' state.
        rbPolicyDocument_ToggleStateChanged(rbPolicyDocument, Nothing)
    End Sub

    ''' <summary>
    ''' Gate run before each step advances. In step two it also copies the grid-bound lists into
    ''' fundRemitobject, so btnRemit relies on this call to fill LoanpolicyDocs, OwnerpolicyDocs and
    ''' ratingDoc.
    ''' </summary>
    Private Function ValidatePage() As Boolean
        If formType = 0 Then
            ' Any endorsement flagged IMAGE_IND with a null or empty documents list blocks the
            ' step, and its Form_Desc is listed in the message.
            Dim missingDoc = endorsements.Where(Function(i) i.IMAGE_IND AndAlso (i.documents Is Nothing OrElse i.documents.Count = 0)).ToList()
            Dim Message As New StringBuilder()
            If missingDoc.Count > 0 Then
                For Each _end In missingDoc
                    Message.Append(_end.Form_Desc).Append(Environment.NewLine)
                Next
                MsgBox("Below endorsements need additional documents to remit. Please add needed documents. " & Environment.NewLine & Message.ToString(), MsgBoxStyle.Critical, "Policy Upload")
                Return False
            End If

        Else

            ' The loan list is required only while btnLoan is enabled, which means a lender record
            ' with STATUS "T" was found. The owner check below follows the same rule.
            If (btnLoan.Enabled) Then
                fundRemitobject.LoanpolicyDocs = DirectCast(uxLoanDocs.DataSource, List(Of AttachDocuments))
                If fundRemitobject.LoanpolicyDocs Is Nothing OrElse fundRemitobject.LoanpolicyDocs.Count = 0 Then
                    MsgBox("Please select Loan policy documents to remit", MsgBoxStyle.Critical, "Policy Upload")
                    Return False
                End If
            End If

            If (btnOwner.Enabled) Then
                fundRemitobject.OwnerpolicyDocs = DirectCast(uxOwnerDocs.DataSource, List(Of AttachDocuments))
                If fundRemitobject.OwnerpolicyDocs Is Nothing OrElse fundRemitobject.OwnerpolicyDocs.Count = 0 Then
                    MsgBox("Please select Owner policy documents to remit", MsgBoxStyle.Critical, "Policy Upload")
                    Return False
                End If
            End If

            ' A rating sheet is always required. btnRemit uses only its first entry.
            fundRemitobject.ratingDoc = DirectCast(rgPolicyRating.DataSource, List(Of AttachDocuments))
            If fundRemitobject.ratingDoc Is Nothing OrElse fundRemitobject.ratingDoc.Count = 0 Then
                MsgBox("Please select Policy Rating sheet to remit", MsgBoxStyle.Critical, "Policy Upload")
                Return False
            End If
        End If
        Return True
    End Function

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' Opens the browse dialog starting at C:\. The chosen files are handled in
        ' OpenFileDialog1_FileOk.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, "C:\")
    End Sub

    ''' <summary>
    ''' Adds the chosen files to _docs and uploads the file through UploadDocument. It then binds
    ''' the other-documents grid to all of _docs, not the filtered split from LoadGrid, and selects
    ''' the first row.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)

            Dim docId As Long = UploadDocument(OpenFileDialog1.FileName)
            uxAttachDocumentsGridView.DataSource = Nothing
            uxAttachDocumentsGridView.DataSource = _docs

            If _docs.Count > 0 Then
                uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
            End If

            HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
        Catch ex As Exception
        End Try


    End Sub
#Region "Upload Docs"
    ''' <summary>
    ''' Shows the upload dialog modally, then looks up the new document's ID by file number and bare
    ''' file name. Returns 0 when the dialog or the lookup throws, after showing the message.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim docID As Long = 0
        Try
            Using prompt As New RadForm1
                prompt.creds = creds
                prompt.uploadDocumentFullName = docName
                prompt.ccMasterId = ccMasterId
                prompt.clientId = clientId
                prompt.ShowDialog()
            End Using
            docID = APIFunctions.GetDocumentIdByName(args(0), fileno, Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docID
    End Function
#End Region
#Region "btnremit"
    ''' <summary>
    ''' Runs the submission in order: validate, merge each policy list into the staging folder,
    ''' stage the rating sheet, zip the staging folder, upload the zip, then post fundRemitobject.
    ''' Each step relies on files written by the step before it.
    ''' </summary>
    Private Sub btnRemit_Click(sender As Object, e As EventArgs) Handles btnRemit.Click
        If Not ValidatePage() Then
            Exit Sub
        End If
        Dim rand As Random = New Random()
        fundRemitobject.FileNo = fileno
        fundRemitobject.ccMasterID = ccMasterId
        fundRemitobject.ClientID = clientId
        fundRemitobject.ClientNo = args(0)
        Dim rnumber As Long = 0
        If fundRemitobject.OwnerpolicyDocs IsNot Nothing AndAlso fundRemitobject.OwnerpolicyDocs.Count > 0 Then
            ' The name is the valid file number plus "_ownerPolicy", the date as MM-dd-yyyy, a
            ' random 0–99 and ".pdf". For example, file "A1" with draw 42 gives "A1_ownerPolicy",
            ' then the date, then "42.pdf". The page count comes back through the ByRef argument.
            Dim mergename As String = HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "_ownerPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & CStr(rand.Next(100)) & ".pdf"
            Dim NoOfpages As Integer = 0
            MergeDoc(fundRemitobject.OwnerpolicyDocs, mergename, fundRemitobject.ccMasterID, fundRemitobject.FileNo, NoOfpages)
            fundRemitobject.ownerDocName = mergename
            fundRemitobject.ownerDocPages = NoOfpages

        End If
        If fundRemitobject.LoanpolicyDocs IsNot Nothing AndAlso fundRemitobject.LoanpolicyDocs.Count > 0 Then
            Dim mergename As String = HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "_LoanPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & CStr(rand.Next(100)) & ".pdf"
            Dim NoOfpages As Integer = 0
            MergeDoc(fundRemitobject.LoanpolicyDocs, mergename, fundRemitobject.ccMasterID, fundRemitobject.FileNo, NoOfpages)
            fundRemitobject.LoanDocName = mergename
            fundRemitobject.loanDocPages = NoOfpages
        End If

        Dim fullPath As String
        ' In cloud mode the rating sheet is downloaded into the file's archive folder first, so
        ' AddToZipFile has a local path to copy or convert.
        If docsInCloud Then
            Dim bytes As Byte() = APIFunctions.GetDocumentBytes(fundRemitobject.ratingDoc(0).DocName, clientId, fundRemitobject.ccMasterID)
            File.WriteAllBytes(args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & fundRemitobject.ratingDoc(0).DocName), bytes)
            fullPath = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & fundRemitobject.ratingDoc(0).DocName)
        Else
            fullPath = fundRemitobject.ratingDoc(0).Path
        End If
        ' Staged as "Policy Rating Worksheet.PDF". For a PDF, AddToZipFile returns the original
        ' path, so DocName stays the original file name. For other formats it returns the staged
        ' path, so DocName becomes "Policy Rating Worksheet.PDF".
        fundRemitobject.ratingDoc(0).Path = AddToZipFile(fundRemitobject.ratingDoc(0).DocName, fullPath, "Policy Rating Worksheet.PDF")
        Dim paths As String() = fundRemitobject.ratingDoc(0).Path.Split("\"c)
        fundRemitobject.ratingDoc(0).DocName = paths(paths.Length - 1)

        ' One zip name per day. A zip already there from an earlier remit that day is deleted, so
        ' the new archive replaces it.
        Dim zipFileName = "TheFundRemit" & DateTime.Now.ToString("MMddyyyy") & ".zip"
        If File.Exists(args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & zipFileName)) Then
            File.Delete(args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & zipFileName))
        End If

        ' The zip is written to the file's archive folder, outside the staging folder, so the
        ' archive never contains itself.
        Telerik.WinControls.Zip.Extensions.ZipFile.CreateFromDirectory(zipfilePath, args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & zipFileName))


        Using _uploadDoc As New RadForm1
            With _uploadDoc
                .StartPosition = FormStartPosition.CenterParent
                .creds = creds
                .uploadDocumentFullName = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fundRemitobject.FileNo) & "\" & zipFileName)
                .uploadDocumentName = zipFileName
                .ccMasterId = fundRemitobject.ccMasterID
                .clientId = clientId
                .lkpDocumentType = 111
                .ShowDialog()
                rnumber = .documentIDCreated
            End With
        End Using

        ' The ID the upload dialog returns for the zip is stored as text in loanPolicyDocument.
        fundRemitobject.loanPolicyDocument = CStr(rnumber)


        'Call Submit Remittance API to submit to API
        Dim responseObject As RemitResponse = JsonConvert.DeserializeObject(Of RemitResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance/TheFund/SubmitRemittance", JsonConvert.SerializeObject(fundRemitobject)))

        ' refreshOrders is set only on success. On failure the error is shown, but the form still
        ' closes with DialogResult OK, so callers should check refreshOrders rather than the
        ' dialog result.
        If responseObject.success = True Then
            refreshOrders = True
        Else
            MessageBox.Show(Me, responseObject.ErrorMessage, "Policy Upload", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

        Me.DialogResult = DialogResult.OK
        Me.Close()

        btnRemit.Enabled = False

    End Sub
#End Region

    ''' <summary>
    ''' Merges the loan list and then the owner list, taken straight from the grids, into the file's
    ''' archive folder. It uploads each merged PDF through its own dialog and stores the created IDs
    ''' in loanDocID and ownerDocID.
    ''' </summary>
    Private Sub _MergeDocsThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _MergeDocsThread.DoWork
        Try

            Dim ownerPolicyDocs As List(Of AttachDocuments) = DirectCast(Me.uxOwnerDocs.DataSource, List(Of AttachDocuments))
            Dim LoanPolicyDocs As List(Of AttachDocuments) = DirectCast(Me.uxLoanDocs.DataSource, List(Of AttachDocuments))

            Dim rand As Random = New Random()
            If LoanPolicyDocs IsNot Nothing AndAlso LoanPolicyDocs.Count > 0 Then
                Dim mergename As String = HelperFunctions.ValidFileName(fileno) & "_LoanPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & CStr(rand.Next(100)) & ".pdf"
                MergeDoc(LoanPolicyDocs, mergename)
                Using _uploadDoc As New RadForm1
                    With _uploadDoc
                        .StartPosition = FormStartPosition.CenterParent
                        .creds = creds
                        .uploadDocumentFullName = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fileno) & "\" & mergename)
                        .uploadDocumentName = mergename
                        .ccMasterId = ccMasterId
                        .clientId = clientId
                        .lkpDocumentType = 111
                        .ShowDialog()
                        loanDocID = .documentIDCreated
                    End With
                End Using
            End If

            If ownerPolicyDocs IsNot Nothing AndAlso ownerPolicyDocs.Count > 0 Then
                Dim mergename As String = HelperFunctions.ValidFileName(fileno) & "_OwnerPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & CStr(rand.Next(100)) & ".pdf"
                Dim mergePdf As Byte() = MergeDoc(ownerPolicyDocs, mergename)

                Using _uploadDoc As New RadForm1
                    With _uploadDoc
                        .StartPosition = FormStartPosition.CenterParent
                        .creds = creds
                        .uploadDocumentFullName = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fileno) & "\" & mergename)
                        .uploadDocumentName = mergename
                        .bytes = mergePdf
                        .ccMasterId = ccMasterId
                        .clientId = clientId
                        .lkpDocumentType = 111
                        .ShowDialog()
                        ownerDocID = .documentIDCreated
                    End With
                End Using
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' The form closes once the background merge finishes, whether or not an upload happened.
    ''' </summary>
    Private Sub _MergeDocsThread_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _MergeDocsThread.RunWorkerCompleted
        Me.Close()
    End Sub

    ''' <summary>
    ''' Builds one PDF/A from the list in list order. The first document with bytes is loaded and
    ''' each later one is appended using the fixed append setting. Documents whose bytes come back
    ''' null are skipped. The output goes to the file's archive folder, not the staging folder.
    ''' </summary>
    Private Function MergeDoc(ByVal policydocs As List(Of AttachDocuments), ByVal mergeDocName As String) As Byte()
        Dim isFirstLoad As Boolean = False
        Dim rtn As Byte() = Nothing
        Dim settings As New TXTextControl.LoadSettings()
        settings.LoadSubTextParts = True
        Using mergeTx As New ServerTextControl
            mergeTx.Create()
            mergeTx.Clear()
            mergeTx.FontSettings.EmbeddableFontsOnly = True
            For Each doc In policydocs
                Dim policybytes As Byte()
                If docsInCloud Then
                    policybytes = APIFunctions.GetDocumentBytes(doc.DocName, clientId, ccMasterId)
                Else
                    policybytes = File.ReadAllBytes(doc.Path)

                End If
                Dim docFormat As TXTextControl.StreamType = getFormat(doc.DocName)
                If policybytes IsNot Nothing Then
                    If Not isFirstLoad Then
                        mergeTx.Load(policybytes, docFormat, settings)
                        isFirstLoad = True
                    Else
                        mergeTx.Append(policybytes, docFormat, settings, CType(8, AppendSettings))
                    End If
                End If

            Next
            Dim pdfSettings As New SaveSettings()
            Dim savePath As String = args(2) & "ARCHIVE DOCUMENTS\" & (HelperFunctions.ValidFileName(fileno) & "\" & mergeDocName)
            mergeTx.Save(savePath, StreamType.AdobePDFA, pdfSettings)
        End Using

        Return rtn
    End Function

    ''' <summary>
    ''' Picks the load format from the text after the last dot, ignoring case. For example,
    ''' "Policy.Final.DOCX" gives "docx", which maps to WordprocessingML. A name without a dot is
    ''' compared as a whole and falls to the fixed default value.
    ''' </summary>
    Private Function getFormat(ByVal documentName As String) As TXTextControl.StreamType
        Dim splitStr = documentName.Split("."c)
        Select Case splitStr(splitStr.Length - 1).ToLower()
            Case "doc"
                Return StreamType.MSWord
            Case "docx"
                Return StreamType.WordprocessingML
            Case "pdf"
                Return StreamType.AdobePDF
            Case "rtf"
                Return StreamType.RichTextFormat
            Case "txt"
                Return StreamType.PlainText
            Case Else
                Return CType(8191, StreamType)
        End Select

    End Function

    ''' <summary>
    ''' Moves the selected row up one place in the loan or owner list, chosen by the sender's name.
    ''' Because lists merge in order, this sets page order. With [A,B,C] and B selected, the list
    ''' becomes [B,A,C] and row 0 is reselected. Nothing happens on the first row or when no row is
    ''' selected.
    ''' </summary>
    Private Sub cmdUp_Click(sender As Object, e As EventArgs)
        Dim docList As List(Of AttachDocuments)
        If CType(sender, RadButton).Name = "btnLoanUp" Then
            If uxLoanDocs.SelectedRows.Count = 0 OrElse
            uxLoanDocs.SelectedRows(0).Index = 0 Then Exit Sub
            docList = DirectCast(uxLoanDocs.DataSource, List(Of AttachDocuments))
            Try
                Dim idx As Integer = uxLoanDocs.SelectedRows(0).Index
                Dim obj As AttachDocuments = docList(idx)
                Dim objUp As AttachDocuments = docList(idx - 1)
                docList(idx) = objUp
                docList(idx - 1) = obj
                ' Setting DataSource to Nothing and back forces the grid to show the swapped list,
                ' which is the same instance with its items exchanged.
                uxLoanDocs.DataSource = Nothing
                uxLoanDocs.DataSource = docList
                uxLoanDocs.CurrentRow = Nothing
                uxLoanDocs.Rows(idx - 1).IsSelected = True
            Catch ex As Exception
            End Try
        Else
            If uxOwnerDocs.SelectedRows.Count = 0 OrElse
                uxOwnerDocs.SelectedRows(0).Index = 0 Then Exit Sub
            docList = DirectCast(uxOwnerDocs.DataSource, List(Of AttachDocuments))
            Try
                Dim idx As Integer = uxOwnerDocs.SelectedRows(0).Index
                Dim obj As AttachDocuments = docList(idx)
                Dim objUp As AttachDocuments = docList(idx - 1)
                docList(idx) = objUp
                docList(idx - 1) = obj
                uxOwnerDocs.DataSource = Nothing
                uxOwnerDocs.DataSource = docList
                uxOwnerDocs.CurrentRow = Nothing
                uxOwnerDocs.Rows(idx - 1).IsSelected = True
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirror of cmdUp_Click. It swaps the selected item with the next one, so [A,B,C] with B
    ''' selected becomes [A,C,B] with row 2 selected. Nothing happens on the last row.
    ''' </summary>
    Private Sub cmdDown_Click(sender As Object, e As EventArgs)
        Dim docList As List(Of AttachDocuments)
        If CType(sender, RadButton).Name = "btnLoanDown" Then
            If uxLoanDocs.SelectedRows.Count = 0 OrElse
            uxLoanDocs.SelectedRows(0).Index = uxLoanDocs.Rows.Count - 1 Then Exit Sub
            docList = DirectCast(uxLoanDocs.DataSource, List(Of AttachDocuments))
            Try
                Dim idx As Integer = uxLoanDocs.SelectedRows(0).Index
                Dim obj As AttachDocuments = docList(idx)
                Dim objUp As AttachDocuments = docList(idx + 1)
                docList(idx) = objUp
                docList(idx + 1) = obj
                uxLoanDocs.DataSource = Nothing
                uxLoanDocs.DataSource = docList
                uxLoanDocs.CurrentRow = Nothing
                uxLoanDocs.Rows(idx + 1).IsSelected = True
            Catch ex As Exception
            End Try
        Else
            If uxOwnerDocs.SelectedRows.Count = 0 OrElse
            uxOwnerDocs.SelectedRows(0).Index = uxOwnerDocs.Rows.Count - 1 Then Exit Sub
            docList = DirectCast(uxOwnerDocs.DataSource, List(Of AttachDocuments))
            Try
                Dim idx As Integer = uxOwnerDocs.SelectedRows(0).Index
                Dim obj As AttachDocuments = docList(idx)
                Dim objUp As AttachDocuments = docList(idx + 1)
                docList(idx) = objUp
                docList(idx + 1) = obj
                uxOwnerDocs.DataSource = Nothing
                uxOwnerDocs.DataSource = docList
                uxOwnerDocs.CurrentRow = Nothing
                uxOwnerDocs.Rows(idx + 1).IsSelected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Adds the selected rows of whichever grid is visible to the end of the current loan list,
    ''' which is the same list instance. There is no duplicate check, so a row added twice appears
    ''' twice and is merged twice.
    ''' </summary>
    Private Sub btnLoan_Click(sender As Object, e As EventArgs) Handles btnLoan.Click
        Dim docsList As New List(Of AttachDocuments)
        If uxLoanDocs.DataSource IsNot Nothing Then
            docsList = DirectCast(uxLoanDocs.DataSource, List(Of AttachDocuments))
        End If

        If uxAttachDocumentsGridView.Visible Then
            For Each row As GridViewRowInfo In uxAttachDocumentsGridView.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        Else
            For Each row As GridViewRowInfo In rgvDocuments.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        End If

        uxLoanDocs.DataSource = Nothing
        uxLoanDocs.DataSource = docsList
    End Sub

    ''' <summary>
    ''' Same as btnLoan_Click, but adds to the owner policy list.
    ''' </summary>
    Private Sub btnOwner_Click(sender As Object, e As EventArgs) Handles btnOwner.Click
        Dim docsList As New List(Of AttachDocuments)
        If uxOwnerDocs.DataSource IsNot Nothing Then
            docsList = DirectCast(uxOwnerDocs.DataSource, List(Of AttachDocuments))
        End If

        If uxAttachDocumentsGridView.Visible Then
            For Each row As GridViewRowInfo In uxAttachDocumentsGridView.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        Else
            For Each row As GridViewRowInfo In rgvDocuments.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        End If

        uxOwnerDocs.DataSource = Nothing
        uxOwnerDocs.DataSource = docsList
    End Sub

    ''' <summary>
    ''' The Remove button in either policy grid deletes its row. ValidatePage later reads the list
    ''' that remains bound.
    ''' </summary>
    Private Sub uxOwnerDocs_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOwnerDocs.CommandCellClick, uxLoanDocs.CommandCellClick
        Dim strColumn = e.Column.Name
        If strColumn = "Remove" Then
            e.Row.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Replaces the rating list with the current selection instead of adding to it. Only the first
    ''' item is used at remit time.
    ''' </summary>
    Private Sub btnRatingDoc_Click(sender As Object, e As EventArgs) Handles btnRatingDoc.Click
        Dim docsList As New List(Of AttachDocuments)


        If uxAttachDocumentsGridView.Visible Then
            For Each row As GridViewRowInfo In uxAttachDocumentsGridView.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        Else
            For Each row As GridViewRowInfo In rgvDocuments.SelectedRows
                docsList.Add(row.DataBoundItem)
            Next
        End If

        rgPolicyRating.DataSource = Nothing
        rgPolicyRating.DataSource = docsList
    End Sub

    Private Sub uxDocSelect_Click(sender As Object, e As EventArgs) Handles uxDocSelect.Click
        If docsInCloud AndAlso args(1).Trim() <> String.Empty Then
            Dim _f As New CloudDocs
            _f.args = args
            _f.creds = creds
            _f.allowMultiselect = False
            _f.ccMasterID = ccMasterId
            _f.ClientID = clientId
            _f.dbEngine = dbEngine
            _f.ShowDialog()
            ' The picker can return several attachments, but only the first is kept.
            If _f.Atts.Count > 0 Then
                fundRemitobject.priorPolicyDocument = _f.Atts(0)

            End If
            _f.Dispose()
            _f = Nothing
        Else


            Using _fileDialog As New OpenFileDialog
                Dim _location As String
                _fileDialog.Title = "Select Files to Attach"
                _fileDialog.RestoreDirectory = True
                _fileDialog.InitialDirectory = args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim)
                _fileDialog.FileName = String.Empty
                _fileDialog.Multiselect = False

                If _fileDialog.ShowDialog = DialogResult.OK Then
                    Dim _fileWork = _fileDialog.FileNames
                    _location = dalreZa.Helper.GetSettingsFolder() & "Queue"

                    If Not Directory.Exists(_location) Then
                        Directory.CreateDirectory(_location)
                    End If

                    For Each _item In _fileWork
                        Dim fullName As String = String.Empty
                        If (args(1).Trim() <> String.Empty) Then
                            fullName = _location & "\" & Path.GetFileNameWithoutExtension(_item) & " for " & HelperFunctions.ValidFileName(args(1).Trim()) & Path.GetExtension(_item)
                        Else
                            fullName = _location & "\" & Path.GetFileName(_item)
                        End If
                        File.Copy(_item, fullName, True)
                        Dim att As New Attachments With {.FileName = fullName, .Name = Path.GetFileName(fullName)}
                        fundRemitobject.priorPolicyDocument = att

                    Next
                End If
            End Using
        End If

    End Sub

    ''' <summary>
    ''' The order matters. SaveData runs while formType is still 0 so its step-one branch executes,
    ''' and LoadGrid runs after the switch so it shows step two.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If ValidatePage() Then
            SaveData()
            formType = 1
            LoadGrid()

        End If
    End Sub


    ''' <summary>
    ''' Enables the original-policy fields. SaveData copies them only while this box is checked.
    ''' </summary>
    Private Sub uxMortgModification_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxMortgModification.ToggleStateChanged
        If uxMortgModification.Checked Then
            uxOrigEffDate.Enabled = True
            uxOrigPolicyType.Enabled = True
            uxOrigPolNumber.Enabled = True
            uxUnpaidBalance.Enabled = True
            uxOrigUnderwriter.Enabled = True

        Else
            uxOrigEffDate.Enabled = False
            uxOrigPolicyType.Enabled = False
            uxOrigPolNumber.Enabled = False
            uxUnpaidBalance.Enabled = False
            uxOrigUnderwriter.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Used by btnRemit. It writes the merged PDF/A into the staging folder so it goes into the
    ''' zip, and reports the page count through NoofPages. A single document is loaded directly.
    ''' Longer lists are loaded and appended in order, skipping null byte arrays. The return value
    ''' is always an empty string, so callers keep the name they passed in.
    ''' </summary>
    Private Function MergeDoc(ByVal policydocs As List(Of AttachDocuments), ByVal mergeDocName As String, ByVal masterId As Long, ByVal fileNumber As String, ByRef NoofPages As Integer) As String
        Dim settings As New TXTextControl.LoadSettings()
        settings.LoadSubTextParts = True
        If policydocs.Count = 1 Then
            Dim policybytes As Byte()
            If docsInCloud Then
                policybytes = APIFunctions.GetDocumentBytes(policydocs(0).DocName, clientId, masterId)
            Else
                policybytes = File.ReadAllBytes(policydocs(0).Path)

            End If
            Using mergeTx As New ServerTextControl
                mergeTx.Create()
                mergeTx.Clear()
                mergeTx.FontSettings.EmbeddableFontsOnly = True
                Dim docFormat As StreamType = getFormat(policydocs(0).DocName)
                mergeTx.Load(policybytes, docFormat, settings)
                NoofPages = mergeTx.Pages
                Dim pdfSettings As New SaveSettings()
                Dim savePath As String = zipfilePath & "\" & mergeDocName
                mergeTx.Save(savePath, StreamType.AdobePDFA, pdfSettings)
            End Using
            Return ""
        Else

            Dim isFirstLoad As Boolean = False

            Using mergeTx As New ServerTextControl
                mergeTx.Create()
                mergeTx.Clear()
                mergeTx.FontSettings.EmbeddableFontsOnly = True
                For Each doc In policydocs
                    Dim policybytes As Byte()
                    If docsInCloud Then
                        policybytes = APIFunctions.GetDocumentBytes(doc.DocName, clientId, masterId)
                    Else
                        policybytes = File.ReadAllBytes(doc.Path)

                    End If
                    Dim docFormat As StreamType = getFormat(doc.DocName)
                    If policybytes IsNot Nothing Then
                        If Not isFirstLoad Then
                            mergeTx.Load(policybytes, docFormat, settings)
                            isFirstLoad = True
                        Else
                            mergeTx.Append(policybytes, docFormat, settings, CType(8, AppendSettings))
                        End If
                    End If

                Next
                Dim pdfSettings As New SaveSettings()
                NoofPages = mergeTx.Pages
                Dim savePath As String = zipfilePath & "\" & mergeDocName
                mergeTx.Save(savePath, StreamType.AdobePDFA, pdfSettings)
            End Using

            Return ""
        End If
    End Function

    ''' <summary>
    ''' Loads the endorsement rows for args(1) and matches each non-blank ENDNAME exactly against
    ''' Form_Desc in the list the API returns. Matched copies take that row's premium, remittance
    ''' and policy code. Unmatched names are reported together and the form is closed. The method
    ''' returns True in every case.
    ''' </summary>
    Public Function ValidateFile() As Boolean

        tiendos = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(args(1))

        Dim validendos As List(Of ValidEndorsement) = JsonConvert.DeserializeObject(Of List(Of ValidEndorsement))(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "TheFund/GetValidEndorsements", ""))
        Dim MissingEndorsements As String = String.Empty
        endorsements = New List(Of ValidEndorsement)
        For Each tiend In tiendos
            If Not String.IsNullOrEmpty(tiend.ENDNAME) Then
                ' A copy of the service object is filled and added, so two rows with the same
                ' ENDNAME give two entries, each holding its own row's amounts.
                Dim valid As ValidEndorsement = validendos.Where(Function(i) i.Form_Desc = tiend.ENDNAME).FirstOrDefault()
                If valid IsNot Nothing Then valid = JsonConvert.DeserializeObject(Of ValidEndorsement)(JsonConvert.SerializeObject(valid))
                If valid Is Nothing Then
                    MissingEndorsements = MissingEndorsements & tiend.ENDNAME & ","

                Else
                    valid.Premium = tiend.PREMIUMDLR
                    valid.Remittance = tiend.REMITDLR
                    valid.policyCD = tiend.POLICYCD
                    endorsements.Add(valid)
                End If
            End If
        Next
        ' Names are joined with a trailing comma. Trimming turns "END A,END B," into "END A,END
        ' B".
        MissingEndorsements = MissingEndorsements.TrimEnd(New Char() {","c})
        If Not String.IsNullOrEmpty(MissingEndorsements) Then
            MsgBox("Endorsements does not match TheFund endorsement list. Please check the endorsement names and try again." & Environment.NewLine & MissingEndorsements, MsgBoxStyle.Information, "Policy Upload")
            Me.Close()
        End If

        Return True


    End Function

    ''' <summary>
    ''' Formats the endorsement grid. The Document button and DocName cell appear only for IMAGE_IND
    ''' rows. Once a document is attached, the button reads "Update Document" and DocName shows the
    ''' first document's name.
    ''' </summary>
    Private Sub rgEndorsements_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles rgEndorsements.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Document" Then
            Dim valend As ValidEndorsement = e.Row.DataBoundItem
            If valend.IMAGE_IND Then
                e.CellElement.Enabled = True
                If valend.documents IsNot Nothing AndAlso valend.documents.Count > 0 Then
                    Dim cmdCell As GridViewCommandColumn = TryCast(e.CellElement.ColumnInfo, GridViewCommandColumn)
                    cmdCell.UseDefaultText = True
                    cmdCell.DefaultText = "Update Document"
                End If
            Else
                e.CellElement.Visibility = ElementVisibility.Hidden
            End If
        ElseIf e.CellElement.ColumnInfo.Name = "DocName" Then
            Dim valend As ValidEndorsement = e.Row.DataBoundItem
            If valend.IMAGE_IND Then
                e.CellElement.Enabled = True
                If valend.documents IsNot Nothing AndAlso valend.documents.Count > 0 Then
                    e.CellElement.Text = valend.documents(0).Name
                Else
                    e.CellElement.Visibility = ElementVisibility.Hidden
                End If

            Else
                e.CellElement.Visibility = ElementVisibility.Hidden
            End If

        End If

    End Sub

    ''' <summary>
    ''' Attaches documents to the clicked endorsement. The cloud picker replaces the endorsement's
    ''' documents list, while the local dialog copies the file into the Queue folder and adds it to
    ''' the existing list. Only the first entry is later staged by SaveData.
    ''' </summary>
    Private Sub rgEndorsements_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgEndorsements.CommandCellClick
        Dim selEnd As ValidEndorsement = e.Row.DataBoundItem
        If docsInCloud Then
            Dim _f As New CloudDocs
            _f.args = args
            _f.creds = creds
            _f.allowMultiselect = False
            _f.ccMasterID = ccMasterId
            _f.ClientID = clientId
            _f.dbEngine = dbEngine
            _f.ShowDialog()
            selEnd.documents = _f.Atts
            _f.Dispose()
            _f = Nothing

        Else
            Using _fileDialog As New OpenFileDialog
                Dim _location As String
                _fileDialog.Title = "Select Files to Attach"
                _fileDialog.RestoreDirectory = True
                _fileDialog.InitialDirectory = args(2) + "Archive Documents\" + HelperFunctions.ValidFileName(args(1).Trim)
                _fileDialog.FileName = String.Empty
                _fileDialog.Multiselect = False

                If _fileDialog.ShowDialog = DialogResult.OK Then
                    Dim _fileWork = _fileDialog.FileNames
                    _location = dalreZa.Helper.GetSettingsFolder() & "Queue"

                    If Not Directory.Exists(_location) Then
                        Directory.CreateDirectory(_location)
                    End If

                    For Each _item In _fileWork
                        Dim fullName As String = String.Empty
                        If (args(1).Trim() <> String.Empty) Then
                            fullName = _location & "\" & Path.GetFileNameWithoutExtension(_item) & " for " & HelperFunctions.ValidFileName(args(1).Trim()) & Path.GetExtension(_item)
                        Else
                            fullName = _location & "\" & Path.GetFileName(_item)
                        End If
                        File.Copy(_item, fullName, True)
                        Dim att As New Attachments With {.FileName = fullName, .Name = Path.GetFileName(fullName)}
                        selEnd.documents.Add(att)
                    Next

                End If
            End Using
        End If

        ' The match is by instance. Rebinding redraws the DocName and button cells.
        Dim dataitem As ValidEndorsement = endorsements.Where(Function(i) i Is selEnd).FirstOrDefault()
        dataitem.documents = selEnd.documents

        ' Rebinding makes the grid run CellFormatting again, so the DocName text and button
        ' caption update.
        rgEndorsements.DataSource = Nothing
        rgEndorsements.DataSource = endorsements

    End Sub
    ''' <summary>
    ''' Copies one document into the staging folder and returns the path its entry should keep. A
    ''' PDF is copied as is, under altFileName when given or fileName otherwise, and the original
    ''' path is returned. Any other format is converted first. Without altFileName, the converted
    ''' file is staged under its own name and its path is returned. With altFileName, the staging
    ''' path is returned. File.Copy does not overwrite here, so a file with the same name already in
    ''' the folder makes the copy throw.
    ''' </summary>
    Private Function AddToZipFile(ByVal fileName As String, ByVal fullPath As String, Optional ByVal altFileName As String = "") As String
        Dim rtnString As String = fullPath
        Dim toFileName As String = fileName
        If altFileName <> String.Empty Then
            toFileName = altFileName
        End If

        If fullPath.ToLower().Trim().EndsWith(".pdf") Then
            File.Copy(fullPath, zipfilePath & "\" & toFileName)
        Else
            Dim mySortOrder As Integer = 0
            Dim sortOrderDesc As String = String.Empty
            rtnString = Helper.ConvertToPDF(fileno, args, fullPath, clientId, ccMasterId, docsInCloud, mySortOrder, sortOrderDesc)
            Dim paths As String() = rtnString.Split("\"c)
            If altFileName = String.Empty Then
                File.Copy(rtnString, zipfilePath & "\" & paths(paths.Length - 1))
            Else 'Added for Policy Rating sheet
                File.Copy(rtnString, zipfilePath & "\" & toFileName)
                rtnString = zipfilePath & "\" & toFileName
            End If

        End If
        Return rtnString
    End Function

    ''' <summary>
    ''' Remove deletes the row from the rating grid. ValidatePage then requires at least one rating
    ''' row to remain.
    ''' </summary>
    Private Sub rgPolicyRating_CommandCellClick(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgPolicyRating.CommandCellClick
        Dim strColumn = e.Column.Name
        If strColumn = "Remove" Then
            e.Row.Delete()
        End If

    End Sub

End Class
