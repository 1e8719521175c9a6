' Brings dropped files into the current file's document folder and runs the grid menu commands for
' documents and e-mails. Each handler splits on _docsInCloud: locally it works on the disk under
' ArchivedDocumentsPath, and in cloud mode it writes into a Downloads subfolder and passes the
' work to ccData calls. The shared state is _myDocs, _myEmails, _clientNo, _fileNo and _dataPaths,
' and drops, deletes and dialogs end by reloading or refreshing the grids. Renaming runs through
' Rename or a cell edit, then CellBeginEdit, CellValidating and CellEndEdit, with _isDoubleClick
' linking the double-click handler to CellBeginEdit.
Imports System.ComponentModel
Imports System.IO
Imports welteTix
Imports dalreZa

Partial Public Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

#Region "Grid Drag and Drop Events"

    ''' <summary>
    ''' A drop takes one of two paths. If the data holds real paths (FileDrop), each file is copied
    ''' from disk. Otherwise it is treated as virtual files, with names from a file group descriptor
    ''' and bytes from FileContents, read through OutlookDataObject. Both paths end in one
    ''' LoadDocuments call.
    ''' </summary>
    Private Sub uxDocsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragDrop

        Dim formats = e.Data.GetFormats().ToList

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            ' The folder name comes from HelperFunctions.ValidFileName(_fileNo) and is worked out
            ' once, so every file in this drop lands in the same folder.
            Dim fileName As String = HelperFunctions.ValidFileName(_fileNo)

            For Each fileLoc In DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

                Dim newFilePath As String

                ' The path is built by concatenation, so ArchivedDocumentsPath must already end
                ' with a separator. For example, "C:\Arc\" and a folder name "F1" give
                ' "C:\Arc\F1\" locally and "C:\Arc\F1\Downloads\" in cloud mode.
                Dim importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\"
                If _docsInCloud Then importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\Downloads\"
                ' CreateDirectory makes any missing parent folders too, so the Downloads level and
                ' the file folder are created in one call.
                If Not Directory.Exists(importDocPath) Then Directory.CreateDirectory(importDocPath)

                ' Only the dropped file's own name is kept; its source folder plays no part in the
                ' target path.
                newFilePath = Path.Combine(importDocPath, Path.GetFileName(fileLoc))

                If Not _docsInCloud Then
                    ' With AllDialogs the shell shows progress and its own overwrite prompt, so no
                    ' MessageBox is shown here. If the user cancels, OperationCanceledException is
                    ' thrown, which ends the drop before LoadDocuments runs.
                    ' FileIO.FileSystem is what My.Computer.FileSystem hands on to; Mono's My proxy copies
                    ' a file as a folder.
                    FileIO.FileSystem.CopyFile(fileLoc, newFilePath, FileIO.UIOption.AllDialogs)
                Else
                    ' In cloud mode a clash is found by exact, case-sensitive Name match in
                    ' _myDocs, not on disk. With no match, myResult stays Yes and the copy goes
                    ' ahead without a prompt.
                    Dim myResult = DialogResult.Yes
                    If _myDocs.Where(Function(d) d.Name = Path.GetFileName(newFilePath)).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                        myResult = MessageBox.Show(Me, Path.GetFileName(newFilePath) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If myResult = DialogResult.Yes Then
                        ' Overwrite is True because the user has already agreed. The Exists check
                        ' then decides whether the local copy is passed on for upload.
                        System.IO.File.Copy(fileLoc, newFilePath, True)
                        If System.IO.File.Exists(newFilePath) Then
                            Dim ccd As New ccData
                            If ccd IsNot Nothing Then
                                ' The upload gets the client number, the file number, the local
                                ' copy's full path and DatabasesPath, in that order.
                                ccd.UploadDocumentToCloud(_clientNo, _fileNo, newFilePath, _dataPaths.DatabasesPath)
                            End If
                        End If
                    End If
                End If
            Next

        Else

            Dim fileName As String = HelperFunctions.ValidFileName(_fileNo)

            ' The casts below expect GetData to return a string array for the descriptor formats
            ' and a MemoryStream array for FileContents. Index i in both arrays refers to the same
            ' virtual file.
            Dim dataObject As New OutlookDataObject(e.Data)

            Dim filesDescriptor() As String
            ' The ANSI descriptor is read when present; otherwise the Unicode FileGroupDescriptorW
            ' is used.
            If e.Data.GetDataPresent("FileGroupDescriptor") Then
                filesDescriptor = DirectCast(dataObject.GetData("FileGroupDescriptor"), String())
            Else
                filesDescriptor = DirectCast(dataObject.GetData("FileGroupDescriptorW"), String())
            End If
            Dim fileContents As MemoryStream() = DirectCast(dataObject.GetData("FileContents"), MemoryStream())

            For fileNumber As Integer = 0 To filesDescriptor.Length - 1

                Dim filename2 = Path.GetFileName(filesDescriptor(fileNumber))
                ' A Nothing descriptor entry is skipped, but fileNumber still advances, so names
                ' and contents stay paired by index.
                If filesDescriptor(fileNumber) IsNot Nothing Then

                    Dim stream As MemoryStream = fileContents(fileNumber)

                    Dim importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\"
                    If _docsInCloud Then importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\Downloads\"
                    If Not Directory.Exists(importDocPath) Then Directory.CreateDirectory(importDocPath)

                    ' Yes is the default, so a file with no clash is written without asking.
                    Dim myResult = DialogResult.Yes

                    If Not _docsInCloud Then

                        ' Locally, the clash check looks at the disk. In cloud mode (110) it looks
                        ' in the document list.
                        If File.Exists(importDocPath & filename2) Then
                            myResult = MessageBox.Show(Me, filename2 & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If myResult = DialogResult.Yes Then
                            ' File.Create truncates any existing file, and MemoryStream.WriteTo
                            ' writes the whole buffer whatever the stream's Position is.
                            Using outstream As FileStream = File.Create(importDocPath & filename2)
                                stream.WriteTo(outstream)
                            End Using
                        End If

                    Else

                        ' The cloud clash check matches by exact Name against the documents list.
                        If _myDocs.Where(Function(d) d.Name = filename2).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                            myResult = MessageBox.Show(Me, filename2 & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If myResult = DialogResult.Yes Then

                            Using outstream As FileStream = File.Create(importDocPath & filename2)
                                stream.WriteTo(outstream)
                            End Using

                            Dim ccd As New ccData
                            If ccd IsNot Nothing Then
                                ' The upload is handed the path just written under Downloads.
                                ccd.UploadDocumentToCloud(_clientNo, _fileNo, importDocPath & filename2, _dataPaths.DatabasesPath)
                            End If

                        End If

                    End If

                End If

            Next

        End If

        ' The reload runs once, after every dropped file is handled, so the grid shows all new
        ' files together.
        LoadDocuments()

    End Sub

    ''' <summary>
    ''' Mirrors the documents grid drop with a few differences. The FileDrop branch checks clashes
    ''' against _myDocs and reloads both lists. The descriptor branch checks against _myEmails and
    ''' reloads only the e-mails.
    ''' </summary>
    Private Sub uxEmailsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxEmailsGrid.DragDrop

        Dim formats = e.Data.GetFormats().ToList

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then

            Dim fileName As String = HelperFunctions.ValidFileName(_fileNo)

            For Each fileLoc In DirectCast(e.Data.GetData(DataFormats.FileDrop), String())

                Dim newFilePath As String

                Dim importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\"
                If _docsInCloud Then importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\Downloads\"
                If Not Directory.Exists(importDocPath) Then Directory.CreateDirectory(importDocPath)

                newFilePath = Path.Combine(importDocPath, Path.GetFileName(fileLoc))

                If Not _docsInCloud Then
                    ' This is the same shell copy as in the documents grid drop, with the shell's
                    ' own overwrite prompt and cancellation.
                    FileIO.FileSystem.CopyFile(fileLoc, newFilePath, FileIO.UIOption.AllDialogs)
                Else
                    Dim myResult = DialogResult.Yes
                    ' Here the clash check in cloud mode looks at _myDocs, not _myEmails.
                    If _myDocs.Where(Function(d) d.Name = Path.GetFileName(newFilePath)).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                        myResult = MessageBox.Show(Me, Path.GetFileName(newFilePath) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If

                    If myResult = DialogResult.Yes Then
                        System.IO.File.Copy(fileLoc, newFilePath, True)
                        If System.IO.File.Exists(newFilePath) Then
                            Dim ccd As New ccData
                            If ccd IsNot Nothing Then
                                ccd.UploadDocumentToCloud(_clientNo, _fileNo, newFilePath, _dataPaths.DatabasesPath)
                            End If
                        End If

                    End If
                End If


            Next

            ' Both grids are reloaded after a FileDrop; the descriptor branch below reloads only
            ' the e-mails.
            LoadDocuments()
            LoadEmails()

        Else

            Dim fileName As String = HelperFunctions.ValidFileName(_fileNo)

            Dim dataObject As New OutlookDataObject(e.Data)

            Dim filesDescriptor() As String
            If e.Data.GetDataPresent("FileGroupDescriptor") Then
                filesDescriptor = DirectCast(dataObject.GetData("FileGroupDescriptor"), String())
            Else
                filesDescriptor = DirectCast(dataObject.GetData("FileGroupDescriptorW"), String())
            End If
            Dim fileContents As MemoryStream() = DirectCast(dataObject.GetData("FileContents"), MemoryStream())

            For fileNumber As Integer = 0 To filesDescriptor.Length - 1

                Dim filename2 = Path.GetFileName(filesDescriptor(fileNumber))
                If filesDescriptor(fileNumber) IsNot Nothing Then

                    Dim stream As MemoryStream = fileContents(fileNumber)

                    Dim importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\"
                    If _docsInCloud Then importDocPath = _dataPaths.ArchivedDocumentsPath & fileName & "\Downloads\"
                    If Not Directory.Exists(importDocPath) Then Directory.CreateDirectory(importDocPath)

                    Dim myResult = DialogResult.Yes

                    If Not _docsInCloud Then

                        If File.Exists(importDocPath & filename2) Then
                            myResult = MessageBox.Show(Me, filename2 & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If myResult = DialogResult.Yes Then
                            Using outstream As FileStream = File.Create(importDocPath & filename2)
                                stream.WriteTo(outstream)
                            End Using
                        End If

                    Else

                        ' In this branch the clash check looks at the e-mails list by exact Name.
                        If _myEmails.Where(Function(d) d.Name = filename2).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                            myResult = MessageBox.Show(Me, filename2 & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If myResult = DialogResult.Yes Then

                            Using outstream As FileStream = File.Create(importDocPath & filename2)
                                stream.WriteTo(outstream)
                            End Using

                            Dim ccd As New ccData
                            If ccd IsNot Nothing Then
                                ccd.UploadDocumentToCloud(_clientNo, _fileNo, importDocPath & filename2, _dataPaths.DatabasesPath)
                            End If

                        End If

                    End If

                End If

            Next

            ' Only the e-mails grid is reloaded after virtual files are dropped here.
            LoadEmails()

        End If

    End Sub

#End Region

#Region "Grid Menu Events"

    ''' <summary>
    ''' Serves both New buttons by opening the import folder in the shell. A configured path that no
    ''' longer exists is replaced by the Desktop folder plus a trailing backslash and saved to
    ''' viewerOptions.ImportPath. An empty setting opens the Desktop without changing any options.
    ''' </summary>
    Private Sub uxNewDocument_Click(sender As Object, e As EventArgs) Handles uxNewEmails.Click, uxNewDocument.Click

        If MainForm.uxImportPath.Text <> String.Empty Then
            If Not Directory.Exists(MainForm.uxImportPath.Text) Then
                MainForm.uxImportPath.Text = PathAddBackslash(System.Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
                MainForm.viewerOptions.ImportPath = MainForm.uxImportPath.Text
            End If
            Process.Start(MainForm.uxImportPath.Text)
        Else
            Process.Start(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
        End If

    End Sub

    Private Sub uxOpenDocument_Click(sender As Object, e As EventArgs) Handles uxOpenDocument.Click

        OpenSelectedDocuments(False)

    End Sub

    Private Sub uxPrintDocument_Click(sender As Object, e As EventArgs)

        ' The only difference from Open is the True argument passed to OpenSelectedDocuments.
        OpenSelectedDocuments(True)

    End Sub

    Private Sub uxRefreshList_Click(sender As Object, e As EventArgs) Handles uxRefreshList.Click

        ' The array order is client number, file number, DatabasesPath. The sync call finishes
        ' before LoadDocuments, so the reload runs after it.
        Dim strParams() As String = {_clientNo, _fileNo, _dataPaths.DatabasesPath}
        Dim ccd As New ccData
        ccd.UploadArchiveDocumentsSync(strParams, _ccMasterId, _clientId)

        LoadDocuments()

    End Sub

    Private Sub uxRenameDocument_Click(sender As Object, e As EventArgs) Handles uxRenameDocument.Click

        If uxDocsGrid.CurrentRow IsNot Nothing Then
            ' The flag is cleared first so that a flag left by an earlier double-click cannot make
            ' CellBeginEdit cancel this edit. Cell 0's edited value then goes through
            ' CellValidating as the new file name.
            _isDoubleClick = False
            uxDocsGrid.CurrentRow.Cells(0).BeginEdit()
        End If

    End Sub

    Private Sub uxDeleteDocument_Click(sender As Object, e As EventArgs) Handles uxDeleteDocument.Click

        ' With exactly one selected row, the prompt names the document from CurrentRow. Any other
        ' count, zero included, gets the generic prompt.
        If uxDocsGrid.SelectedRows.Count = 1 Then
            Dim myDoc = DirectCast(uxDocsGrid.CurrentRow.DataBoundItem, Documents)
            If MessageBox.Show(Me, "Delete " & myDoc.Name & "?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        Else
            If MessageBox.Show(Me, "Delete Selected Documents?", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Deleted items are gathered and removed from _myDocs only after the loop, so the bound
        ' list does not change while SelectedRows is being walked.
        Dim myDeleted As New List(Of Documents)

        For Each myRow In uxDocsGrid.SelectedRows

            Dim myDocType = DirectCast(myRow.DataBoundItem, Documents)

            If Not _docsInCloud Then

                ' Locally, only a file that still exists is deleted and counted. An entry whose
                ' file is already gone stays in the list.
                If File.Exists(myDocType.FullName) Then
                    File.Delete(myDocType.FullName)
                    myDeleted.Add(myDocType)
                End If

            Else

                Dim ccd As New ccData
                If ccd IsNot Nothing Then
                    ' In cloud mode a deletion counts only when DeleteDocument returns exactly the
                    ' string "true".
                    If ccd.DeleteDocument(_clientNo, myDocType.Id) = "true" Then
                        myDeleted.Add(myDocType)
                    End If
                End If

            End If

        Next

        For Each myDoc In myDeleted
            _myDocs.Remove(myDoc)
        Next

        ' The label is rebuilt from _myDocs after the removals, so it reflects only the deletions
        ' that succeeded.
        uxDocumentCount.Text = _myDocs.Count.ToString & " Total Documents"

    End Sub

    Private Sub uxDeleteEmail_Click(sender As Object, e As EventArgs) Handles uxDeleteEmail.Click

        ' AndAlso short-circuits, so the confirmation appears only when at least one row is
        ' selected.
        If uxEmailsGrid.SelectedRows IsNot Nothing AndAlso uxEmailsGrid.SelectedRows.Count > 0 AndAlso
             MessageBox.Show(Me, "Delete all selected emails? ", "Delete", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

            ' BeginUpdate and EndUpdate hold back repainting while rows are removed one by one.
            uxEmailsGrid.BeginUpdate()

            ' ToList takes a snapshot, because Rows.Remove changes SelectedRows during the loop.
            For Each row In uxEmailsGrid.SelectedRows.ToList

                Dim myEmails = TryCast(row.DataBoundItem, Documents)
                If myEmails IsNot Nothing Then
                    If Not _docsInCloud Then
                        If File.Exists(myEmails.FullName) Then
                            File.Delete(myEmails.FullName)
                            ' The row is taken out of the grid directly, and only after the file
                            ' delete succeeds.
                            uxEmailsGrid.Rows.Remove(row)
                        End If
                    Else
                        Dim ccd As New ccData
                        If ccd IsNot Nothing Then
                            If ccd.DeleteDocument(_clientNo, myEmails.Id) = "true" Then

                                uxEmailsGrid.Rows.Remove(row)
                            End If
                        End If
                    End If

                    ' The count label is rewritten after each row from _myEmails.Count.
                    uxEmailCount.Text = _myEmails.Count.ToString & " Total Emails"

                End If

            Next

            uxEmailsGrid.Refresh()
            uxEmailsGrid.EndUpdate()

        End If

    End Sub

    Private Sub uxDocsGrid_CellValidating(sender As Object, e As Telerik.WinControls.UI.CellValidatingEventArgs) Handles uxDocsGrid.CellValidating

        ' Runs only while a cell is being edited. A name with any invalid file-name character
        ' cancels without a message, which leaves the editor open.
        If uxDocsGrid.IsInEditMode Then

            If e.Value.ToString.IndexOfAny(Path.GetInvalidFileNameChars()) <> -1 Then
                e.Cancel = True
                Exit Sub
            End If

            Dim myDocs = DirectCast(e.Row.DataBoundItem, Documents)

            If myDocs IsNot Nothing Then

                Dim strNewName As String = e.Value.ToString.Trim
                ' An empty or blank name is ignored, so the file keeps its name.
                If strNewName <> String.Empty Then

                    'Add the original extension if the new name has none
                    If Path.GetExtension(strNewName) = String.Empty Then
                        ' For example, old value "report.pdf" with typed "summary" gives
                        ' "summary.pdf", while a typed "summary.txt" is kept as it is.
                        strNewName = strNewName & Path.GetExtension(e.OldValue)
                    End If

                    ' The comparison ignores case, so changing "Report.pdf" to "report.pdf" counts
                    ' as no change and nothing is renamed.
                    If String.Compare(myDocs.Name, strNewName, True) <> 0 Then

                        If Not _docsInCloud Then

                            If System.IO.File.Exists(myDocs.FullName) Then
                                ' The new path is made by replacing the document's Name inside
                                ' FullName. An existing file at that path cancels the edit with a
                                ' message.
                                Dim newFullName As String = myDocs.FullName.Replace(myDocs.Name, strNewName)
                                If System.IO.File.Exists(newFullName) Then
                                    MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                    e.Cancel = True
                                    Exit Sub
                                End If

                                ' After the Move, the bound object takes the new name, path and a
                                ' fresh ModifiedDate so the grid shows the renamed file. If the
                                ' source file is missing, nothing changes but the edit is still
                                ' accepted.
                                System.IO.File.Move(myDocs.FullName, newFullName)
                                myDocs.Name = strNewName
                                myDocs.DisplayText = strNewName
                                myDocs.FullName = newFullName
                                myDocs.ModifiedDate = Now
                            End If

                        Else

                            ' The cloud rename is tried only when no entry in _myDocs has the
                            ' exact new name. A False result from
                            ' UpdateTblDocumentChangeDocumentName cancels the edit and leaves the
                            ' object unchanged.
                            If _myDocs.Where(Function(d) d.Name = strNewName).Select(Function(d) d).SingleOrDefault Is Nothing Then
                                Dim ccd As New ccData
                                If ccd IsNot Nothing Then
                                    If Not ccd.UpdateTblDocumentChangeDocumentName(myDocs.Id, myDocs.Name, strNewName, _clientNo, _fileNo) Then
                                        e.Cancel = True
                                        Exit Sub
                                    Else
                                        Dim newFullName = myDocs.FullName.Replace(myDocs.Name, strNewName)
                                        myDocs.Name = strNewName
                                        myDocs.DisplayText = strNewName
                                        myDocs.FullName = newFullName
                                        myDocs.ModifiedDate = Now
                                    End If
                                End If
                            Else
                                MessageBox.Show(Me, "A file with the name you specified already exists.", "Already Exists")
                                e.Cancel = True
                                Exit Sub
                            End If

                        End If

                        ' Repaints the grid rows so the changed Name and DisplayText show.
                        uxDocsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)

                    End If

                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' A double-click opens the document and sets _isDoubleClick. The next edit attempt is
    ''' cancelled once and the flag cleared. If the grid starts no edit after the double-click, the
    ''' flag stays set and cancels the next real edit, except one started by Rename, which clears it.
    ''' </summary>
    Private Sub uxDocsGrid_CellBeginEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellCancelEventArgs) Handles uxDocsGrid.CellBeginEdit

        If _isDoubleClick Then
            _isDoubleClick = False
            e.Cancel = True
        End If

    End Sub

    Private Sub uxDocsGrid_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGrid.CellDoubleClick

        OpenSelectedDocuments(False)
        ' The flag is set after the documents are opened; CellBeginEdit reads it.
        _isDoubleClick = True

    End Sub

    Private Sub uxEmailsGrid_CellDoubleClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxEmailsGrid.CellDoubleClick

        OpenSelectedEmails()

    End Sub

    Private Sub uxDocsGrid_CellEndEdit(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGrid.CellEndEdit

        ' With On Error Resume Next, any failure below moves on to the next statement. A row with
        ' no Documents bound therefore skips quietly past the DisplayText update.
        On Error Resume Next
        If uxDocsGrid.CurrentRow IsNot Nothing Then
            uxDocsGrid.CurrentRow.EnsureVisible()
        End If

        Dim myDoc = TryCast(e.Row.DataBoundItem, Documents)
        ' DisplayText is reset from the file name in FullName. After a cancelled rename it shows
        ' the current name again, and after a successful one it matches the new name.
        myDoc.DisplayText = Path.GetFileName(myDoc.FullName)
        ' An Enter keystroke goes to whichever control has focus once editing ends.
        System.Windows.Forms.SendKeys.Send("{ENTER}")
        uxDocsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)

    End Sub

    Private Sub uxOpenEmail_Click(sender As Object, e As EventArgs) Handles uxOpenEmail.Click

        OpenSelectedEmails()

    End Sub

#End Region

#Region "PageView Events"

    Private Sub uxViewerPageView_PageRemoving(sender As Object, e As Telerik.WinControls.UI.RadPageViewCancelEventArgs) Handles uxViewerPageView.PageRemoving

        ' A page's text is the Name of the item it shows (its Tag holds a document's Id). Documents
        ' are searched first, then e-mails. SingleOrDefault throws if two items share a Name.
        Dim myDoc = _myDocs.Where(Function(d) d.Name = e.Page.Text).Select(Function(d) d).SingleOrDefault
        ' Clearing Opened removes the item's open marker, and the matching grid is repainted.
        ' E-mails are searched only when no document matches.
        If myDoc IsNot Nothing Then
            myDoc.Opened = String.Empty
            uxDocsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
        Else
            Dim myEmail = _myEmails.Where(Function(d) d.Name = e.Page.Text).Select(Function(d) d).SingleOrDefault
            If myEmail IsNot Nothing Then
                myEmail.Opened = String.Empty
                uxEmailsGrid.TableElement.Update(Telerik.WinControls.UI.GridUINotifyAction.StateChanged)
            End If
        End If

    End Sub

#End Region

#Region "Combine Documents"

    Private Sub uxCombineDocuments_Click(sender As Object, e As EventArgs) Handles uxCombineDocuments.Click

        ' Every viewer page is closed before the dialog opens.
        uxViewerPageView.Pages.Clear()

        Dim newName As String = String.Empty

        Using newForm As New CombineDocumentsForm
            newForm.ClientNo = _clientNo
            newForm.FileNo = _fileNo
            newForm.DataPath = _dataPaths
            newForm.DocsInCloud = _docsInCloud
            newForm.ShowDialog(Me)
            ' NewName is read whatever way the dialog closed. An empty value means there is no new
            ' document to select.
            newName = newForm.NewName
        End Using

        LoadDocuments()

        ' After the reload, the first row whose FullName exactly equals the returned name is
        ' selected and scrolled into view, and the search stops there.
        If newName <> String.Empty Then
            For Each row In uxDocsGrid.Rows
                If TryCast(row.DataBoundItem, Documents).FullName = newName Then
                    row.IsSelected = True
                    Dim gridtable As Telerik.WinControls.UI.GridTableElement = TryCast(uxDocsGrid.CurrentView, Telerik.WinControls.UI.GridTableElement)
                    If gridtable IsNot Nothing AndAlso row IsNot Nothing Then gridtable.ScrollToRow(row)
                    Exit For
                End If
            Next
        End If

    End Sub

#End Region

    Private Sub uxScanButton_Click(sender As Object, e As EventArgs) Handles uxScanButton.Click

        ' Follows the same dialog, reload and select pattern as Combine, except that the viewer
        ' pages are left open.
        Dim newName As String = String.Empty

        Using newForm As New ScanningForm
            newForm.DocsInCloud = _docsInCloud
            newForm.FileNo = _fileNo
            newForm.DataPath = _dataPaths
            newForm.ClientNo = _clientNo
            newForm.ShowDialog(Me)
            newName = newForm.NewName
        End Using

        LoadDocuments()

        ' A non-empty NewName selects the matching reloaded row by exact FullName and scrolls to
        ' it.
        If newName <> String.Empty Then
            For Each row In uxDocsGrid.Rows
                If TryCast(row.DataBoundItem, Documents).FullName = newName Then
                    row.IsSelected = True
                    Dim gridtable As Telerik.WinControls.UI.GridTableElement = TryCast(uxDocsGrid.CurrentView, Telerik.WinControls.UI.GridTableElement)
                    If gridtable IsNot Nothing AndAlso row IsNot Nothing Then gridtable.ScrollToRow(row)
                    Exit For
                End If
            Next
        End If

    End Sub

End Class
