' Drives the document and email grids of the file-number form: it opens the selected rows in a
' viewer, formats grid cells and rows, and accepts files dropped from Explorer or as shell virtual
' files (the FileGroupDescriptor and FileContents formats). When _docsInCloud is set, a document
' with a real id has its local copy deleted and downloaded again into the file's Downloads folder
' before it is shown. In that mode, dropped files are written to the Downloads folder and then
' passed to UploadDocumentToCloud. Otherwise dropped files go straight into the file's archive
' folder. Every drop ends with LoadDocuments or LoadEmails, so the duplicate checks against _docs
' and _emails rely on those lists matching the last load.
Imports System.ComponentModel
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Returns a new ccTotals with each of the fifteen fields listed here set to decimal zero,
    ''' which gives callers a known starting point before they accumulate charges; any field of
    ''' ccTotals not listed keeps its type default.
    ''' </summary>
    Public Function Initialize_ccTotals() As ccTotals
        Dim ccTotals As New ccTotals

        ccTotals.buyercharges = 0D
        ccTotals.sellercharges = 0D
        ccTotals.totalcharges = 0D
        ccTotals.grossBuyer = 0D
        ccTotals.grossSeller = 0D
        ccTotals.paidItemsBySeller = 0D
        ccTotals.paidItemsLessChecks = 0D
        ccTotals.unPaidItemsBySeller = 0D
        ccTotals.unPaidItemsLessChecks = 0D
        ccTotals.totalBuyer = 0D
        ccTotals.totalSeller = 0D
        ccTotals.cashFromToBorrower303 = 0D
        ccTotals.cashToFromSeller603 = 0D
        ccTotals.borrowerSettlementCharges = 0D
        ccTotals.borrowerPaymentsToOthers = 0D

        Return ccTotals
    End Function

    Private Sub OpenSelectedEmails()
        Try
            ' Nothing opens unless the file number is non-blank and both ids are nonzero. Any
            ' exception stops the loop, so rows after the failing one are not opened, and the
            ' message is shown instead of propagating.
            If _fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0 Then
                For Each item In uxEmailsGrid.SelectedRows
                    Dim doc As Documents = CType(item.DataBoundItem, Documents)
                    If doc IsNot Nothing Then
                        ' An id of "0" or empty means the row has no cloud copy, so the local file
                        ' is used as is. Otherwise the local file is deleted first so the viewer
                        ' always gets a fresh download rather than a stale copy.
                        If _docsInCloud AndAlso doc.id <> "0" AndAlso doc.id <> String.Empty Then
                            If IO.File.Exists(doc.fullName) Then
                                IO.File.Delete(doc.fullName)
                            End If
                            If Not IO.File.Exists(doc.fullName) Then
                                If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                                    IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                                End If
                                ' The download is given the document id, not doc.fullName; the
                                ' viewer below opens only if doc.fullName exists afterwards, so a
                                ' failed download leaves the row unopened without an error.
                                If IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                                    HelperFunctions.DownloadDocumentFromCloud(_fileNo, _clientId, _ccMasterId, _dataPath, creds, doc.id)
                                End If
                            End If
                        End If
                        If IO.File.Exists(doc.fullName) Then
                            ' The extension is upper-cased so any casing matches: "Reply.Msg"
                            ' gives ".MSG" and goes to EmailViewer with just the path, while
                            ' "scan.pdf" goes to DocumentViewer with the whole Documents object.
                            Dim ext As String = IO.Path.GetExtension(doc.name).ToUpper
                            If ext = ".EML" OrElse ext = ".MSG" Then
                                Dim EmailViewer As New EmailViewer(_fileNo, _docsInCloud, _clientNo, _dataPath, doc.fullName, _currentBranch)
                                EmailViewer.Show(Me)
                            Else
                                Dim docViewer As New DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPath, doc, _currentBranch.name, Nothing)
                                docViewer.Show(Me)
                            End If
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same cloud refresh as OpenSelectedEmails but has no Try block and no file-number or
    ''' id guard, so exceptions reach the caller. Every existing file opens in DocumentViewer
    ''' whatever its extension, and rows not bound to Documents are skipped by TryCast.
    ''' </summary>
    Private Sub OpenSelectedDocuments()
        For Each item In uxDocsGrid.SelectedRows
            Dim doc As Documents = TryCast(item.DataBoundItem, Documents)
            If doc IsNot Nothing Then
                If _docsInCloud AndAlso doc.id <> "0" AndAlso doc.id <> String.Empty Then
                    If IO.File.Exists(doc.fullName) Then
                        IO.File.Delete(doc.fullName)
                    End If
                    If Not IO.File.Exists(doc.fullName) Then
                        If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                            IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                        End If
                        If IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                            HelperFunctions.DownloadDocumentFromCloud(_fileNo, _clientId, _ccMasterId, _dataPath, creds, doc.id)
                        End If
                    End If
                End If
                If IO.File.Exists(doc.fullName) Then
                    Dim DocumentViewer As New DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPath, doc, _currentBranch.name, Nothing)
                    DocumentViewer.Show(Me)
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shared by the required-items and tracking grids. Column names decide the tooltip; any other
    ''' column keeps whatever tooltip it already has.
    ''' </summary>
    Private Sub uxFileRequiredItemsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFileRequiredItemsGridView.CellFormatting, uxFileTrackingGridView.CellFormatting
        If e.Column.Name = "Edit" Then
            CType(e.CellElement, RadItem).ToolTipText = "Edit"
        ElseIf e.Column.Name = "Finish" Then
            CType(e.CellElement, RadItem).ToolTipText = "Finish"
        ElseIf e.Column.Name = "Add" Then
            CType(e.CellElement, RadItem).ToolTipText = "Add"
        End If

        ' The exact type comparison, unlike TypeOf, leaves subclasses of GridCommandCellElement
        ' alone. When the first child button carries an image, its fill and border are collapsed
        ' so only the image shows as a flat icon.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim cellElement As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If cellElement IsNot Nothing AndAlso (CType(e.CellElement.Children(0), RadButtonElement)).Image IsNot Nothing Then
                cellElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cellElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses cell elements while scrolling, so every branch that does not set an icon
    ''' resets the three image properties locally; without the resets an icon drawn for a name cell
    ''' could reappear in another column or row.
    ''' </summary>
    Private Sub uxDocsGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocsGrid.CellFormatting
        If e.Column.Name = "View" Then
            CType(e.CellElement, RadItem).ToolTipText = "View"
        ElseIf e.Column.Name = "name" Then
            Dim doc As Documents = e.Row.DataBoundItem
            If doc IsNot Nothing Then
                ' GetExtension returns an empty string for a name without an extension, and the
                ' check below turns it into "." so it still has a usable key: "README" gives ".",
                ' while "deed.pdf" stays ".pdf". Each extension's system icon is fetched once and
                ' cached in ImageList1 under that key.
                Dim ext As String = IO.Path.GetExtension(doc.name)
                If ext.IndexOf(".") = -1 Then
                    ext = "." & ext
                End If
                If Not ImageList1.Images.ContainsKey(ext) Then
                    ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
                End If
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).Image = ImageList1.Images(ext)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
            Else
                ' A name cell whose row holds no Documents object (a new or empty row) is cleared
                ' the same way as cells in other columns.
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
                CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
            End If
        Else
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            CType(e.CellElement, Telerik.WinControls.UI.LightVisualElement).ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If

        ' Same icon-only treatment of image command buttons as in the handler for the other two
        ' grids.
        If e.CellElement.[GetType]() = GetType(GridCommandCellElement) Then
            Dim cellElement As GridCommandCellElement = DirectCast(e.CellElement, GridCommandCellElement)
            If cellElement IsNot Nothing AndAlso (CType(e.CellElement.Children(0), RadButtonElement)).Image IsNot Nothing Then
                cellElement.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                cellElement.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Critical items are drawn in red. Non-critical rows reset ForeColor locally because row
    ''' elements are recycled and might otherwise keep the red of an earlier row. Rows not bound to
    ''' CRITITEM are left unchanged.
    ''' </summary>
    Private Sub uxFileRequiredItemsGridView_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxFileRequiredItemsGridView.RowFormatting
        Dim _item As CRITITEM = TryCast(e.RowElement.RowInfo.DataBoundItem, CRITITEM)
        If _item IsNot Nothing Then
            If _item.ISCRITICAL Then
                e.RowElement.ForeColor = Color.Red
            Else
                e.RowElement.ResetValue(VisualElement.ForeColorProperty, ValueResetFlags.Local)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same red-for-critical rule as the required-items grid, applied to TRACKACT rows.
    ''' </summary>
    Private Sub uxFileTrackingGridView_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxFileTrackingGridView.RowFormatting
        Dim _item As TRACKACT = TryCast(e.RowElement.RowInfo.DataBoundItem, TRACKACT)
        If _item IsNot Nothing Then
            If _item.ISCRITICAL Then
                e.RowElement.ForeColor = Color.Red
            Else
                e.RowElement.ResetValue(VisualElement.ForeColorProperty, ValueResetFlags.Local)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raised by any command column in the documents grid. After the same cloud refresh as the open
    ''' methods, the viewer is opened whether or not doc.fullName exists, unlike
    ''' OpenSelectedDocuments, which checks first.
    ''' </summary>
    Private Sub uxDocsGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxDocsGrid.CommandCellClick
        Dim doc As Documents = TryCast(e.Row.DataBoundItem, Documents)
        If doc IsNot Nothing Then
            If _docsInCloud AndAlso doc.id <> "0" AndAlso doc.id <> String.Empty Then
                If IO.File.Exists(doc.fullName) Then
                    IO.File.Delete(doc.fullName)
                End If
                If Not IO.File.Exists(doc.fullName) Then
                    If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                        IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                    End If
                    If IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                        HelperFunctions.DownloadDocumentFromCloud(_fileNo, _clientId, _ccMasterId, _dataPath, creds, doc.id)
                    End If
                End If
            End If
            Dim DocumentViewer As New DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPath, doc, _currentBranch.name, Nothing)
            DocumentViewer.Show(Me)
        End If
    End Sub

#Region "UPLOAD AND DRAG DROPS"

    ''' <summary>
    ''' Copy is offered for real files and for virtual files; anything else gets None. Only the
    ''' first dropped path is tested, so a folder dragged first blocks the whole drop, while a
    ''' folder that is not first is let through.
    ''' </summary>
    Private Sub uxDocsGrid_DragEnter(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragEnter
        Dim allFormats = e.Data.GetFormats().ToList

        Dim effect As DragDropEffects = System.Windows.Forms.DragDropEffects.Copy
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            If IO.Directory.Exists(paths(0)) Then
                effect = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") OrElse e.Data.GetDataPresent("FileGroupDescriptorW") Then
            effect = DragDropEffects.Copy
        Else
            effect = DragDropEffects.None
        End If

        e.Effect = effect
    End Sub

    Private Sub uxDocsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragDrop
        Dim allFormats = e.Data.GetFormats().ToList

        ' Real files from the shell arrive as full paths; any other accepted drop is read below as
        ' virtual files.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each _path As String In paths
                ' Target folder is the file's archive folder, or its Downloads subfolder in cloud
                ' mode; e.g. _dataPath "D:\Tix\" and _fileNoValid "F100" give "D:\Tix\ARCHIVE
                ' DOCUMENTS\F100\Downloads\". _dataPath is concatenated directly, so it must end
                ' with a backslash.
                Dim _fullPath As String = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\"
                If _docsInCloud Then
                    _fullPath = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\" + "Downloads" & "\"
                End If
                If Not IO.Directory.Exists(_fullPath) Then
                    IO.Directory.CreateDirectory(_fullPath)
                End If

                Dim destFile As String = IO.Path.Combine(_fullPath, IO.Path.GetFileName(_path))
                If Not _docsInCloud Then
                    ' AllDialogs shows the Windows copy and overwrite dialogs. Cancelling a
                    ' dialog skips that file and the loop carries on with the rest.
                    My.Computer.FileSystem.CopyFile(_path, destFile,
                      Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                Else
                    ' In cloud mode the overwrite question is asked only when _docs already lists
                    ' the destination path. A file that is on disk but not in the list is
                    ' overwritten silently by File.Copy. SingleOrDefault throws if two entries
                    ' share the path.
                    Dim result As DialogResult = DialogResult.Yes
                    If _docs.Where(Function(d) d.fullName = destFile).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                        result = MessageBox.Show(Me, IO.Path.GetFileName(destFile) & " already exists. Overwrite?",
                                        "Already Exists",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If

                    If result = DialogResult.Yes Then
                        System.IO.File.Copy(_path, destFile, True)

                        ' Upload the File to the Cloud
                        If IO.File.Exists(destFile) Then
                            ' Uploaded only once the copy is in place, so the cloud receives the
                            ' file that was just copied.
                            UploadDocumentToCloud(destFile)
                        End If
                    End If
                End If
            Next

            ' Reloads once after all files, so the grid and _docs pick up the new entries.
            LoadDocuments()
        Else
            ' Virtual files carry names and contents separately. Entry i of filenames pairs with
            ' entry i of filestreams, and the ANSI descriptor is read when both descriptor formats
            ' are present.
            Dim dataObject = New OutlookDataObject(e.Data)
            Dim filenames As String()
            If e.Data.GetDataPresent("FileGroupDescriptor") Then
                filenames = CType(dataObject.GetData("FileGroupDescriptor"), String())
            Else
                filenames = CType(dataObject.GetData("FileGroupDescriptorW"), String())
            End If
            Dim filestreams As MemoryStream() = CType(dataObject.GetData("FileContents"), MemoryStream())
            For fileIndex As Integer = 0 To filenames.Length - 1
                If filenames(fileIndex) IsNot Nothing Then
                    ' GetFileName drops any folder part the descriptor carries, so every file
                    ' lands directly in the target folder.
                    Dim fileName As String = IO.Path.GetFileName(filenames(fileIndex))
                    Dim filestream As MemoryStream = filestreams(fileIndex)
                    Dim _fullPath As String = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\"
                    If _docsInCloud Then
                        _fullPath = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\" + "Downloads" & "\"
                    End If

                    If Not IO.Directory.Exists(_fullPath) Then
                        IO.Directory.CreateDirectory(_fullPath)
                    End If

                    Dim result As DialogResult = Windows.Forms.DialogResult.Yes
                    ' In the local case the overwrite check looks at the disk; in the cloud case
                    ' it looks at the loaded document list instead.
                    If Not _docsInCloud Then
                        ' When the documents are not in the cloud, the overwrite check looks at
                        ' the disk. In the cloud branch below, the check looks at the loaded document
                        ' list instead.
                        If IO.File.Exists(_fullPath + fileName) Then
                            result = MessageBox.Show(Me, fileName & " already exists. Overwrite?",
                                            "Already Exists",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        If result = Windows.Forms.DialogResult.Yes Then
                            ' File.Create truncates an existing file. WriteTo copies the whole
                            ' memory stream whatever its current position.
                            Using outputStream As FileStream = File.Create(_fullPath + fileName)
                                filestream.WriteTo(outputStream)
                            End Using
                        End If
                    Else
                        If _docs.Where(Function(d) d.fullName = _fullPath + fileName).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                            result = MessageBox.Show(Me, fileName & " already exists. Overwrite?",
                                            "Already Exists",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If result = Windows.Forms.DialogResult.Yes Then
                            Using outputStream As FileStream = File.Create(_fullPath + fileName)
                                filestream.WriteTo(outputStream)
                            End Using

                            ' The upload runs after the Using block has closed the file, so it
                            ' reads a complete file that is no longer open for writing.
                            UploadDocumentToCloud(_fullPath + fileName)
                        End If
                    End If
                End If
            Next

            LoadDocuments()
        End If
    End Sub

    ''' <summary>
    ''' Same acceptance rules as the documents grid: real files unless the first path is a folder,
    ''' plus virtual files.
    ''' </summary>
    Private Sub uxEmailsGrid_DragEnter(sender As Object, e As DragEventArgs) Handles uxEmailsGrid.DragEnter
        Dim allFormats = e.Data.GetFormats().ToList

        Dim effect As DragDropEffects = System.Windows.Forms.DragDropEffects.Copy
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            If IO.Directory.Exists(paths(0)) Then
                effect = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") OrElse e.Data.GetDataPresent("FileGroupDescriptorW") Then
            effect = DragDropEffects.Copy
        Else
            effect = DragDropEffects.None
        End If

        e.Effect = effect
    End Sub

    ''' <summary>
    ''' Mirrors the documents drop: files land in the same folders, but duplicates are checked
    ''' against _emails and the email list is reloaded afterwards.
    ''' </summary>
    Private Sub uxEmailsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxEmailsGrid.DragDrop
        Dim allFormats = e.Data.GetFormats().ToList

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim paths As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            For Each _path As String In paths
                Dim _fullPath As String = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\"
                If _docsInCloud Then
                    _fullPath = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\" + "Downloads" & "\"
                End If
                If Not IO.Directory.Exists(_fullPath) Then
                    IO.Directory.CreateDirectory(_fullPath)
                End If

                Dim destFile As String = IO.Path.Combine(_fullPath, IO.Path.GetFileName(_path))
                If Not _docsInCloud Then
                    My.Computer.FileSystem.CopyFile(_path, destFile,
                      Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                Else
                    Dim result As DialogResult = DialogResult.Yes
                    ' As with documents, the prompt appears only for paths already in _emails; an
                    ' unlisted file on disk is replaced without asking.
                    If _emails.Where(Function(d) d.fullName = destFile).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                        result = MessageBox.Show(Me, IO.Path.GetFileName(destFile) & " already exists. Overwrite?",
                                        "Already Exists",
                                        MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If

                    If result = DialogResult.Yes Then
                        System.IO.File.Copy(_path, destFile, True)

                        ' Upload the File to the Cloud
                        If IO.File.Exists(destFile) Then
                            UploadDocumentToCloud(destFile)
                        End If
                    End If
                End If
            Next

            LoadEmails()
        Else
            Dim dataObject = New OutlookDataObject(e.Data)
            Dim filenames As String()
            If e.Data.GetDataPresent("FileGroupDescriptor") Then
                filenames = CType(dataObject.GetData("FileGroupDescriptor"), String())
            Else
                filenames = CType(dataObject.GetData("FileGroupDescriptorW"), String())
            End If

            Dim filestreams As MemoryStream() = CType(dataObject.GetData("FileContents"), MemoryStream())
            For fileIndex As Integer = 0 To filenames.Length - 1
                If filenames(fileIndex) IsNot Nothing Then
                    Dim fileName As String = IO.Path.GetFileName(filenames(fileIndex))
                    Dim filestream As MemoryStream = filestreams(fileIndex)
                    Dim _fullPath As String = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\"
                    If _docsInCloud Then
                        _fullPath = _dataPath + "ARCHIVE DOCUMENTS\" + _fileNoValid + "\" + "Downloads" & "\"
                    End If

                    If Not IO.Directory.Exists(_fullPath) Then
                        IO.Directory.CreateDirectory(_fullPath)
                    End If

                    Dim result As DialogResult = Windows.Forms.DialogResult.Yes
                    If Not _docsInCloud Then
                        If IO.File.Exists(_fullPath + fileName) Then
                            result = MessageBox.Show(Me, fileName & " already exists. Overwrite?",
                                            "Already Exists",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        If result = Windows.Forms.DialogResult.Yes Then
                            Using outputStream As FileStream = File.Create(_fullPath + fileName)
                                filestream.WriteTo(outputStream)
                            End Using
                        End If
                    Else
                        If _emails.Where(Function(d) d.fullName = _fullPath + fileName).Select(Function(d) d).SingleOrDefault IsNot Nothing Then
                            result = MessageBox.Show(Me, fileName & " already exists. Overwrite?",
                                            "Already Exists",
                                            MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If

                        If result = Windows.Forms.DialogResult.Yes Then
                            Using outputStream As FileStream = File.Create(_fullPath + fileName)
                                filestream.WriteTo(outputStream)
                            End Using

                            ' Written and closed before the upload so the cloud copy is complete.
                            UploadDocumentToCloud(_fullPath + fileName)
                        End If
                    End If
                End If
            Next

            LoadEmails()
        End If
    End Sub
    ''' <summary>
    ''' Credentials are loaded from _dataPath on every call, separate from the creds field used by
    ''' the downloads. Missing credentials stop the call with a message. Without a non-blank file
    ''' number and nonzero ids nothing is uploaded and nothing is reported. Errors are shown, not
    ''' thrown, so a drop loop goes on with its next file.
    ''' </summary>
    Public Sub UploadDocumentToCloud(ByVal docName As String)
        Try
            Dim creds As welteTix.Models.Credentials.LinkCredentials = Classes.Credentials.GetLinkCredentials(_dataPath)
            If creds Is Nothing Then
                MessageBox.Show("Could not load Credentials.")
                Exit Sub
            End If
            If _fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0 Then
                HelperFunctions.UploadDocumentToCloud(_fileNo, _clientId, _ccMasterId, _dataPath, creds, docName, String.Empty, String.Empty, False)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

    Private Sub uxDocsGrid_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxDocsGrid.ViewCellFormatting
        ' Header cells are skipped because their value is the column caption, not a size.
        If e.Column.Name.ToLower = "filesize" AndAlso Not TypeOf e.CellElement Is GridHeaderCellElement Then
            ' CLng turns a Nothing value into 0, so empty sizes fall into the blank branch.
            ' Non-zero sizes get thousands grouping, e.g. 1234567 shows as "1,234,567" (separators
            ' depend on the current culture).
            Dim fileSize As Long = CLng(e.CellElement.Value)
            If fileSize = 0 Then
                CType(e.CellElement, RadItem).Text = String.Empty
            Else
                CType(e.CellElement, RadItem).Text = fileSize.ToString("N0")
            End If
        End If
    End Sub
End Class
