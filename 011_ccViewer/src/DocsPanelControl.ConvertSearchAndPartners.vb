' Handles the document panel's PDF conversion, grid display and menus, search filters, note
' editing, file import, page-number display for embedded viewers, launches of outside tools, and a
' background download of cloud documents. Most file paths are built from
' _dataPaths.ArchivedDocumentsPath plus the cleaned file number, with a Downloads subfolder added
' when _docsInCloud is set. Handlers that change files on disk finish by calling LoadDocuments so
' the grid is rebuilt from the folder. Cloud uploads, deletes and tool launches go through ccData,
' while DownloadFiles gets the document list from an API and copies each blob into a local folder.
' Column widths and the splitter position are written back to MainForm.viewerOptions as the user
' changes them.
Imports System.ComponentModel
Imports System.Drawing.Printing
Imports System.IO
Imports welteTix
Imports welteTix.ccLink
Imports IxmeFen
Imports DTI.ImageMan.Winforms
Imports DTI.ImageMan.Twain
Imports DTI.ImageMan
Imports Newtonsoft.Json
Imports dalreZa
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports System.Security.AccessControl
Imports Spire.Pdf
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Export
Imports System.ComponentModel.Design
Imports System.Xml
Imports TXTextControl.Windows.Forms
Imports System.Security.Cryptography
Imports dalreZa.My.Resources
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.Layouts
Imports Telerik.WinControls.Data


Partial Public Class DocsPanelControl
    Inherits UserControl

#Region "Right Click Events"

    ''' <summary>
    ''' Converts the file shown in the selected viewer tab into a PDF beside it, using the tab text
    ''' as the file name. For example, tab "scan.TIF" in a local folder gives ImageExtension ".tif"
    ''' and target "...\scan.pdf".
    ''' </summary>
    Private Sub uxDocConvert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim strImagePath As String = String.Empty
        Dim fn As String = HelperFunctions.ValidFileName(_fileNo)
        If _docsInCloud Then
            ' In cloud mode the working copies are kept in the Downloads subfolder, so both the
            ' source and the new PDF live there.
            strImagePath = Me._dataPaths.ArchivedDocumentsPath + fn + "\Downloads\" + uxViewerPageView.SelectedPage.Text
        Else
            strImagePath = Me._dataPaths.ArchivedDocumentsPath + fn + "\" + uxViewerPageView.SelectedPage.Text
        End If

        Dim ImageExtension As String = IO.Path.GetExtension(strImagePath).ToLower()
        ' The extension is removed by its length, not by text matching. For example, "letter.docx"
        ' (11 chars) minus ".docx" (5) gives "letter.pdf". A name with no extension just gets
        ' ".pdf" appended.
        Dim strNewImagePath As String = strImagePath.Substring(0, strImagePath.Length - ImageExtension.Length) & ".pdf"
        ' An existing PDF of that name is overwritten only when the user agrees. It is removed
        ' first, so the existence check below shows a real conversion. A PDF is not converted.
        If IO.File.Exists(strNewImagePath) Then
            If ImageExtension = ".pdf" OrElse MessageBox.Show(Me, IO.Path.GetFileName(strNewImagePath) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
            IO.File.Delete(strNewImagePath)
        End If


        'If conversion is text control, then save it. Otherwise use the image manager conversion

        If TypeOf uxViewerPageView.SelectedPage.Controls(0) Is TXTextControl.TextControl Then
            ' Only the first child control of the tab is examined, and it decides which converter
            ' runs.
            Dim textControl As TXTextControl.TextControl
            textControl = TryCast(uxViewerPageView.SelectedPage.Controls(0), TXTextControl.TextControl)
            ' The PDF is written from the content loaded in the text control, not re-read from the
            ' file on disk.
            textControl.Save(strImagePath.Substring(0, strImagePath.Length - ImageExtension.Length) & ".pdf", TXTextControl.StreamType.AdobePDF)
        ElseIf TypeOf (uxViewerPageView.SelectedPage.Controls(0)) Is Viewer Then
            ' Image tabs go through HelperFunctions.ConvertImagetoPDF. A tab holding any other
            ' control type produces no file, so the check below fails and no prompt appears.
            HelperFunctions.ConvertImagetoPDF(strImagePath, strImagePath.Substring(0, strImagePath.Length - ImageExtension.Length) & ".pdf")
        End If

        ' When no PDF appears, no message is shown and the method goes straight to the grid
        ' reload.
        If IO.File.Exists(strNewImagePath) Then
            If MessageBox.Show(Me, "File successfully converted to PDF format. Delete original?", "Conversion Successful", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1) = DialogResult.Yes Then
                If _docsInCloud Then
                    Dim Data As New ccData()
                    If Data IsNot Nothing Then
                        ' The page Tag holds the document id, read with CLng, so a Tag that is not
                        ' numeric throws here. Removing the page raises
                        ' uxViewerPageView_PageRemoved, which disposes the page and its font.
                        Data.DeleteDocument(Me._clientNo, CLng(Me.uxViewerPageView.SelectedPage.Tag))
                        uxViewerPageView.Pages.Remove(uxViewerPageView.SelectedPage)
                    End If
                Else
                    ' The tab is closed only if the original file was actually found and deleted.
                    ' Otherwise the tab stays open.
                    If IO.File.Exists(strImagePath) Then
                        IO.File.Delete(strImagePath)
                        uxViewerPageView.Pages.Remove(uxViewerPageView.SelectedPage)
                    End If
                End If
            End If
            'Upload converted document
            If _docsInCloud Then
                Dim Data As New ccData
                If Data IsNot Nothing Then
                    ' The upload runs whether or not the user chose to delete the original.
                    Data.UploadDocumentToCloud(Me._clientNo, Me._fileNo, strNewImagePath, Me._dataPaths.DatabasesPath)
                End If
            End If
        End If
        'Reload grid
        LoadDocuments()
        If strNewImagePath <> String.Empty Then
            ' After the reload, the first row whose FullName exactly equals the new PDF path is
            ' selected and scrolled into view, and the loop stops there.
            For Each app As GridViewRowInfo In uxDocsGrid.Rows
                Dim doc As Documents = TryCast(app.DataBoundItem, Documents)
                If doc.FullName = strNewImagePath Then
                    app.IsSelected = True
                    Dim tableElement As GridTableElement = TryCast(uxDocsGrid.CurrentView, GridTableElement)
                    If tableElement Is Nothing OrElse app Is Nothing Then
                        Exit Sub
                    End If
                    tableElement.ScrollToRow(app)
                    Exit Sub
                End If
            Next
        End If
    End Sub

#End Region

#Region "Grid Events"

    ''' <summary>
    ''' Shows file sizes with thousands grouping, for example 1234567 as "1,234,567" in an English
    ''' culture, and shows zero as a blank cell. A value that cannot convert to Long throws, the
    ''' error is swallowed, and the cell text is left unchanged.
    ''' </summary>
    Private Sub uxDocsGrid_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGrid.ViewCellFormatting
        If e.Column.Name.ToLower = "filesize" Then
            If Not TypeOf e.CellElement Is GridHeaderCellElement Then
                Try
                    Dim fSize As Long = e.CellElement.Value
                    If fSize = 0 Then
                        e.CellElement.Text = String.Empty
                    Else
                        e.CellElement.Text = fSize.ToString("N0")
                    End If
                Catch ex As Exception

                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Header cells keep the grid's built-in menu with some entries collapsed. Any other element
    ''' gets the panel's own _contextDocs dropdown instead.
    ''' </summary>
    Private Sub uxDocsGrid_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uxDocsGrid.ContextMenuOpening
        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then
            For i As Integer = 0 To e.ContextMenu.Items.Count - 1
                Dim itm As String = e.ContextMenu.Items.Item(i).Text

                Select Case itm
                    Case "Conditional Formatting"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                        ' The entry right after "Conditional Formatting" is collapsed too, so the
                        ' pair disappears together. The menu text must match exactly for an entry
                        ' to be hidden.
                        e.ContextMenu.Items.Item(i + 1).Visibility = ElementVisibility.Collapsed
                        Continue For
                    Case "Column Chooser"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                    Case "Hide Column"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                    Case "Pinned state"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextDocs.DropDown
        End If
    End Sub

    ''' <summary>
    ''' Same menu rules as the documents grid, but data cells get _contextEmails.
    ''' </summary>
    Private Sub uxEmailsGrid_ContextMenuOpening(sender As Object, e As ContextMenuOpeningEventArgs) Handles uxEmailsGrid.ContextMenuOpening
        If TypeOf e.ContextMenuProvider Is GridHeaderCellElement Then
            For i As Integer = 0 To e.ContextMenu.Items.Count - 1
                Dim itm As String = e.ContextMenu.Items.Item(i).Text
                Select Case itm
                    Case "Conditional Formatting"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                        e.ContextMenu.Items.Item(i + 1).Visibility = ElementVisibility.Collapsed
                        Continue For
                    Case "Column Chooser"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                    Case "Hide Column"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                    Case "Pinned state"
                        e.ContextMenu.Items.Item(i).Visibility = ElementVisibility.Collapsed
                End Select
            Next
        Else
            e.ContextMenu = _contextEmails.DropDown
        End If
    End Sub

    Private Sub xRefreshEmails_Click(sender As Object, e As EventArgs) Handles xRefreshEmails.Click
        LoadEmails()
    End Sub

    ''' <summary>
    ''' Saves the new width into MainForm.viewerOptions by column name. Columns with any other name
    ''' are ignored, and errors are swallowed.
    ''' </summary>
    Private Sub uxDocsGrid_ColumnWidthChanged(sender As Object, e As ColumnWidthChangedEventArgs) Handles uxDocsGrid.ColumnWidthChanged
        Dim s As String = uxDocsGrid.Columns(e.ColumnIndex).Name
        Try
            Select Case s.ToLower
                Case "docname"
                    MainForm.viewerOptions.DocColWidth = uxDocsGrid.Columns("docname").Width
                Case "createdate"
                    MainForm.viewerOptions.DateColWidth = uxDocsGrid.Columns("createdate").Width
                Case "filesize"
                    MainForm.viewerOptions.SizeColWidth = uxDocsGrid.Columns("filesize").Width
                Case "createdby"
                    MainForm.viewerOptions.CreatedByColWidth = uxDocsGrid.Columns("createdby").Width
            End Select
        Catch ex As Exception

        End Try
    End Sub

    Private Sub uxMainSplitter_SplitterMoved(sender As Object, e As SplitterEventArgs) Handles uxMainSplitter.SplitterMoved
        ' Stores the absolute width of the first split panel, not a proportion.
        MainForm.viewerOptions.SplitWidth = uxMainSplitter.SplitPanels("SplitPanel1").SizeInfo.AbsoluteSize.Width
    End Sub

    ''' <summary>
    ''' Copies the files the user picks into the current file's document folder. Cloud mode also
    ''' uploads each copy, and the grid is reloaded once after every file is handled.
    ''' </summary>
    Private Sub uxBrowseButton_Click(sender As Object, e As EventArgs) Handles uxBrowseButton.Click
        Dim fn() As String = Nothing
        Dim result As DialogResult = DialogResult.None
        Using fDgl As New OpenFileDialog
            fDgl.Title = "Select Files to Open"
            fDgl.RestoreDirectory = True
            fDgl.InitialDirectory = MainForm.uxImportPath.Text
            fDgl.FileName = String.Empty
            fDgl.Multiselect = True

            If fDgl.ShowDialog = DialogResult.OK Then
                fn = fDgl.FileNames
            End If
        End Using

        If fn IsNot Nothing Then
            For Each siloFileName In fn
                ' The result is reset for each file, so each one gets its own overwrite decision.
                ' Only files already listed in _myDocs trigger the prompt.
                result = DialogResult.Yes
                Dim NewFileName As String = HelperFunctions.ValidFileName(_fileNo)
                Dim imagesPath As String = _dataPaths.ArchivedDocumentsPath + NewFileName + "\"
                If _docsInCloud Then
                    imagesPath = _dataPaths.ArchivedDocumentsPath + NewFileName + "\Downloads\"
                End If

                If Not IO.Directory.Exists(imagesPath) Then
                    IO.Directory.CreateDirectory(imagesPath)
                End If
                Dim destFileName As String = IO.Path.Combine(imagesPath, IO.Path.GetFileName(siloFileName))

                ' SingleOrDefault throws if _myDocs holds two entries with the same FullName.
                If _myDocs.Where(Function(d) d.FullName = destFileName).Select(Function(d) d).SingleOrDefault Is Nothing = False Then
                    result = MessageBox.Show(Me, IO.Path.GetFileName(destFileName) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                End If

                If result = DialogResult.Yes Then
                    ' Overwrite is true, so a file that is on disk but not listed in _myDocs is
                    ' replaced without asking.
                    IO.File.Copy(siloFileName, destFileName, True)

                    'Upload transferred document
                    If _docsInCloud AndAlso IO.File.Exists(destFileName) Then
                        Dim Data As New ccData
                        If Data IsNot Nothing Then
                            ' The raw _fileNo is passed here, while the folder path above uses the
                            ' cleaned name.
                            Data.UploadDocumentToCloud(Me._clientNo, Me._fileNo, destFileName, Me._dataPaths.DatabasesPath)
                        End If
                    End If
                End If
            Next
            'Reload grid
            LoadDocuments()
        End If
    End Sub

    Private Sub uxEmailsGrid_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles uxEmailsGrid.CellEndEdit
        ' With On Error Resume Next, any failing statement is skipped and the next one runs.
        On Error Resume Next
        SendKeys.Send("{ENTER}")

        If uxEmailsGrid.CurrentRow IsNot Nothing Then
            uxEmailsGrid.CurrentRow.EnsureVisible()
        End If


        ' Copies the edited text into the bound Documents item and refreshes the table. The
        ' database write happens earlier, in uxEmailsGrid_CellValidating.
        Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)

        doc.Notes = e.Value

        uxEmailsGrid.TableElement.Update(GridUINotifyAction.DataChanged)

    End Sub

    ''' <summary>
    ''' When _isDoubleClick is set, one edit attempt is cancelled and the flag is cleared, so the
    ''' next attempt starts normally.
    ''' </summary>
    Private Sub uxEmailsGrid_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles uxEmailsGrid.CellBeginEdit
        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' While the grid is in edit mode, each validation sends the cell value to the service for this
    ''' document id and _clientId. The value is not compared with the old one before the call.
    ''' </summary>
    Private Sub uxEmailsGrid_CellValidating(sender As Object, e As CellValidatingEventArgs) Handles uxEmailsGrid.CellValidating
        If uxEmailsGrid.IsInEditMode Then
            Dim doc As Documents = CType(e.Row.DataBoundItem, Documents)
            If doc IsNot Nothing Then
                Using link = New ccLink.TelteNexClient()
                    link.UpdateTblDocumentChangeSecondaryName(doc.Id, _clientId, e.Value)
                End Using
            End If
        End If
    End Sub

    Private Sub AddNotesEmail()
        If uxEmailsGrid.CurrentRow IsNot Nothing Then
            ' The flag is cleared first so uxEmailsGrid_CellBeginEdit does not cancel this edit,
            ' which is started from the menu.
            _isDoubleClick = False
            uxEmailsGrid.CurrentRow.Cells("Notes").BeginEdit()
        End If


    End Sub


    Private Sub uxDocumentSearch_TextChanged(sender As Object, e As EventArgs) Handles uxDocumentSearch.TextChanged
        ' Filters are cleared on every keystroke, so clearing the box restores the full list.
        ' Non-empty text adds one OR group: a row shows if DocName or FileSize contains the text.
        uxDocsGrid.FilterDescriptors.Clear()

        If uxDocumentSearch.Text.Length <> 0 Then
            Dim FD1, FD2 As FilterDescriptor
            Dim CFD As CompositeFilterDescriptor

            'FOR DOCUMENTS GRID
            CFD = New CompositeFilterDescriptor
            FD1 = New FilterDescriptor("DocName", FilterOperator.Contains, uxDocumentSearch.Text)
            CFD.FilterDescriptors.Add(FD1)
            FD2 = New FilterDescriptor("FileSize", FilterOperator.Contains, uxDocumentSearch.Text)
            CFD.FilterDescriptors.Add(FD2)
            CFD.LogicalOperator = FilterLogicalOperator.[Or]
            uxDocsGrid.FilterDescriptors.Add(CFD)

        End If

    End Sub


    Private Sub uxEmailSearch_TextChanged(sender As Object, e As EventArgs) Handles uxEmailSearch.TextChanged
        ' Works the same way as the document search, matching DocName or Notes.
        uxEmailsGrid.FilterDescriptors.Clear()

        If uxEmailSearch.Text.Length <> 0 Then
            Dim FD1, FD2 As FilterDescriptor
            Dim CFD As CompositeFilterDescriptor

            'FOR EMAILS GRID
            CFD = New CompositeFilterDescriptor
            FD1 = New FilterDescriptor("DocName", FilterOperator.Contains, uxEmailSearch.Text)
            CFD.FilterDescriptors.Add(FD1)
            FD2 = New FilterDescriptor("Notes", FilterOperator.Contains, uxEmailSearch.Text)
            CFD.FilterDescriptors.Add(FD2)
            CFD.LogicalOperator = FilterLogicalOperator.[Or]
            uxEmailsGrid.FilterDescriptors.Add(CFD)

        End If

    End Sub

#End Region


    Private Sub uxAddNotesEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxAddNotesEmail.Click
        AddNotesEmail()
    End Sub

    'Spire created event
    Private Sub pdf_PageNumberChanged(sender As Object, args As EventArgs)
        ' Errors are skipped, so a missing control in the path below leaves the page box
        ' unchanged.
        On Error Resume Next
        Dim pdf = TryCast(sender, Spire.PdfViewer.Forms.PdfDocumentViewer)

        If pdf IsNot Nothing Then
            Dim t As TextBox
            ' The page-number box is found by fixed position: the first child of the page view,
            ' then its second child, then that child's first child. If the layout differs, TryCast
            ' returns Nothing and nothing is updated.
            t = TryCast(Me.uxViewerPageView.Controls(0).Controls(1).Controls(0), TextBox)
            If t IsNot Nothing Then t.Text = pdf.CurrentPageNumber
        End If
    End Sub

    'TX Text Control Event
    Private Sub txtCtl_PageChanged(sender As Object, args As EventArgs)
        On Error Resume Next
        Dim txtCtl = TryCast(sender, TXTextControl.TextControl)

        If txtCtl IsNot Nothing Then
            Dim t As TextBox
            t = TryCast(Me.uxViewerPageView.Controls(0).Controls(1).Controls(0), TextBox)
            ' The page is read from the line at the left edge halfway down the control. For
            ' example, Height 600 gives the point (0, 300). The Double from "/" is converted to
            ' Integer for the Point.
            If t IsNot Nothing Then t.Text = txtCtl.Lines.GetItem(New Drawing.Point(0, txtCtl.Height / 2)).Page
        End If
    End Sub

    'tx Text Control Event
    Private Sub txtCtl_VScroll(sender As Object, args As EventArgs)
        On Error Resume Next
        Dim txtCtl = TryCast(sender, TXTextControl.TextControl)

        If txtCtl IsNot Nothing Then
            Dim t As TextBox
            t = TryCast(Me.uxViewerPageView.Controls(0).Controls(1).Controls(0), TextBox)

            If t IsNot Nothing Then
                ' The same page value is also written to the console.
                Console.WriteLine(txtCtl.Lines.GetItem(New Drawing.Point(0, txtCtl.Height / 2)).Page)
                t.Text = txtCtl.Lines.GetItem(New Drawing.Point(0, txtCtl.Height / 2)).Page
            End If
        End If
    End Sub
    Private Sub uxCSC_Click(sender As Object, e As EventArgs) Handles uxCSC.Click
        Dim Data As New ccData()
        ' values(3) declares four slots, indexes 0 to 3. Only the first three are filled, and the
        ' last stays Nothing.
        Dim values(3) As String

        values(0) = _clientNo
        values(1) = _fileNo
        values(2) = _dataPaths.DatabasesPath

        Data.StartCSC(values, _docsInCloud)
    End Sub

    ''' <summary>
    ''' Add separator to path if missing
    ''' </summary>
    Private Function PathAddBackslash(ByVal pathName As String) As String
        Dim DirectorySeparator As String = System.IO.Path.DirectorySeparatorChar.ToString()
        Dim AltDirectorySeparator As String = System.IO.Path.AltDirectorySeparatorChar.ToString()

        ' Trims the input, then appends the separator style already in use. For example, "C:\Docs"
        ' becomes "C:\Docs\", "C:/Docs" becomes "C:/Docs/", and "C:\Docs\" is returned unchanged.
        ' A path holding any "/" gets "/" added.
        pathName = pathName.Trim()

        If (pathName.EndsWith(DirectorySeparator) OrElse pathName.EndsWith(AltDirectorySeparator)) Then
            Return pathName
        ElseIf (pathName.Contains(AltDirectorySeparator)) Then
            Return pathName & AltDirectorySeparator
        Else
            Return pathName & DirectorySeparator
        End If
    End Function

    Private Sub uxDocsGrid_Click(sender As Object, e As EventArgs) Handles uxDocsGrid.Click

    End Sub

    ''' <summary>
    ''' Disposes the font tracked for the removed page, if there is one, and then the page itself.
    ''' The dictionary entry is removed first so it never refers to a disposed font.
    ''' </summary>
    Private Sub uxViewerPageView_PageRemoved(sender As Object, e As RadPageViewEventArgs) Handles uxViewerPageView.PageRemoved
        Dim itemFont As Font = Nothing
        If _pageItemFonts.TryGetValue(e.Page, itemFont) Then
            _pageItemFonts.Remove(e.Page)
            itemFont.Dispose()
        End If
        e.Page.Dispose()
    End Sub

    Private Sub uxDocsGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles uxDocsGrid.KeyDown
        ' The Delete key runs the same handler as the delete-document menu item.
        If e.KeyValue = Keys.Delete Then
            uxDeleteDocument.PerformClick()
        End If
    End Sub

    Private Sub uxEmailsGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles uxEmailsGrid.KeyDown
        If e.KeyValue = Keys.Delete Then
            uxDeleteEmail.PerformClick()
        End If
    End Sub

#Region "Launch Ernst"
    Private Sub uxErnst_Click(sender As Object, e As EventArgs) Handles uxErnst.Click
        ' Late-bound object created from its ProgID, so the call fails at run time if that ProgID
        ' is not registered. Start must run before ErnstRates.
        Dim brariZa As Object = CreateObject("IxmeFen.StartProgram")
        brariZa.Start(_clientNo)
        brariZa.ErnstRates(_fileNo, _clientNo)
    End Sub

#End Region

#Region "Nexsys Legal Doc Prep"

    Private Sub uxNexsys_Click(sender As Object, e As EventArgs) Handles uxNexsys.Click
        Try
            ' An 18-slot array with only the client number, file number and databases path filled.
            ' Any error is shown to the user instead of being raised.
            Dim values(17) As String

            values(0) = _clientNo
            values(1) = _fileNo
            values(2) = _dataPaths.DatabasesPath

            Dim Data As New ccData()
            Data.ShowNexsys(values, MainForm.personalOptions.MRUCompany)
        Catch ex As Exception
            MessageBox.Show(Me, "Error opening legal document preparation : " & ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

#End Region

#Region "DocuSign"
    Private Sub uxDocuSign_Click(sender As Object, e As EventArgs) Handles uxDocuSign.Click
        Dim Data As New ccData()
        ' Same argument layout as uxNexsys_Click, but with no error handling around the call.
        Dim values(17) As String

        values(0) = _clientNo
        values(1) = _fileNo
        values(2) = _dataPaths.DatabasesPath

        Data.ShowDocuSign(values, MainForm.personalOptions.MRUCompany)
    End Sub

#End Region


#Region "Download Docs"
    Private Sub uxDownloadDocs_Click(sender As Object, e As EventArgs) Handles uxDownloadDocs.Click

        ' A new worker is created on each click and assigned to the event-bound field, so the
        ' Handles clauses below are attached to it before it starts.
        _downloadDocsThread = New BackgroundWorker

        _downloadDocsThread.RunWorkerAsync()

    End Sub

    Private Sub _downloadDocsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _downloadDocsThread.DoWork
        ' Runs on the worker's background thread, not the UI thread.
        DownloadFiles()
    End Sub

    Private Sub _downloadDocsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _downloadDocsThread.RunWorkerCompleted

    End Sub


    ''' <summary>
    ''' Gets the file's document list from the API, downloads each named blob from cloud storage
    ''' into a local archive folder, reports problems, and opens the folder.
    ''' </summary>
    Private Sub DownloadFiles()
        Dim docsPath As String = ""

        Try

            Dim ccMasterId As Long = 0
            Dim errorMessage As String = ""

            Dim cloudInfo As welteTix.ccLink.tblCloudAccountInfo = Nothing


            Using link = New TelteNexClient()
                ' Account name, key and container come from the service. Without them nothing can
                ' be downloaded, so the method stops.
                cloudInfo = link.GetAzureAccountInfo()
                If cloudInfo Is Nothing Then
                    MessageBox.Show("Error getting account information.")
                    Exit Sub
                End If
            End Using

            Dim signingMailMergeDocs = New With {.ClientNo = _clientNo, .FileNo = _fileNo.Trim()}

            ' Posts {ClientNo, FileNo} as JSON, with the file number trimmed, and reads the
            ' response as a list of tblDocument records.
            Dim docsListRespons As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "documents/GetDocuments", JsonConvert.SerializeObject(signingMailMergeDocs))
            Dim docsList As List(Of welteTix.ccLink.tblDocument) = JsonConvert.DeserializeObject(Of List(Of welteTix.ccLink.tblDocument))(docsListRespons)

            If docsList.Count > 0 Then
                ' The master id is taken from the first record only, so every blob is looked up
                ' under that one folder.
                ccMasterId = docsList(0).CCMasterId

                'Create documents folder
                If docsPath = String.Empty Then
                    ' The local folder is DatabasesPath + "ARCHIVE DOCUMENTS\" + the cleaned file
                    ' number, and it is created if missing.
                    docsPath = _dataPaths.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(_fileNo.Trim())

                    If Not Directory.Exists(docsPath) Then
                        Directory.CreateDirectory(docsPath)
                    End If
                End If



                ' Builds an https storage connection from the account name and key returned by the
                ' service.
                Dim blobclient As CloudBlobClient = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + cloudInfo.cloudAccountName + ";AccountKey=" + cloudInfo.cloudAccountKey).CreateCloudBlobClient()
                ' The container reference includes the virtual folder path
                ' container/clientId/masterId/, and document names are resolved under it.
                Dim blobcontainer As CloudBlobContainer = blobclient.GetContainerReference(cloudInfo.cloudBlobContainer & "/" & _clientId & "/" & ccMasterId & "/")
                Dim docsFullPath As String = PathAddBackslash(Path.GetFullPath(docsPath))

                For Each doc In docsList
                    Dim blockBlob As CloudBlockBlob = blobcontainer.GetBlockBlobReference(doc.DocumentName)
                    ' A missing blob adds a line to the report and the loop moves on, so one
                    ' missing document does not stop the others.
                    If Not blockBlob.Exists() Then
                        errorMessage += $"Could not find document by document name : File No:{_fileNo}, Document Name: {doc.DocumentName}" & Environment.NewLine
                        Continue For
                    End If
                    ' GetFullPath resolves ".." segments before the check. For example, the name
                    ' "..\x.pdf" resolves to the parent folder, fails the prefix test, and is
                    ' skipped. The trailing separator from PathAddBackslash stops a sibling such
                    ' as "...\AB1" from matching "...\AB".
                    Dim destFilePath As String = Path.GetFullPath(docsPath & "\" & doc.DocumentName)
                    If Not destFilePath.StartsWith(docsFullPath, StringComparison.OrdinalIgnoreCase) Then
                        errorMessage += $"Invalid document name : File No:{_fileNo}, Document Name: {doc.DocumentName}" & Environment.NewLine
                        Continue For
                    End If
                    ' FileMode.Create replaces any local file of the same name.
                    blockBlob.DownloadToFile(destFilePath, FileMode.Create)
                Next
            Else
                errorMessage += "No documents found for : " & _fileNo & Environment.NewLine
            End If

            If Not String.IsNullOrEmpty(errorMessage) Then
                MsgBox(errorMessage, vbCritical + vbOKOnly, "Document Download- " & _fileNo)
            End If

            ' With errors, the folder is opened only if it was created. Without errors it always
            ' exists, because at least one record was found.
            If Not String.IsNullOrEmpty(errorMessage) Then
                MsgBox(errorMessage, vbInformation + vbOKOnly, Me.Text)

                If docsPath <> String.Empty Then
                    Process.Start(docsPath)
                End If
            Else
                Process.Start(docsPath)
                Exit Sub
            End If

        Catch ex As Exception
            ' Any exception from the service, API, JSON or storage calls ends the download with
            ' one message.
            MsgBox("Error downloading documents : " & ex.Message, vbCritical + vbOKOnly, Me.Text)
        End Try

    End Sub

#End Region

    Private Sub SplitPanel3_Click(sender As Object, e As EventArgs) Handles SplitPanel3.Click

    End Sub
End Class
