' Formats three Telerik grids on this control and handles files dropped onto the documents and
' emails grids, storing them in the file's archive folder and sending them up through a progress
' dialog when cloud storage is on. Cell and row formatting handlers set tooltips, date text,
' file-type icons, file-size text and red text for rows flagged ISCRITICAL. A drop passes through
' DragEnter, which picks the allowed effect, then DragDrop, which copies each item into
' ArchivedDocumentsPath plus _fileNoValid, using a Downloads subfolder when _docsInCloud is set,
' and in that mode calls UploadDocumentToCloud for each file before reloading the grid. Opening a
' document may first delete its local copy and fetch it again through DownloadDocumentFromCloud.
' Both cloud methods read the shared fields _fileNo, _clientId and _ccMasterId and run the
' transfer modally.
Imports System.ComponentModel
Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    Private Sub uxFileRequiredItemsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxFileRequiredItemsGridView.CellFormatting
        If (e.Column.Name = "Edit") Then
            e.CellElement.ToolTipText = "Edit"
        ElseIf (e.Column.Name = "Finish") Then
            e.CellElement.ToolTipText = "Finish"
        End If
        ' Command cells whose first child button carries an image lose their fill and border, so
        ' only the image shows; command cells without an image keep the normal button look. The
        ' check is an exact type match, so subclasses of GridCommandCellElement are not restyled.
        If e.CellElement.[GetType]() Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If cell IsNot Nothing Then
                If (DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    Private Sub uxFileTrackingGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxFileTrackingGridView.CellFormatting
        ' Only the start and end date columns get their text rewritten here; a cell with empty
        ' text is left blank rather than being converted.
        If e.Column.Name = "TACTSTDATE" Or e.Column.Name = "TACTNDDATE" Then
            If (e.CellElement.Value IsNot Nothing) Then
                If e.CellElement.Text <> String.Empty Then
                    ' The cell value is converted from Object to DateTime at run time; a value
                    ' that cannot convert throws here.
                    Dim dt As DateTime = e.CellElement.Value
                    ' Midnight is detected from the time of day, whatever the current culture.
                    ' A value at 00:00 then shows as MM/dd/yyyy, and one at 14:30 as
                    ' MM/dd/yyyy 02:30 PM.
                    If dt.TimeOfDay = TimeSpan.Zero Then
                        e.CellElement.Text = dt.ToString("MM/dd/yyyy")
                    Else
                        e.CellElement.Text = dt.ToString("MM/dd/yyyy hh:mm tt")
                    End If
                End If
            End If
        ElseIf (e.Column.Name = "Edit") Then
            e.CellElement.ToolTipText = "Edit"
        ElseIf (e.Column.Name = "Finish") Then
            e.CellElement.ToolTipText = "Finish"
        End If
        If e.CellElement.[GetType]() Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If cell IsNot Nothing Then
                If (DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The grid reuses cell elements across rows and columns, so the image settings are cleared
    ''' with ValueResetFlags.Local wherever no icon belongs; without that, an icon set for a name
    ''' cell could show in another cell.
    ''' </summary>
    Private Sub uxDocsGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocsGrid.CellFormatting
        If (e.Column.Name = "View") Then
            e.CellElement.ToolTipText = "View"
        ElseIf (e.Column.Name = "name") Then
            ' Only the name column gets an icon; the bound item must be a welteTix.Documents, and
            ' a row with no bound item falls to the reset branch.
            Dim doc = DirectCast(e.Row.DataBoundItem, welteTix.Documents)
            If (doc IsNot Nothing) Then
                ' Path.GetExtension keeps the dot, so "report.pdf" gives ".pdf" and passes through
                ' unchanged; a name with no extension gives an empty string, which becomes "." and
                ' shares one icon key with every other extensionless name.
                Dim extension = Path.GetExtension(doc.name)
                If extension.IndexOf(".") = -1 Then
                    extension = "." & extension
                End If
                ' Icons are cached in the main form's image list under the extension key, so the
                ' icon lookup from the extension runs once per extension and later cells reuse the
                ' stored bitmap.
                If Not MainForm1.ImageList1.Images.ContainsKey(extension) Then
                    MainForm1.ImageList1.Images.Add(extension, welteTix.IconClass.GetSmallIconFromExtension(extension).ToBitmap())
                End If
                e.CellElement.Image = MainForm1.ImageList1.Images(extension)
                e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
                e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
            Else
                e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
                e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
            End If
        Else
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
        If e.CellElement.[GetType]() Is GetType(Telerik.WinControls.UI.GridCommandCellElement) Then
            Dim cell As Telerik.WinControls.UI.GridCommandCellElement = DirectCast(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement)
            If cell IsNot Nothing Then
                If (DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing) Then
                    cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rows whose CRITITEM is marked critical turn red; others drop any local fore color so a
    ''' recycled row element does not stay red. Rows bound to anything else are left as they are.
    ''' </summary>
    Private Sub uxFileRequiredItemsGridView_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxFileRequiredItemsGridView.RowFormatting
        Dim item = TryCast(e.RowElement.RowInfo.DataBoundItem, CRITITEM)
        If item IsNot Nothing Then
            If item.ISCRITICAL Then
                e.RowElement.ForeColor = System.Drawing.Color.Red
            Else
                e.RowElement.ResetValue(Telerik.WinControls.VisualElement.ForeColorProperty, ValueResetFlags.Local)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the required-items grid, applied to TRACKACT rows.
    ''' </summary>
    Private Sub uxFileTrackingGridView_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxFileTrackingGridView.RowFormatting
        Dim item = TryCast(e.RowElement.RowInfo.DataBoundItem, TRACKACT)
        If item IsNot Nothing Then
            If item.ISCRITICAL Then
                e.RowElement.ForeColor = System.Drawing.Color.Red
            Else
                e.RowElement.ResetValue(Telerik.WinControls.VisualElement.ForeColorProperty, ValueResetFlags.Local)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any command cell click in the documents grid opens the viewer for that row's document.
    ''' </summary>
    Private Sub uxDocsGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocsGrid.CommandCellClick
        Dim doc = TryCast(e.Row.DataBoundItem, welteTix.Documents)
        If (doc IsNot Nothing) Then
            ' In cloud mode, a document with a real id (not "0" and not empty) is always fetched
            ' fresh: the local copy is removed first and then downloaded again, so the viewer
            ' shows the stored version.
            If _docsInCloud Then
                If (doc.id <> "0" AndAlso doc.id <> String.Empty) Then
                    If (File.Exists(doc.fullName)) Then
                        'delete file or a copy will be saved in form2
                        File.Delete(doc.fullName)
                    End If
                    ' The download runs only once the local file is gone and the Downloads folder
                    ' exists; if the delete or folder creation fails, an exception leaves the
                    ' handler before the viewer opens.
                    If (File.Exists(doc.fullName) = False) Then
                        If (Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads") = False) Then
                            Directory.CreateDirectory(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads")
                        End If
                        If (Directory.Exists(_dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads")) Then
                            DownloadDocumentFromCloud(doc)
                        End If
                    End If
                End If
            End If
            ' The viewer opens whether or not a download took place, and is shown modeless with
            ' this control as owner.
            Dim theform2 As New welteTix.DocumentViewer(_fileNo, _docsInCloud, _clientNo, _dataPaths.DatabasesPath, doc, MainForm1.branchCurrent.name, Nothing)
            theform2.Show(Me)
        End If
    End Sub

    ''' <summary>
    ''' Downloads one document into the folder holding doc.fullName, with a trailing backslash
    ''' added; for example "C:\Arch\123\Downloads\a.pdf" gives an archive path of
    ''' "C:\Arch\123\Downloads\".
    ''' </summary>
    Public Sub DownloadDocumentFromCloud(doc As welteTix.Documents)
        Try
            ' Without a file number and nonzero client and master ids nothing happens and no
            ' message is shown; credentials are only loaded once this passes.
            If (_fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0) Then
                Dim creds As welteTix.Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)
                If creds Is Nothing Then
                    MessageBox.Show("Could not load Credentials.")
                    Return
                End If
                ' ShowDialog blocks until the progress form closes, so the file is in place, or
                ' the attempt has ended, when the caller goes on to open the viewer; Using
                ' disposes the form afterwards.
                Using frmProgress = New UploadDownloadProgressForm
                    frmProgress.creds = creds
                    frmProgress.clientNo = _clientNo
                    frmProgress.fileNo = _fileNo
                    frmProgress.docId = doc.id
                    frmProgress.archivePath = Path.GetDirectoryName(doc.fullName) & "\"
                    frmProgress.ccMasterId = _ccMasterId
                    frmProgress.clientId = _clientId
                    frmProgress.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The effect set here decides whether DragDrop fires at all; None refuses the drop.
    ''' </summary>
    Private Sub uxDocsGrid_DragEnter(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragEnter
        Dim formats As List(Of String) = e.Data.GetFormats.ToList

        Dim dde As DragDropEffects = DragDropEffects.Copy

        ' Plain file drops are accepted unless the first path is a folder; only the first path is
        ' checked, so a folder further down the list is still dropped and then skipped one by one
        ' in DragDrop.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then 'files from explorer
            Dim filePaths As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            If (Directory.Exists(filePaths(0))) Then
                dde = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") OrElse e.Data.GetDataPresent("FileGroupDescriptorW") Then 'from outlook
            dde = DragDropEffects.Copy
        Else
            dde = DragDropEffects.None
        End If
        e.Effect = dde
    End Sub

    Private Sub uxDocsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxDocsGrid.DragDrop
        Dim formats As List(Of String) = e.Data.GetFormats.ToList
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then 'files from explorer
            Dim filePaths As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            For Each fp As String In filePaths
                ' Folders are skipped item by item, so a mixed drop still copies its files.
                If Directory.Exists(fp) Then Continue For
                ' Local mode stores directly in the file's archive folder; cloud mode stages
                ' copies in its Downloads subfolder, which is created if missing before each copy.
                Dim finalArchivePath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\"
                If (_docsInCloud) Then
                    finalArchivePath = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads\"
                End If
                If Not Directory.Exists(finalArchivePath) Then
                    Directory.CreateDirectory(finalArchivePath)
                End If
                Dim docNew As String = Path.Combine(finalArchivePath, Path.GetFileName(fp))
                If (_docsInCloud = False) Then
                    ' CopyFile with AllDialogs shows the shell's own progress and overwrite
                    ' prompts, and DoNothing makes a cancel return quietly instead of throwing.
                    My.Computer.FileSystem.CopyFile(fp, docNew, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                Else
                    Dim copyDocument As DialogResult = Windows.Forms.DialogResult.Yes
                    ' In cloud mode the duplicate check is against the loaded _docs list by exact
                    ' full path, not against the disk, so the overwrite question appears only for
                    ' documents already listed.
                    If (_docs.Where(Function(d) d.fullName.Equals(docNew)).Select(Function(d) d).SingleOrDefault IsNot Nothing) Then
                        copyDocument = MessageBox.Show(Me, Path.GetFileName(docNew) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If (copyDocument = DialogResult.Yes) Then
                        ' Overwrite is forced here because the user has already agreed, and the
                        ' upload starts only once the staged copy exists.
                        File.Copy(fp, docNew, True)
                        If File.Exists(docNew) Then
                            UploadDocumentToCloud(docNew)
                        End If
                    End If
                End If
            Next
            ' The documents grid is reloaded once, after all dropped files are handled.
            LoadDocuments()
        Else 'from outlook
            ' Virtual files come as two parallel arrays, names and in-memory contents, matched by
            ' index ix.
            Dim dataObject As New welteTix.OutlookDataObject(e.Data)
            Dim filenames As String()
            ' The ANSI descriptor is read when present; otherwise the Unicode one is used.
            If (e.Data.GetDataPresent("FileGroupDescriptor")) Then 'outlook2003 and earlier
                filenames = dataObject.GetData("FileGroupDescriptor")
            Else 'outlook2007 and later
                filenames = dataObject.GetData("FileGroupDescriptorW")
            End If
            Dim filestreams As MemoryStream() = dataObject.GetData("FileContents")

            For ix As Integer = 0 To filenames.Length - 1
                If (filenames(ix) IsNot Nothing) Then
                    ' GetFileName keeps only the last part of the descriptor name, so the file is
                    ' always written directly inside finalArchivePath.
                    Dim filename As String = Path.GetFileName(filenames(ix))
                    Dim FileMemoryItem As MemoryStream = filestreams(ix)

                    Dim finalArchivePath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\"
                    If (_docsInCloud) Then
                        finalArchivePath = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads\"
                    End If
                    If (Directory.Exists(finalArchivePath) = False) Then
                        Directory.CreateDirectory(finalArchivePath)
                    End If
                    Dim copyDocument As DialogResult = Windows.Forms.DialogResult.Yes

                    If _docsInCloud = False Then
                        ' Local mode checks the disk for an existing file; cloud mode instead
                        ' checks the loaded _emails list by name.
                        If (File.Exists(finalArchivePath & filename)) Then
                            copyDocument = MessageBox.Show(Me, filename & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        If copyDocument = Windows.Forms.DialogResult.Yes Then
                            ' File.Create truncates any existing file, and MemoryStream.WriteTo
                            ' writes the whole buffer whatever the stream's current position.
                            Using outstream As FileStream = File.Create(finalArchivePath & filename)
                                FileMemoryItem.WriteTo(outstream)
                            End Using
                        End If
                    Else
                        If (_emails.Where(Function(d) d.name.Equals(filename)).Select(Function(d) d).SingleOrDefault IsNot Nothing) Then
                            copyDocument = MessageBox.Show(Me, filename & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        ' MsgBoxResult.Yes and DialogResult.Yes share the value 6, so this matches
                        ' a Yes answer or the default when no question was asked.
                        If (copyDocument = MsgBoxResult.Yes) Then
                            Using outstream As FileStream = File.Create(finalArchivePath & filename)
                                FileMemoryItem.WriteTo(outstream)
                            End Using
                            UploadDocumentToCloud(finalArchivePath & filename)
                        End If
                    End If
                End If
            Next
            ' The emails grid is reloaded once after every descriptor entry has been processed.
            LoadEmails()
        End If
    End Sub


    ''' <summary>
    ''' Same acceptance rules as the documents grid: files unless the first path is a folder,
    ''' descriptor-based virtual files, nothing else.
    ''' </summary>
    Private Sub uxEmailsGrid_DragEnter(sender As Object, e As DragEventArgs) Handles uxEmailsGrid.DragEnter
        Dim formats As List(Of String) = e.Data.GetFormats.ToList

        Dim dde As DragDropEffects = DragDropEffects.Copy

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then 'files from explorer
            Dim filePaths As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            If (Directory.Exists(filePaths(0))) Then
                dde = DragDropEffects.None
            End If
        ElseIf e.Data.GetDataPresent("FileGroupDescriptor") OrElse e.Data.GetDataPresent("FileGroupDescriptorW") Then 'from outlook
            dde = DragDropEffects.Copy
        Else
            dde = DragDropEffects.None
        End If
        e.Effect = dde
    End Sub

    ''' <summary>
    ''' Same handling as the documents grid drop; plain files end with LoadDocuments and virtual
    ''' files with LoadEmails.
    ''' </summary>
    Private Sub uxEmailsGrid_DragDrop(sender As Object, e As DragEventArgs) Handles uxEmailsGrid.DragDrop
        Dim formats As List(Of String) = e.Data.GetFormats.ToList

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then 'files from explorer
            Dim filePaths As String() = DirectCast(e.Data.GetData(DataFormats.FileDrop), String())
            For Each fp As String In filePaths
                If Directory.Exists(fp) Then Continue For
                Dim finalArchivePath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\"
                If (_docsInCloud) Then
                    finalArchivePath = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads\"
                End If
                If Not Directory.Exists(finalArchivePath) Then
                    Directory.CreateDirectory(finalArchivePath)
                End If
                Dim docNew As String = Path.Combine(finalArchivePath, Path.GetFileName(fp))
                If (_docsInCloud = False) Then
                    My.Computer.FileSystem.CopyFile(fp, docNew, Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
                Else
                    Dim copyDocument As DialogResult = Windows.Forms.DialogResult.Yes
                    If (_docs.Where(Function(d) d.fullName.Equals(docNew)).Select(Function(d) d).SingleOrDefault IsNot Nothing) Then
                        copyDocument = MessageBox.Show(Me, Path.GetFileName(docNew) & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    End If
                    If (copyDocument = DialogResult.Yes) Then
                        File.Copy(fp, docNew, True)
                        If File.Exists(docNew) Then
                            UploadDocumentToCloud(docNew)
                        End If
                    End If
                End If
            Next
            LoadDocuments()
        Else 'from outlook
            Dim dataObject As New welteTix.OutlookDataObject(e.Data)
            Dim filenames As String()
            If (e.Data.GetDataPresent("FileGroupDescriptor")) Then 'outlook2003 and earlier
                filenames = dataObject.GetData("FileGroupDescriptor")
            Else 'outlook2007 and later
                filenames = dataObject.GetData("FileGroupDescriptorW")
            End If
            Dim filestreams As MemoryStream() = dataObject.GetData("FileContents")

            For ix As Integer = 0 To filenames.Length - 1
                If (filenames(ix) IsNot Nothing) Then
                    Dim filename As String = Path.GetFileName(filenames(ix))
                    Dim FileMemoryItem As MemoryStream = filestreams(ix)

                    Dim finalArchivePath As String = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\"
                    If (_docsInCloud) Then
                        finalArchivePath = _dataPaths.ArchivedDocumentsPath & _fileNoValid & "\Downloads\"
                    End If
                    If (Directory.Exists(finalArchivePath) = False) Then
                        Directory.CreateDirectory(finalArchivePath)
                    End If
                    Dim copyDocument As DialogResult = Windows.Forms.DialogResult.Yes

                    If _docsInCloud = False Then
                        If (File.Exists(finalArchivePath & filename)) Then
                            copyDocument = MessageBox.Show(Me, filename & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        If copyDocument = Windows.Forms.DialogResult.Yes Then
                            Using outstream As FileStream = File.Create(finalArchivePath & filename)
                                FileMemoryItem.WriteTo(outstream)
                            End Using
                        End If
                    Else
                        If (_emails.Where(Function(d) d.name.Equals(filename)).Select(Function(d) d).SingleOrDefault IsNot Nothing) Then
                            copyDocument = MessageBox.Show(Me, filename & " already exists. Overwrite?", "Already Exists", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                        End If
                        If (copyDocument = MsgBoxResult.Yes) Then
                            Using outstream As FileStream = File.Create(finalArchivePath & filename)
                                FileMemoryItem.WriteTo(outstream)
                            End Using
                            UploadDocumentToCloud(finalArchivePath & filename)
                        End If
                    End If
                End If
            Next
            LoadEmails()
        End If
    End Sub


    ''' <summary>
    ''' Uploads one local file by full path through the modal progress form. Credentials are loaded
    ''' before the file number and id check, so a missing-credentials message can appear even when
    ''' the upload would be skipped; exceptions are shown and swallowed.
    ''' </summary>
    Public Sub UploadDocumentToCloud(docName As String)
        Try
            Dim creds As welteTix.Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)
            If creds Is Nothing Then
                MessageBox.Show("Could not load Credentials.")
                Return
            End If
            If (_fileNo.Trim <> String.Empty AndAlso _clientId <> 0 AndAlso _ccMasterId <> 0) Then
                Using frmProgress = New UploadDownloadProgressForm
                    frmProgress.creds = creds
                    frmProgress.clientNo = _clientNo
                    frmProgress.fileNo = _fileNo
                    frmProgress.uploadDocumentFullName = docName
                    frmProgress.ccMasterId = _ccMasterId
                    frmProgress.clientId = _clientId
                    frmProgress.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub uxDocsGrid_ViewCellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxDocsGrid.ViewCellFormatting
        ' Header cells are excluded so the column title is not converted to a number.
        If e.Column.Name.ToLower = "filesize" AndAlso Not TypeOf e.CellElement Is GridHeaderCellElement Then
            ' CLng turns an empty value into 0, which shows as a blank cell; any other size uses
            ' N0, so 1234567 shows as "1,234,567" under a culture that groups with commas.
            Dim fileSize As Int64 = CLng(e.CellElement.Value)
            If (fileSize = 0) Then
                e.CellElement.Text = String.Empty
            Else
                e.CellElement.Text = fileSize.ToString("N0")
            End If
        End If
    End Sub

    Private Sub uxFileTrackingGridView_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFileTrackingGridView.ViewCellFormatting
        Dim cn As String = e.Column.Name
        ' Unlike the CellFormatting handler, this one also covers TACTEDDATE and always includes
        ' the time, so a midnight value shows as "MM/dd/yyyy 12:00 AM".
        If cn = "TACTSTDATE" OrElse cn = "TACTNDDATE" OrElse cn = "TACTEDDATE" Then
            ' Header cells and empty values are skipped, so CDate only sees non-empty data values.
            If Not TypeOf e.CellElement Is GridHeaderCellElement AndAlso e.CellElement.Value IsNot Nothing AndAlso e.CellElement.Value.ToString <> String.Empty Then
                e.CellElement.Text = CDate(e.CellElement.Value).ToString("MM/dd/yyyy hh:mm tt")
            End If
        End If
    End Sub

End Class
