' Lets the user either pick documents to send or enter signers, depending on screenType, which
' together with args and dbEngine must be set before the form loads. In document mode a background
' worker loads saved documents into _docs and the grid, and the user can add more through a file
' dialog. RadButton1 then turns each checked row into a base64 PDF in selDocs and closes the form.
' In signer mode a signer-type choice fills a popup grid from bsinfo or ccm, and a row click
' copies its name and email into the text boxes. RadButton1 then appends that signer to the signer
' list, which holds the result after the form closes.
Imports System.ComponentModel
Public Class DocuSignDocsAndsigners
    ''' <summary>
    ''' Selects the upload branch in RadButton1_Click and is passed on to GetSavedDocuments and
    ''' ConvertToPDFBase64.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Backing list for the document grid; replaced by the background worker and again by each
    ''' file-dialog selection.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments)
    ''' <summary>
    ''' args(2) is the path root and DAL argument, args(1) the record key, and args(0) is passed
    ''' only to GetDocumentIdByName.
    ''' </summary>
    Public args As String()
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Public screenType As Integer = 0
    Public dbEngine As DbRoutines
    ''' <summary>
    ''' Loaded only in signer mode and filtered by BSFLAG when a signer type is chosen.
    ''' </summary>
    Dim bsinfo As List(Of ccLink.BSINFO)
    Public selDocs As New List(Of Models.DocuSign.Document)
    ''' <summary>
    ''' Created only in the signer branch of Load, so it stays Nothing in document mode.
    ''' </summary>
    Public signer As List(Of Models.DocuSign.Signer)
    ''' <summary>
    ''' Cached by GetCCMaster so the record is fetched at most once per form.
    ''' </summary>
    Public ccm As ccLink.CCMASTER

    Private WithEvents _savedDocumentsThread As New BackgroundWorker
    Private Sub DocuSignDocsAndsigners_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        popUpBuyerSeller.Hide()
        If screenType = 0 Then
            pnlDocuments.Visible = True
            pnlSigner.Visible = False
            ' Only document mode starts the worker; the grid is bound later in RunWorkerCompleted.
            _savedDocumentsThread.RunWorkerAsync()
            Me.Text = "Select DocuSign Documents"
        Else
            Me.Text = "Add Signers"
            pnlDocuments.Visible = False
            pnlSigner.Visible = True
            uxDone.Visible = True
            signer = New List(Of Models.DocuSign.Signer)
            ' The placeholder has an empty value, so selecting it makes the change handler only
            ' hide the popup.
            uxSignerType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("--Please Select --", ""))
            uxSignerType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Borrower", "B"))
            uxSignerType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Seller", "S"))
            uxSignerType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Listing Agent", "LA"))
            uxSignerType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Selling Agent", "SA"))
            Dim bsdal As New BsInfoDAL(args(2), dbEngine)
            bsinfo = bsdal.GetRecord(args(1))
            uxSignerType.SelectedIndex = 0
        End If

    End Sub

    Private Sub uxSignerType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxSignerType.SelectedIndexChanged
        popUpBuyerSeller.Hide()
        ' The popup is hidden first so that it stays closed for the placeholder and reappears with
        ' fresh data for any other choice.
        If uxSignerType.SelectedItem.Value <> String.Empty Then
            If uxSignerType.SelectedItem.Value = "B" Then
                ' For example, choosing "Borrower" (value "B") binds only the bsinfo rows whose
                ' BSFLAG is "B".
                uxBuyerseller.DataSource = bsinfo.Where(Function(i) i.BSFLAG = "B").ToList
                popUpBuyerSeller.Show()
            End If
            If uxSignerType.SelectedItem.Value = "S" Then
                uxBuyerseller.DataSource = bsinfo.Where(Function(i) i.BSFLAG = "S").ToList
                popUpBuyerSeller.Show()
            End If
            If uxSignerType.SelectedItem.Value = "LA" Then
                ' The agent choices build a one-row list from the ccm contact and email, so the
                ' same grid and click handler serve all four types.
                GetCCMaster()
                Dim bsi As New ccLink.BSINFO
                bsi.BSNAME = ccm.RLT1CONTCT
                bsi.BSEMAIL1 = ccm.RLT1EMAIL
                Dim bsinfos As New List(Of ccLink.BSINFO)
                bsinfos.Add(bsi)
                uxBuyerseller.DataSource = bsinfos
                popUpBuyerSeller.Show()
            End If
            If uxSignerType.SelectedItem.Value = "SA" Then
                GetCCMaster()
                Dim bsi As New ccLink.BSINFO
                bsi.BSNAME = ccm.RLT2CONTCT
                bsi.BSEMAIL1 = ccm.RLT2EMAIL
                Dim bsinfos As New List(Of ccLink.BSINFO)
                bsinfos.Add(bsi)
                uxBuyerseller.DataSource = bsinfos
                popUpBuyerSeller.Show()
            End If
        End If


    End Sub

    Private Sub GetCCMaster()
        If IsNothing(ccm) Then
            Dim ccmDal As New CcMasterDAL(args(2), dbEngine)
            ccm = ccmDal.GetRecord(args(1))
        End If
    End Sub

    Private Sub uxBuyerseller_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxBuyerseller.CommandCellClick
        ' The row's bound item is the BSINFO placed in the grid by the signer-type handler.
        Dim bsinfo As ccLink.BSINFO = e.Row.DataBoundItem
        uxName.Text = bsinfo.BSNAME
        uxEmail.Text = bsinfo.BSEMAIL1
        popUpBuyerSeller.Hide()
    End Sub

    Private Sub uxUploadDocumentsButton_Click(sender As Object, e As EventArgs) Handles uxUploadDocumentsButton.Click
        ' The dialog's folder is args(2) followed by "Archive Documents\" and the sanitized,
        ' trimmed args(1).
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim))
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As CancelEventArgs) Handles OpenFileDialog1.FileOk
        _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)

        uxAttachDocumentsGridView.AutoGenerateColumns = False
        ' Clearing DataSource before rebinding makes the grid refresh even when the same list
        ' instance comes back.
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        ' Guarded so an empty list never touches ChildRows(0).
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        If e.Column.Name = "DocName" Then
            ' "report.pdf" gives ".pdf"; a name with no extension gives an empty string, which
            ' becomes "." here. Icons are cached in ImageList1 by extension, so each one is
            ' fetched once.
            Dim ext As String = System.IO.Path.GetExtension(e.CellElement.Text)
            If ext.IndexOf(".") = -1 Then ext = "." & ext

            If Not ImageList1.Images.ContainsKey(ext) Then
                ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
            End If
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Cells of every other column have their local image settings cleared, so a DocName
            ' icon cannot linger on them.
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        ' Runs off the UI thread and only assigns _docs; the grid is touched only in
        ' RunWorkerCompleted.
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), args(1).Trim, docsInCloud, Nothing)
    End Sub

    Private Sub _savedDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _savedDocumentsThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate wrap the sort and rebind so the grid redraws once, sorted by
        ' DocName ascending.
        uxAttachDocumentsGridView.TableElement.BeginUpdate()
        uxAttachDocumentsGridView.SortDescriptors.Clear()
        uxAttachDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("DocName", System.ComponentModel.ListSortDirection.Ascending))
        uxAttachDocumentsGridView.EnableSorting = True
        uxAttachDocumentsGridView.DataSource = Nothing
        uxAttachDocumentsGridView.DataSource = _docs
        If _docs.Count > 0 Then
            uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxAttachDocumentsGridView.TableElement.EndUpdate()
        HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
    End Sub

    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        If screenType = 0 Then
            selDocs = New List(Of Models.DocuSign.Document)
            ' isErr and message are shared by every row; message after each conversion supplies
            ' that document's name.
            Dim isErr As Integer = 0
            Dim message As String = String.Empty
            For Each row In uxAttachDocumentsGridView.Rows
                ' A nonzero cell 0 marks a checked row; cell 2 holds the document path or name and
                ' cell 3 its document id.
                If row.Cells(0).Value <> 0 Then
                    Dim docId As Long = 0
                    Dim selDoc As New Models.DocuSign.Document
                    Dim attachDoc As AttachDocuments = row.DataBoundItem


                    If docsInCloud Then
                        ' In cloud mode an id of 0 means the document has not been uploaded yet.
                        ' The id from UploadDocument is written back to cell 3 so a later pass
                        ' takes the Else branch.
                        If row.Cells(3).Value = 0 Then
                            docId = UploadDocument(row.Cells(2).Value)
                            selDoc.DocumentBase64 = Helper.ConvertToPDFBase64(args, row.Cells(2).Value, clientId, ccMasterId, docsInCloud, isErr, message)
                            selDoc.Name = message
                            Me.selDocs.Add(selDoc)
                            row.Cells(3).Value = docId
                            row.Cells(0).Value = 0
                        Else
                            docId = row.Cells(3).Value
                            selDoc.DocumentBase64 = Helper.ConvertToPDFBase64(args, attachDoc.DocName, clientId, ccMasterId, docsInCloud, isErr, message)
                            selDoc.Name = message
                            selDocs.Add(selDoc)
                            row.Cells(0).Value = 0
                        End If
                    Else
                        selDoc.DocumentBase64 = Helper.ConvertToPDFBase64(args, row.Cells(2).Value, clientId, ccMasterId, docsInCloud, isErr, message)
                        ' Keeps only the last path segment, for example "C:\docs\a.pdf" becomes
                        ' "a.pdf". docId is still 0 in this branch.
                        Dim m() As String = message.Split("\"c, "/"c)
                        selDoc.Name = m(m.Length - 1)
                        selDocs.Add(selDoc)
                        row.Cells(3).Value = docId
                        row.Cells(0).Value = 0
                    End If

                End If

            Next
            ' Closes even when no row was checked, which leaves selDocs empty.
            Me.Close()
 
        Else
            ' Name and email are trimmed only for this check and stored as typed.
            If String.IsNullOrEmpty(uxName.Text.Trim) Then
                MsgBox("Please enter Signer's Name")
            ElseIf String.IsNullOrEmpty(uxEmail.Text.Trim) Then
                MsgBox("Please enter Signer's Email")
            Else
                Dim s As New Models.DocuSign.Signer
                s.Name = uxName.Text
                s.Email = uxEmail.Text
                signer.Add(s)
                uxName.Text = String.Empty
                uxEmail.Text = String.Empty
                ' The form stays open for the next signer; only uxDone closes it.
                uxSignerType.SelectedIndex = 0
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows RadForm1 modally with the credentials and path, then looks up the new document's id by
    ''' file name. Any exception is shown to the user and 0 is returned.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim DocId As Long = 0
        Try
            Using rf As New RadForm1
                rf.creds = creds
                rf.uploadDocumentFullName = docName
                rf.clientId = clientId
                rf.ccMasterId = ccMasterId
                rf.ShowDialog()
            End Using
            ' Only the file-name part of docName is used for the lookup, together with args(0),
            ' the trimmed args(1) and the credential user name and password.
            DocId = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, System.IO.Path.GetFileName(docName), creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)

        End Try

        Return DocId
    End Function

    Private Sub uxDone_Click(sender As Object, e As EventArgs) Handles uxDone.Click
        ' Closes without adding whatever is still in the name and email boxes; signers already
        ' added stay in the list.
        Me.Close()
    End Sub

End Class
