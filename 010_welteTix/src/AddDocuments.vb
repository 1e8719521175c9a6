' A document picker and merger for one closing file. LoadGrid fetches the file's saved documents
' and the partner's policy document list, then fills three grids: policy documents, other
' documents, and the list whose ticked rows become the selection. The user copies rows from
' whichever source grid is visible into the loan and owner merge lists or into the no-merge list,
' and can reorder or remove them. Merge runs on a BackgroundWorker that writes one PDF per
' non-empty list and shows a dialog for each on the UI thread; completion saves the ticks and
' reloads. Closing collects the ticked rows into selectedDocs, first looking up ids for any rows
' that have none.
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports Telerik.WinControls
Imports TXTextControl
Imports welteTix.APIFunctions
Imports IxmeFen
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json

''' <summary>
''' Callers set the public fields before showing the form; LoadGrid reads clientId, ccMasterId,
''' fileno, partner and args(2), and the Closing handler leaves the final ticked list in
''' selectedDocs.
''' </summary>
Public Class AddDocuments
    ''' <summary>
    ''' Chooses how documents are matched and read: by DocumentId and GetDocumentBytes when True, by
    ''' DocName and files under args(2) when False.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Replaced on each LoadGrid call; OpenFileDialog1_FileOk adds the files the user picks.
    ''' </summary>
    Private _docs As New List(Of AttachDocuments) 'list of Document object
    Public partner As String 'partner name
    ''' <summary>
    ''' args(2) is joined directly with "ARCHIVE DOCUMENTS\", so it must end with a path separator;
    ''' args(0) is only passed on to GetDocumentIdByName.
    ''' </summary>
    Public args() As String 'app argument, in this case is the file path for the document repository (CloserImagingDocs)
    Public ccMasterId As Long = 0 'closing master id
    Public clientId As Integer = 0 'client id
    Public orderNumber As String = String.Empty 'order number
    Public fileno As String = String.Empty 'file no
    Public creds As Models.Credentials.LinkCredentials = Nothing 'link credentials
    Public checkDocs As List(Of Long) = Nothing 'list to store the checked documents id
    ''' <summary>
    ''' Grows across merges and reloads because no shown code clears it; LoadGrid adds it back into
    ''' uxPolicyDocs each time.
    ''' </summary>
    Public NoMergePolicyDocs As List(Of AttachDocuments) 'list to store the policy docs that will not be merged
    ''' <summary>
    ''' LoadGrid creates it when Nothing and ticks rows whose DocName appears in it;
    ''' RunWorkerCompleted and the Closing handler replace it.
    ''' </summary>
    Public selectedDocs As List(Of AttachDocuments) 'list to store the selected docs
    Private currentMergeOrder As Integer = 0
    ''' <summary>
    ''' Runs the merge; its DoWork and RunWorkerCompleted handlers are below.
    ''' </summary>
    Private WithEvents _MergeDocsThread As New BackgroundWorker

#Region "Form events"
    Private Sub AddDocuments_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Created before LoadGrid because LoadGrid reads this list.
        NoMergePolicyDocs = New List(Of AttachDocuments)
        LoadGrid()
        ' One partner value also puts the file number in the window title.
        If partner = "JALROVIO" Then
            Me.Text = "Policy Document Upload - " & fileno
        End If
    End Sub

    ''' <summary>
    ''' Builds three lists from _docs. Example: the policy list holds A (type 5) and B (type 111),
    ''' and _docs holds A, B and C. rgvPolicyDocs shows A, the other-documents grid shows B and C,
    ''' and uxPolicyDocs shows B plus any earlier selected or no-merge documents. Pass False to
    ''' leave the other-documents grid bound as it is.
    ''' </summary>
    Private Sub LoadGrid(Optional LoadAttachDocumentsGrid As Boolean = True)
        Using w As New WaitCursor
            'get list of document for file from CCMain
            _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), fileno, docsInCloud, Nothing)
        End Using

        If selectedDocs Is Nothing Then
            selectedDocs = New List(Of AttachDocuments)
        End If
        'build the list according to the partner
        Dim policyDocList As List(Of ccLink.tblDocument) = JsonConvert.DeserializeObject(Of List(Of ccLink.tblDocument))(CallBrariZaAPI(WebMethods.GETMethod, "CCData\GetPolicyDocuments?ClientID=" & clientId & "&ccMasterID=" & ccMasterId & "&Partner=" & partner, ""))
        ' Type 111 splits the list: other types feed the policy grid, and 111 names are always
        ' added to uxPolicyDocs.
        Dim policyDocs = (From i In policyDocList Where i.lkpDocumentType <> 111).Select(Function(i) i.DocumentName).ToList()
        Dim keepPolicyDocs = (From i In policyDocList Where i.lkpDocumentType = 111).Select(Function(i) i.DocumentName).ToList()

        ' Distinct relies on AttachDocuments equality; a document whose name is on the policy list
        ' does not appear in the other-documents grid.
        Dim policyDocsToAdd As List(Of AttachDocuments) = (From d In _docs Where policyDocs.Contains(d.DocName)).Distinct.ToList
        rgvPolicyDocs.DataSource = Nothing
        rgvPolicyDocs.DataSource = policyDocsToAdd

        Dim otherDocsToAdd As List(Of AttachDocuments) = (From d In _docs Where Not policyDocs.Contains(d.DocName)).Distinct.ToList
        If LoadAttachDocumentsGrid Then
            uxAttachDocumentsGridView.DataSource = Nothing
            uxAttachDocumentsGridView.DataSource = otherDocsToAdd
        End If

        Dim docsToAdd As List(Of AttachDocuments)
        ' In cloud mode, earlier selections and no-merge documents are matched by DocumentId; in
        ' local mode they are matched by DocName.
        If docsInCloud Then

            Dim noMergeDocsIDs As List(Of Long) = (From i In policyDocsToAdd Select i.DocumentId).Distinct().ToList()
            ' This cross join keeps each document in _docs whose id appears in selectedDocs, in
            ' _docs order, so selections no longer in _docs drop out.
            docsToAdd = (From d In _docs, s In selectedDocs Where d.DocumentId = s.DocumentId Select d).ToList
            ' No-merge documents that are already in the policy grid are left out of this list.
            docsToAdd.AddRange((From i In NoMergePolicyDocs Where Not noMergeDocsIDs.Contains(i.DocumentId)).ToList())
            ' Merge uploads in DoWork set lkpDocumentType to 111, the same value used for
            ' keepPolicyDocs here.
            docsToAdd.AddRange((From d In _docs Where keepPolicyDocs.Contains(d.DocName)).Distinct.ToList)
        Else
            Dim policyDocNames As List(Of String) = (From i In policyDocsToAdd Select i.DocName).ToList()
            Dim selectedDocNames As List(Of String) = (From i In selectedDocs Select i.DocName).ToList()
            docsToAdd = (From d In _docs Where keepPolicyDocs.Contains(d.DocName) OrElse selectedDocNames.Contains(d.DocName)).Distinct.ToList
            docsToAdd.AddRange((From i In NoMergePolicyDocs Where Not policyDocNames.Contains(i.DocName)).ToList)
        End If

        ' The pieces added above can overlap, so they are de-duplicated once more.
        docsToAdd = docsToAdd.Distinct.ToList

        ' Ticks are set by DocName in both modes, so two rows with the same name are ticked
        ' together.
        For Each i As AttachDocuments In docsToAdd
            If selectedDocs.Select(Function(p) p.DocName).ToList.Contains(i.DocName) Then
                i.Selected = 1
            Else
                i.Selected = 0
            End If
        Next
        uxPolicyDocs.DataSource = docsToAdd
        ' For one partner, Jacket_ and CPL_ policy documents are ticked in the policy grid. The
        ' no-merge handler is then run, which reads the selected rows of whichever source grid is
        ' visible.
        If partner = "WestCor" Then
            Try
                For Each i As AttachDocuments In policyDocsToAdd
                    If i.DocName.StartsWith("Jacket_") OrElse i.DocName.StartsWith("CPL_") Then
                        i.Selected = 1
                    End If
                Next
                rgvPolicyDocs.DataSource = Nothing
                rgvPolicyDocs.DataSource = policyDocsToAdd
            Catch ex As Exception

            End Try

            btnNoMergeDocs_Click(btnNoMergeDocs, New EventArgs)
        End If


    End Sub
    Private Sub uxUploadDocumentsButton_Click(sender As System.Object, e As System.EventArgs) Handles uxUploadDocumentsButton.Click
        ' Opens the browse dialog at C:\; the chosen files are handled in OpenFileDialog1_FileOk.
        HelperFunctions.DocumentsBrowse(OpenFileDialog1, "C:\")
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        Try
            ' DocumentsSelected returns the updated list; only OpenFileDialog1.FileName, the first
            ' chosen file, goes to UploadDocument.
            _docs = HelperFunctions.DocumentsSelected(OpenFileDialog1, _docs)
            UploadDocument(OpenFileDialog1.FileName)
            uxAttachDocumentsGridView.DataSource = Nothing
            uxAttachDocumentsGridView.DataSource = _docs
            If _docs.Count > 0 Then
                ' Makes the first row current; this is guarded because ChildRows(0) needs at least
                ' one row.
                uxAttachDocumentsGridView.ChildRows(0).IsCurrent = True
            End If

            HelperFunctions.ResizeGridColumns(uxAttachDocumentsGridView)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub
    Private Sub btnSubmit_Click(sender As System.Object, e As System.EventArgs) Handles btnSubmit.Click
        ' Closing the form runs the Closing handler, which finalizes selectedDocs.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads ticks from the grid cells rather than from the list, then shows the upload dialog for
    ''' each ticked row whose DocumentId is still 0. After that dialog it looks the id up by file
    ''' name, so later id-based matching in cloud mode can find the row.
    ''' </summary>
    Private Sub AddDocuments_Closing(sender As System.Object, e As System.EventArgs) Handles Me.Closing
        Using w As New WaitCursor
            Try
                If uxPolicyDocs.DataSource IsNot Nothing Then
                    Dim docs As New List(Of AttachDocuments)
                    For Each row In uxPolicyDocs.Rows
                        If row.Cells("Selected").Value = 1 Then
                            docs.Add(row.DataBoundItem)
                        End If
                    Next
                    For Each d In docs
                        If d.Selected <> 0 AndAlso d.DocumentId = 0 Then
                            Using rf As New RadForm1
                                rf.creds = creds
                                rf.uploadDocumentFullName = d.Path
                                rf.ccMasterId = ccMasterId
                                rf.clientId = clientId
                                rf.ShowDialog()
                            End Using
                            ' The lookup uses only the file-name part of DocName, together with
                            ' args(0), fileno and the credentials.
                            d.DocumentId = GetDocumentIdByName(args(0), fileno, IO.Path.GetFileName(d.DocName), creds.userName, creds.userPassword)
                        End If
                    Next
                    selectedDocs = docs 'set the selected Document list
                End If
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
#End Region
#Region "private functions"
    'Upload Document 
    Private Function UploadDocument(ByVal docName As String) As Long
        ' Returns 0 when the dialog or the id lookup throws; the message is shown instead.
        Dim docId As Long = 0
        Try
            Using r As New RadForm1
                r.creds = creds
                r.uploadDocumentFullName = docName
                r.ccMasterId = ccMasterId
                r.clientId = clientId
                r.ShowDialog()
            End Using

            'Get document id
            docId = GetDocumentIdByName(args(0), fileno, IO.Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return docId
    End Function
    Private Sub btnCreate_Click(sender As System.Object, e As System.EventArgs) Handles btnMerge.Click
        ' Submit and Merge stay disabled until RunWorkerCompleted turns them back on.
        MergeWaitingBar.StartWaiting()
        MergeWaitingBar.Visible = True
        ' The argument order is owner list first, then loan list; DoWork unpacks it by the same
        ' indexes. These are the lists bound to the grids.
        _MergeDocsThread.RunWorkerAsync(New Object() {uxOwnerDocs.DataSource, uxLoanDocs.DataSource})
        btnSubmit.Enabled = False
        btnMerge.Enabled = False
    End Sub

    Private Sub _MergeDocsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _MergeDocsThread.DoWork
        Try
            Dim mergeArgs As Object() = CType(e.Argument, Object())
            Dim ownerDocs As List(Of AttachDocuments) = mergeArgs(0)
            Dim loanDocs As List(Of AttachDocuments) = mergeArgs(1)
            ' Its value 0 to 99 is placed straight after the date text, with no separator, to vary
            ' the merged file name.
            Dim randInt As New Random

            If loanDocs IsNot Nothing AndAlso loanDocs.Count > 0 Then
                ' The name is ValidFileName(fileno), then "_LoanPolicy", then the date in
                ' MM-dd-yyyy form, then the random number, then ".pdf".
                Dim mergeDocName As String = HelperFunctions.ValidFileName(fileno) & "_LoanPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & randInt.Next(100) & ".pdf"
                ' MergeDoc saves to args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(fileno) & "\" &
                ' name, the same path the dialog below receives.
                MergeDoc(loanDocs, mergeDocName)

                ' Invoke runs the dialog on the UI thread and blocks the worker until it closes,
                ' so the loan dialog finishes before the owner merge starts.
                Me.Invoke(New MethodInvoker(Sub()
                    Using rf As New RadForm1
                        rf.StartPosition = FormStartPosition.CenterParent
                        rf.creds = creds
                        rf.uploadDocumentFullName = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileno) & "\" & mergeDocName
                        rf.uploadDocumentName = mergeDocName
                        rf.ccMasterId = ccMasterId
                        rf.clientId = clientId
                        ' Marks the merged upload with type 111, which LoadGrid treats as
                        ' documents to keep in uxPolicyDocs.
                        rf.lkpDocumentType = 111
                        rf.ShowDialog()
                    End Using
                End Sub))
            End If
            ' The same steps as the loan merge, with an "_OwnerPolicy" name; the dialog also
            ' receives the value MergeDoc returns.
            If ownerDocs IsNot Nothing AndAlso ownerDocs.Count > 0 Then
                Dim mergeDocName As String = HelperFunctions.ValidFileName(fileno) & "_OwnerPolicy" & DateTime.Now.ToString("MM-dd-yyyy") & randInt.Next(100) & ".pdf"
                Dim bytes As Byte() = MergeDoc(ownerDocs, mergeDocName)

                Me.Invoke(New MethodInvoker(Sub()
                    Using rf As New RadForm1
                        rf.StartPosition = FormStartPosition.CenterParent
                        rf.creds = creds
                        rf.uploadDocumentFullName = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileno) & "\" & mergeDocName
                        rf.uploadDocumentName = mergeDocName
                        rf.bytes = bytes
                        rf.ccMasterId = ccMasterId
                        rf.clientId = clientId
                        rf.lkpDocumentType = 111
                        rf.ShowDialog()
                    End Using
                End Sub))
            End If

        Catch ex As Exception
            ' The exception is caught, so RunWorkerCompleted still runs; a failure in the loan
            ' merge skips the owner merge.
            Me.Invoke(New MethodInvoker(Sub() MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)))
        End Try
    End Sub

    Private Sub _MergeDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _MergeDocsThread.RunWorkerCompleted
        ' The ticks are saved before LoadGrid, because LoadGrid rebuilds uxPolicyDocs from
        ' selectedDocs.
        If uxPolicyDocs.DataSource IsNot Nothing Then
            selectedDocs = (From i In CType(uxPolicyDocs.DataSource, List(Of AttachDocuments)) Where i.Selected = 1).ToList()
        End If
        ' False keeps the other-documents grid as the user left it.
        LoadGrid(False)
        MergeWaitingBar.StopWaiting()
        MergeWaitingBar.Visible = False
        btnSubmit.Enabled = True
        btnMerge.Enabled = True
    End Sub

    ' Merge Doc Function
    Private Function MergeDoc(ByVal policydocs As List(Of AttachDocuments), ByVal mergeDocName As String) As Byte()
        ' The first document with bytes is loaded and each later one is appended in a new section;
        ' documents with no bytes are skipped.
        Dim firstLoad As Boolean = False
        Dim bytes() As Byte = Nothing
        Dim loadSettings As TXTextControl.LoadSettings = New LoadSettings()
        ' Set so that sub-text parts of each source are kept when documents are merged.
        loadSettings.LoadSubTextParts = True 'for merging
        Using txt As ServerTextControl = New ServerTextControl()
            txt.Create()
            txt.Clear()
            ' Limits the output to embeddable fonts, since the result is saved as PDF.
            txt.FontSettings.EmbeddableFontsOnly = True
            For Each doc As AttachDocuments In policydocs
                Dim docBytes As Byte()
                If docsInCloud Then
                    ' Cloud documents are fetched by name together with the client and closing
                    ' ids; local ones are read from doc.Path.
                    docBytes = GetDocumentBytes(doc.DocName, Me.clientId, Me.ccMasterId)
                Else
                    docBytes = IO.File.ReadAllBytes(doc.Path)
                End If

                ' Each document's format comes from its own extension, so a mixed list can merge
                ' Word, RTF, text and PDF files.
                Dim fileFormat = getFormat(doc.DocName)

                If docBytes IsNot Nothing Then
                    If Not firstLoad Then
                        txt.Load(docBytes, fileFormat, loadSettings)
                        firstLoad = True
                    Else
                        txt.Append(docBytes, fileFormat, loadSettings, AppendSettings.StartWithNewSection)
                    End If
                End If
            Next
            Dim saveSettings As New SaveSettings()
            Dim pathDoc As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileno) & "\" & mergeDocName
            ' When no document produced bytes, the cleared empty document is still saved to this
            ' path.
            txt.Save(pathDoc, StreamType.AdobePDF, saveSettings)

        End Using


        Return bytes
    End Function
    Private Function getFormat(ByVal documentName As String) As StreamType
        ' Takes the text after the last dot. For example, "Deed.Final.PDF" gives "pdf", which maps
        ' to AdobePDF. A name with no dot uses the whole name lowercased and falls to Case Else.
        Dim ext() = documentName.Split(".")
        Dim fileExtension = ext((ext.Length) - 1).ToLower
        Dim convertFromStreamType As StreamType
        Select Case fileExtension
            Case "doc"
                convertFromStreamType = StreamType.MSWord
            Case "docx"
                convertFromStreamType = StreamType.WordprocessingML
            Case "pdf"
                convertFromStreamType = StreamType.AdobePDF
            Case "rtf"
                convertFromStreamType = StreamType.RichTextFormat
            Case "txt"
                convertFromStreamType = StreamType.PlainText
            Case Else
                ' Extensions not listed above map to StreamType.All.
                convertFromStreamType = StreamType.All
        End Select

        Return convertFromStreamType
    End Function


    '''<summary>
    ''' View the selected document
    ''' </summary>
    Private Sub uxPolicyDocs_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxAttachDocumentsGridView.CommandCellClick, rgvPolicyDocs.CommandCellClick, uxPolicyDocs.CommandCellClick
        Try
            Dim cell = e.Column.Name
            If cell = "View" Then
                Dim d As AttachDocuments = e.Row.DataBoundItem
                If Me.docsInCloud Then
                    HelperFunctions.DownloadDocumentFromCloud(Me.fileno, Me.clientId, Me.ccMasterId, args(2), Me.creds, d.DocumentId)
                    Dim path As String = Me.args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Me.fileno) & "\Downloads\" & d.DocName
                    If System.IO.File.Exists(path) Then
                        Using docv As New DocViewer With {
                            .docPath = path,
                            .documentName = d.DocName
                        }
                            docv.ShowDialog()
                        End Using
                    End If
                Else
                    Dim path As String = Me.args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(Me.fileno) & "\" & d.DocName
                    If System.IO.File.Exists(path) Then
                        Using docv As New DocViewer With {
                            .docPath = path,
                            .documentName = d.DocName
                        }
                            docv.ShowDialog()
                        End Using
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region
    'move the selected document up or down in the merge list
    Private Sub cmdUp_Click(sender As System.Object, e As System.EventArgs) Handles btnLoanUp.Click, btnOwnerUp.Click
        ' The two Up buttons share this handler and are told apart by Name. Example: with row 2
        ' selected, items 1 and 2 swap in the bound list, the grid is rebound, and row 1 is
        ' selected. Row 0 is skipped.
        If CType(sender, Telerik.WinControls.UI.RadButton).Name = "btnLoanUp" Then
            If uxLoanDocs.SelectedRows.Count <> 0 Then
                If uxLoanDocs.SelectedRows(0).Index <> 0 Then
                    Dim currentList As List(Of AttachDocuments) = uxLoanDocs.DataSource
                    Try
                        Dim Index As Integer = uxLoanDocs.SelectedRows(0).Index
                        Dim previousDoc As AttachDocuments = currentList(Index)
                        Dim currentDoc As AttachDocuments = currentList(Index - 1)

                        currentList(Index) = currentDoc
                        currentList(Index - 1) = previousDoc

                        uxLoanDocs.DataSource = Nothing
                        uxLoanDocs.DataSource = currentList
                        ' The current row is cleared so that only the moved item's row is left
                        ' selected after rebinding.
                        uxLoanDocs.CurrentRow = Nothing
                        uxLoanDocs.Rows(Index - 1).IsSelected = True
                    Catch ex As Exception

                    End Try

                End If
            End If
        Else
            ' The owner list follows the same swap, rebind and reselect steps as the loan list.
            If uxOwnerDocs.SelectedRows.Count <> 0 Then
                If uxOwnerDocs.SelectedRows(0).Index <> 0 Then
                    Dim currentList As List(Of AttachDocuments) = uxOwnerDocs.DataSource
                    Try
                        Dim Index As Integer = uxOwnerDocs.SelectedRows(0).Index
                        Dim previousDoc As AttachDocuments = currentList(Index)
                        Dim currentDoc As AttachDocuments = currentList(Index - 1)

                        currentList(Index) = currentDoc
                        currentList(Index - 1) = previousDoc

                        uxOwnerDocs.DataSource = Nothing
                        uxOwnerDocs.DataSource = currentList
                        uxOwnerDocs.CurrentRow = Nothing
                        uxOwnerDocs.Rows(Index - 1).IsSelected = True
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The mirror of the Up handler: the item swaps with the one below it, and the last row is
    ''' skipped.
    ''' </summary>
    Private Sub cmdDown_Click(sender As System.Object, e As System.EventArgs) Handles btnLoanDown.Click, btnOwnerDown.Click
        If CType(sender, Telerik.WinControls.UI.RadButton).Name = "btnLoanDown" Then
            If uxLoanDocs.SelectedRows.Count <> 0 Then
                ' The guard compares with Rows.Count - 1 so that currentList(Index + 1) stays in
                ' range.
                If uxLoanDocs.SelectedRows(0).Index <> uxLoanDocs.Rows.Count - 1 Then
                    Dim currentList As List(Of AttachDocuments) = uxLoanDocs.DataSource
                    Try
                        Dim Index As Integer = uxLoanDocs.SelectedRows(0).Index

                        Dim currentDoc As AttachDocuments = currentList(Index)
                        Dim nextDoc As AttachDocuments = currentList(Index + 1)

                        currentList(Index) = nextDoc
                        currentList(Index + 1) = currentDoc

                        uxLoanDocs.DataSource = Nothing
                        uxLoanDocs.DataSource = currentList
                        uxLoanDocs.CurrentRow = Nothing
                        uxLoanDocs.Rows(Index + 1).IsSelected = True
                    Catch ex As Exception

                    End Try

                End If
            End If
        Else
            If uxOwnerDocs.SelectedRows.Count <> 0 Then
                If uxOwnerDocs.SelectedRows(0).Index <> uxOwnerDocs.Rows.Count - 1 Then
                    Dim currentList As List(Of AttachDocuments) = uxOwnerDocs.DataSource
                    Try
                        Dim Index As Integer = uxOwnerDocs.SelectedRows(0).Index

                        Dim currentDoc As AttachDocuments = currentList(Index)
                        Dim nextDoc As AttachDocuments = currentList(Index + 1)

                        currentList(Index) = nextDoc
                        currentList(Index + 1) = currentDoc

                        uxOwnerDocs.DataSource = Nothing
                        uxOwnerDocs.DataSource = currentList
                        uxOwnerDocs.CurrentRow = Nothing
                        uxOwnerDocs.Rows(Index + 1).IsSelected = True
                    Catch ex As Exception

                    End Try

                End If
            End If
        End If
    End Sub


    '''<summary>
    ''' add document which will not be merged 
    ''' </summary>
    Private Sub btnNoMergeDocs_Click(sender As System.Object, e As System.EventArgs) Handles btnNoMergeDocs.Click
        ' Takes the selected rows from whichever source grid is visible and adds those not yet in
        ' NoMergePolicyDocs, matched by id in cloud mode and by name otherwise. Those documents
        ' are then added to the uxPolicyDocs list.
        Dim currentDocs As New List(Of AttachDocuments)
        Dim otherDocs As New List(Of AttachDocuments)
        If uxAttachDocumentsGridView.Visible = True Then
            For Each row In uxAttachDocumentsGridView.SelectedRows
                otherDocs.Add(row.DataBoundItem)
            Next
        Else
            For Each row In rgvPolicyDocs.SelectedRows
                otherDocs.Add(row.DataBoundItem)
            Next
        End If

        If docsInCloud Then

            Dim noMergePolicyDocsIds As List(Of Long) = (From i In NoMergePolicyDocs Select i.DocumentId).ToList()
            NoMergePolicyDocs.AddRange((From d In otherDocs Where Not noMergePolicyDocsIds.Contains(d.DocumentId)).ToList())
            If uxPolicyDocs.DataSource IsNot Nothing Then
                ' The grid's own bound list is extended in place, so documents added earlier stay
                ' in it.
                currentDocs = uxPolicyDocs.DataSource
                Dim currentDocsIds As List(Of Long) = (From i In currentDocs Select i.DocumentId).ToList()
                currentDocs.AddRange((From d In NoMergePolicyDocs Where Not currentDocsIds.Contains(d.DocumentId)).ToList())
            End If
            ' Every row in the list is ticked, including rows the user had unticked before.
            currentDocs.ForEach(Sub(a) a.Selected = 1)
            uxPolicyDocs.DataSource = Nothing
            uxPolicyDocs.DataSource = currentDocs
        Else
            'use DocName
            Dim noMergePolicyDocsNames As List(Of String) = (From i In NoMergePolicyDocs Select i.DocName).ToList()
            NoMergePolicyDocs.AddRange((From d In otherDocs Where Not noMergePolicyDocsNames.Contains(d.DocName)).ToList())
            If uxPolicyDocs.DataSource IsNot Nothing Then
                currentDocs = uxPolicyDocs.DataSource

                Dim currentDocsNames As List(Of String) = (From i In currentDocs Select i.DocName).ToList()
                currentDocs.AddRange((From d In NoMergePolicyDocs Where Not currentDocsNames.Contains(d.DocName)).ToList())
            End If
            currentDocs.ForEach(Sub(a) a.Selected = 1)
            uxPolicyDocs.DataSource = Nothing
            uxPolicyDocs.DataSource = currentDocs
        End If

    End Sub
    ''' <summary>
    ''' Both radio buttons share this handler, and only one source grid is visible at a time; the
    ''' Loan, Owner and no-merge handlers use Visible to choose which grid to read.
    ''' </summary>
    Private Sub rbPolicyDocument_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles rbOtherDocuments.ToggleStateChanged, rbPolicyDocument.ToggleStateChanged
        If rbPolicyDocument.IsChecked Then
            uxAttachDocumentsGridView.Visible = False
            rgvPolicyDocs.Visible = True
        Else
            uxAttachDocumentsGridView.Visible = True
            rgvPolicyDocs.Visible = False
        End If
    End Sub
    'Button Loan Merge
    Private Sub btnLoan_Click(sender As System.Object, e As System.EventArgs) Handles btnLoan.Click
        ' Appends the selected rows to the loan list already bound, without checking for
        ' duplicates; rebinding refreshes the grid.
        Dim currentDocs As New List(Of AttachDocuments)
        If uxLoanDocs.DataSource IsNot Nothing Then
            currentDocs = uxLoanDocs.DataSource
        End If
        If uxAttachDocumentsGridView.Visible Then
            For Each row In uxAttachDocumentsGridView.SelectedRows
                currentDocs.Add(row.DataBoundItem)
            Next
        Else
            For Each row In rgvPolicyDocs.SelectedRows
                currentDocs.Add(row.DataBoundItem)
            Next
        End If
        uxLoanDocs.DataSource = Nothing
        uxLoanDocs.DataSource = currentDocs
    End Sub
    Private Sub btnOwner_Click(sender As System.Object, e As System.EventArgs) Handles btnOwner.Click
        ' The same as the loan handler, but for the owner merge list.
        Dim currentDocs As New List(Of AttachDocuments)
        If uxOwnerDocs.DataSource IsNot Nothing Then
            currentDocs = uxOwnerDocs.DataSource
        End If
        If uxAttachDocumentsGridView.Visible Then
            For Each row In uxAttachDocumentsGridView.SelectedRows
                currentDocs.Add(row.DataBoundItem)
            Next
        Else
            For Each row In rgvPolicyDocs.SelectedRows
                currentDocs.Add(row.DataBoundItem)
            Next
        End If
        uxOwnerDocs.DataSource = Nothing
        uxOwnerDocs.DataSource = currentDocs
    End Sub

    ' remove a document in merge list 
    Private Sub uxOwnerDocs_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxOwnerDocs.CommandCellClick, uxLoanDocs.CommandCellClick
        ' Only the Remove column deletes; this handler is shared by the loan and owner grids.
        If e.Column.Name = "Remove" Then
            e.Row.Delete()
        End If
    End Sub

    ' select all documents in the policy documents grid
    Private Sub uxSelectAll_Click(sender As System.Object, e As System.EventArgs) Handles uxSelectAll.Click
        ' Ticks every row, then rebinds so the grid shows the new values.
        If uxPolicyDocs.DataSource IsNot Nothing Then
            Dim docs As List(Of AttachDocuments) = uxPolicyDocs.DataSource
            For Each d In docs
                d.Selected = 1
            Next
            uxPolicyDocs.DataSource = Nothing
            uxPolicyDocs.DataSource = docs
        End If
    End Sub
End Class
