' Shows one stored e-mail inside a user control, reading it from an .eml file or converting it
' from another format. Recipients, subject and body go into labels and an embedded text control,
' and the attachments fill a tiled list view. The Load handler parses the message once, binds the
' attachment list to the atts field, and builds a shared context menu whose items open, archive,
' save, copy or select attachments. Every file action writes under _dataPath plus "ARCHIVE
' DOCUMENTS\" plus the sanitized file number, often in a Downloads subfolder, and names each saved
' file through AttachmentFileName. Resize and size-change handlers keep the address labels,
' attachment list and body images fitted to their panels.
Imports System.IO
Imports MailBee.Mime
Imports MailBee.Outlook
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports TXTextControl

Public Class EmailUserControl
    ''' <summary>
    ''' Base folder for all archive paths. It is joined to "ARCHIVE DOCUMENTS\" with no separator,
    ''' so it must end with a backslash for the paths to land inside it.
    ''' </summary>
    Private ReadOnly _dataPath As String = String.Empty
    Private ReadOnly _fileNo As String = String.Empty
    ''' <summary>
    ''' File number made usable as a folder name. Folder paths use this value, while the cloud
    ''' upload receives the raw _fileNo.
    ''' </summary>
    Private ReadOnly _fileNoValid As String = String.Empty
    Private ReadOnly _emailFile As String = String.Empty
    ''' <summary>
    ''' Chooses between saving into the archive folder itself (False) and saving into Downloads and
    ''' then uploading (True).
    ''' </summary>
    Private ReadOnly _docsInCloud As Boolean = False
    Private ReadOnly _clientNo As String = String.Empty
    ''' <summary>
    ''' Data source for the attachment list, filled once in Load with the attachments that were not
    ''' already written to disk.
    ''' </summary>
    Private atts As New List(Of Attachment)
    Private attsBee As New List(Of MailBee.Mime.Attachment)

    Public Sub New(clientNo As String, fileNo As String, dataPath As String, docsInCloud As String, emailFile As String)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _clientNo = clientNo
        _fileNo = fileNo
        ' Derived once here so every handler builds identical folder names.
        _fileNoValid = HelperFunctions.ValidFileName(_fileNo)
        _dataPath = dataPath
        ' The String argument is turned into a Boolean by Visual Basic's implicit conversion at
        ' this assignment.
        _docsInCloud = docsInCloud
        _emailFile = emailFile
    End Sub

    Private Sub EmailUserControl_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim uscCulture As Globalization.CultureInfo
        ' The en-US culture is applied to the whole editor content, then the caret is collapsed to
        ' the end so no text stays selected.
        uscCulture = Globalization.CultureInfo.GetCultureInfo("en-US")
        Me.uxEmail.SelectAll()
        Me.uxEmail.Selection.Culture = uscCulture
        Me.uxEmail.Select(uxEmail.Text.Length, 0)
        uxToAddress.AutoSize = True
        ' Minimum and maximum width both equal the panel width with height 0 (no height limit), so
        ' the AutoSize labels wrap long recipient lists and grow only downward.
        uxToAddress.MinimumSize = New Size(uxToAddressPanel.Width, 0)
        uxToAddress.MaximumSize = New Size(uxToAddressPanel.Width, 0)
        uxCcAddress.AutoSize = True
        uxCcAddress.MinimumSize = New Size(uxCcAddressPanel.Width, 0)
        uxCcAddress.MaximumSize = New Size(uxCcAddressPanel.Width, 0)
        uxBccAddress.AutoSize = True
        uxBccAddress.MinimumSize = New Size(uxBccAddressPanel.Width, 0)
        uxBccAddress.MaximumSize = New Size(uxBccAddressPanel.Width, 0)
        uxAttachments.MinimumSize = New Size(uxAttachmentsPanel.Width, 24)
        uxAttachments.AutoSize = True
        With uxAttachments
            .AllowColumnReorder = False
            .AllowColumnResize = False
            .AllowEdit = False
            .AllowRemove = False
            .AutoScroll = True
            .EnableKineticScrolling = False
            .SelectLastAddedItem = False
            ' Integer division fits about three tiles per row; for example, a 330-pixel panel
            ' gives 330 \ 3 - 10 = 100-pixel tiles.
            .ItemSize = New Size(uxAttachmentsPanel.Width \ 3 - 10, 40)
            .ItemSpacing = 1
            CType(.ListViewElement, LightVisualElement).DrawBorder = False
        End With

        Dim msg As New MailMessage()

        ' The extension test is case-insensitive. Any file that is not .eml is handed to MailBee's
        ' MsgConvert, which builds a MailMessage from an Outlook .msg file.
        If (Path.GetExtension(_emailFile).ToLower() = ".eml") Then
            msg.LoadMessage(_emailFile)
        Else
            msg = New MsgConvert("YOUR-MAILBEE-LICENSE-KEY").MsgToMailMessage(_emailFile)
        End If

        Dim toCollection As String = String.Empty
        ' Each address is followed by "; ", so a non-empty list ends with a trailing separator and
        ' an empty collection leaves the label blank.
        For Each eml As EmailAddress In msg.To
            toCollection = toCollection & eml.Email & "; "
        Next
        uxToAddress.Text = toCollection

        Dim ccCollection As String = String.Empty
        For Each eml As EmailAddress In msg.Cc
            ccCollection = ccCollection & eml.Email & "; "
        Next
        uxCcAddress.Text = ccCollection

        Dim bccCollection As String = String.Empty
        For Each eml As EmailAddress In msg.Bcc
            bccCollection = bccCollection & eml.Email & "; "
        Next
        uxBccAddress.Text = bccCollection

        uxSubject.Text = msg.Subject

        Dim outpath As String
        ' An HTML body is written to a file together with its related files, and the editor loads
        ' it from that path. A plain-text body is loaded straight from the string.
        If msg.BodyHtmlText <> String.Empty Then
            ' The working folder must be set before GetHtmlAndSaveRelatedFiles so the HTML and its
            ' related files are written under the temp folder.
            msg.Parser.WorkingFolder = Path.GetTempPath
            outpath = msg.GetHtmlAndSaveRelatedFiles(String.Empty, VirtualMappingType.NonVirtual, MessageFolderBehavior.UniqueInBaseFolder)
            uxEmail.Load(outpath, StringStreamType.HTMLFormat)
        Else
            uxEmail.Load(msg.BodyPlainText, StringStreamType.PlainText)
        End If

        ' Attachments that already have a SavedAs path, which includes related files saved with
        ' the HTML body above, are left out, so the list shows only the others.
        For Each att As MailBee.Mime.Attachment In msg.Attachments
            If (att.SavedAs = String.Empty) Then
                atts.Add(att)
            End If
        Next

        ' Binding happens after the list is complete. Tiles show each attachment's FileName, and
        ' DataBoundItem gives the Attachment back to the menu handlers.
        uxAttachments.DisplayMember = "FileName"
        uxAttachments.DataSource = atts

        ' One local variable is reused to build every menu item. Each handler is attached before
        ' the variable is replaced, so each item keeps its own handler.
        Dim uxOpenMenu As New RadMenuItem()
        With uxOpenMenu
            .Text = "Open"
            .Name = "uxOpenMenu"
        End With
        AddHandler uxOpenMenu.Click, AddressOf uxOpenMenu_Click
        context.Items.Add(uxOpenMenu)

        ' Save to TelteNex menu item
        context.Items.Add((New RadMenuSeparatorItem))
        uxOpenMenu = Nothing
        uxOpenMenu = New RadMenuItem()
        With uxOpenMenu
            .Text = "Save to TelteNex"
            .Name = "uxSaveTelteNexMenu"
        End With
        AddHandler uxOpenMenu.Click, AddressOf uxSaveTelteNexMenu_Click
        context.Items.Add(uxOpenMenu)

        context.Items.Add((New RadMenuSeparatorItem))
        uxOpenMenu = Nothing
        uxOpenMenu = New RadMenuItem()
        With uxOpenMenu
            .Text = "Save As"
            .Name = "uxSaveAsMenu"
        End With
        AddHandler uxOpenMenu.Click, AddressOf uxSaveAsMenu_Click
        context.Items.Add(uxOpenMenu)

        uxOpenMenu = Nothing
        uxOpenMenu = New RadMenuItem()
        With uxOpenMenu
            .Text = "Save All Attachments"
            .Name = "uxSaveAllMenu"
        End With
        AddHandler uxOpenMenu.Click, AddressOf uxSaveAllMenu_Click
        context.Items.Add(uxOpenMenu)

        context.Items.Add((New RadMenuSeparatorItem))
        uxOpenMenu = Nothing
        uxOpenMenu = New RadMenuItem()
        With uxOpenMenu
            .Text = "Copy"
            .Name = "uxCopyMenu"
        End With
        context.Items.Add(uxOpenMenu)
        AddHandler uxOpenMenu.Click, AddressOf uxCopyMenu_Click

        context.Items.Add((New RadMenuSeparatorItem))
        uxOpenMenu = Nothing
        uxOpenMenu = New RadMenuItem()
        With uxOpenMenu
            .Text = "Select All"
            .Name = "uxSelectAll"
        End With
        AddHandler uxOpenMenu.Click, AddressOf uxSelectAllMenu_Click
        context.Items.Add(uxOpenMenu)

    End Sub
    ''' <summary>
    ''' One context menu is shared by all attachment tiles; it is filled in Load and shown from
    ''' ItemMouseDown.
    ''' </summary>
    Dim context As New RadContextMenu
    Private Sub uxOpenMenu_Click(sender As Object, e As EventArgs)

        Try
            ' Each selected tile is saved into Downloads, overwriting any earlier copy, then
            ' launched with its shell-associated program. Tiles whose bound item is not an
            ' Attachment are skipped.
            For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
                Dim tmp As Object = itm.DataBoundItem
                Dim att As MailBee.Mime.Attachment = TryCast(tmp, MailBee.Mime.Attachment)
                If Not att Is Nothing Then
                    Dim attpath As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"
                    If Not Directory.Exists(attpath) Then
                        Directory.CreateDirectory(attpath)
                    End If
                    Dim attName As String = AttachmentFileName(att)
                    att.Save(attpath & "\" & attName, True)
                    ' The file is launched only if the save actually produced it.
                    If File.Exists(attpath & "\" & attName) Then
                        Process.Start(attpath & "\" & attName)
                    End If
                End If
            Next
        Catch ex As Exception
            ' Any failure ends the loop, so tiles after the failing one are not opened.
            MessageBox.Show(ex.Message, "Open Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub uxSaveTelteNexMenu_Click(sender As Object, e As EventArgs)

        Try
            For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
                Dim tmp As Object = itm.DataBoundItem
                Dim att As MailBee.Mime.Attachment = TryCast(tmp, MailBee.Mime.Attachment)
                If Not att Is Nothing Then
                    ' Local mode stores the attachment straight in the archive folder. Cloud mode
                    ' saves it to Downloads first, then uploads that local copy with the client
                    ' number and the unsanitized file number.
                    If Not _docsInCloud Then
                        Dim attpath As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid

                        If Not Directory.Exists(attpath) Then
                            Directory.CreateDirectory(attpath)
                        End If

                        att.Save(attpath & "\" & AttachmentFileName(att), True)
                    Else
                        Dim attpath As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"

                        If Not Directory.Exists(attpath) Then
                            Directory.CreateDirectory(attpath)
                        End If

                        att.Save(attpath & "\" & AttachmentFileName(att), True)

                        Dim tmpCcdata As New ccData
                        If Not tmpCcdata Is Nothing Then
                            tmpCcdata.UploadDocumentToCloud(_clientNo, _fileNo, attpath & "\" & AttachmentFileName(att), _dataPath)
                        End If

                    End If

                End If
            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save to TelteNex", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub uxSaveAsMenu_Click(sender As Object, e As EventArgs)

        Try
            ' Exactly one selection uses a file dialog preset to the attachment name. Zero or
            ' several selections fall through to a folder picker, which saves every selected tile
            ' under its sanitized name.
            If uxAttachments.SelectedItems.Count = 1 Then
                Dim att As MailBee.Mime.Attachment = TryCast(uxAttachments.SelectedItem.DataBoundItem, MailBee.Mime.Attachment)
                Using saveDlg As New SaveFileDialog
                    Dim ext As String = Path.GetExtension(att.Filename)
                    ' Builds a single-entry filter from the extension; for example, ".pdf" gives
                    ' "pdf file (*.pdf)|*.pdf".
                    Dim newFilter As String = ext.Replace(".", String.Empty) & " file (*" & ext & ")|*" & ext
                    saveDlg.Filter = newFilter
                    saveDlg.FilterIndex = 1
                    saveDlg.RestoreDirectory = True
                    saveDlg.Title = "Save Attachment to.."
                    ' The dialog starts in the folder the archive action would use, created first
                    ' so the dialog can open it.
                    If _docsInCloud Then
                        If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                            IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                        End If
                        saveDlg.InitialDirectory = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"
                    Else
                        If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid) Then
                            IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid)
                        End If
                        saveDlg.InitialDirectory = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid
                    End If
                    saveDlg.FileName = att.Filename
                    If saveDlg.ShowDialog() = DialogResult.OK Then
                        ' The path the user chose is used as typed, without AttachmentFileName,
                        ' and any existing file there is overwritten.
                        att.Save(saveDlg.FileName, True)
                    Else
                        Exit Sub
                    End If

                End Using
            Else
                Using saveDlg As New FolderBrowserDialog
                    saveDlg.Description = "Save Selected Attachments To.."
                    If _docsInCloud Then
                        If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                            IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                        End If
                        saveDlg.SelectedPath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"
                    Else
                        If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid) Then
                            IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid)
                        End If
                        saveDlg.SelectedPath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid
                    End If
                    saveDlg.ShowNewFolderButton = True
                    If saveDlg.ShowDialog() = DialogResult.OK Then
                        For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems

                            Dim att As MailBee.Mime.Attachment = TryCast(itm.DataBoundItem, MailBee.Mime.Attachment)
                            att.Save(saveDlg.SelectedPath & "\" & AttachmentFileName(att), True)

                        Next
                    End If
                End Using
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save As", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub uxSaveAllMenu_Click(sender As Object, e As EventArgs)
        Using saveDlg As New FolderBrowserDialog
            saveDlg.Description = "Save All Attachments To.."
            If _docsInCloud Then
                If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                    IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
                End If
                saveDlg.SelectedPath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"
            Else
                If Not IO.Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid) Then
                    IO.Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid)
                End If
                saveDlg.SelectedPath = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid
            End If
            saveDlg.ShowNewFolderButton = True
            If saveDlg.ShowDialog() = DialogResult.OK Then
                ' Walks every tile, not just the selection, so all listed attachments are written
                ' to the chosen folder.
                For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.Items

                    Dim att As MailBee.Mime.Attachment = TryCast(itm.DataBoundItem, MailBee.Mime.Attachment)
                    att.Save(saveDlg.SelectedPath & "\" & AttachmentFileName(att), True)

                Next
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Files are first extracted into Downloads because the clipboard file-drop format carries
    ''' paths, not data. Pasting in Explorer then copies those files.
    ''' </summary>
    Private Sub uxCopyMenu_Click(sender As Object, e As EventArgs)
        Dim extractedFiles As New List(Of String)
        For Each itm As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
            Dim att As MailBee.Mime.Attachment = TryCast(itm.DataBoundItem, MailBee.Mime.Attachment)
            If Not Directory.Exists(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads") Then
                Directory.CreateDirectory(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads")
            End If
            att.Save(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\" & AttachmentFileName(att), True)
            extractedFiles.Add(_dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads\" & AttachmentFileName(att))
        Next
        ' Nothing is put on the clipboard when no tile is selected, so its previous contents
        ' survive.
        If extractedFiles.Count > 0 Then
            Dim data As New DataObject(DataFormats.FileDrop, extractedFiles.ToArray)
            ' Passing True keeps the data on the clipboard after the application exits.
            Clipboard.SetDataObject(data, True)
        End If
    End Sub

    ''' <summary>
    ''' Turns an attachment's filename into one plain file name. Invalid path characters become "_"
    ''' first so Path.GetFileName can run; the directory part is then dropped, and invalid file-name
    ''' characters become "_". For example, "docs\q1:2.pdf" becomes "q1:2.pdf" and then "q1_2.pdf".
    ''' A null name, or one made only of dots and spaces such as "..", becomes "_".
    ''' </summary>
    Private Shared Function AttachmentFileName(att As MailBee.Mime.Attachment) As String
        Dim name As String = String.Join("_", If(att.Filename, String.Empty).Split(Path.GetInvalidPathChars()))
        name = Path.GetFileName(name)
        name = String.Join("_", name.Split(Path.GetInvalidFileNameChars()))
        If name.Trim("."c, " "c).Length = 0 Then
            name = "_"
        End If
        Return name
    End Function

    Private Sub uxSelectAllMenu_Click(sender As Object, e As EventArgs)

        ' Selects every bound tile in one call, so the later menu actions apply to all
        ' attachments.
        uxAttachments.Select(uxAttachments.Items.ToArray)

    End Sub

    ''' <summary>
    ''' Reapplies the Load-time width limits so the address labels and attachment list follow their
    ''' panels' new widths.
    ''' </summary>
    Private Sub EmailUserControl_Resize(sender As Object, e As EventArgs) Handles Me.Resize

        uxToAddress.MinimumSize = New Size(uxToAddressPanel.Width, 0)
        uxToAddress.MaximumSize = New Size(uxToAddressPanel.Width, 0)

        uxCcAddress.MinimumSize = New Size(uxCcAddressPanel.Width, 0)
        uxCcAddress.MaximumSize = New Size(uxCcAddressPanel.Width, 0)

        uxBccAddress.MinimumSize = New Size(uxBccAddressPanel.Width, 0)
        uxBccAddress.MaximumSize = New Size(uxBccAddressPanel.Width, 0)

        uxAttachments.MinimumSize = New Size(uxAttachmentsPanel.Width, 24)

    End Sub

    ''' <summary>
    ''' Double-click takes the same save-to-Downloads-and-launch path as the Open menu item, for the
    ''' single clicked tile.
    ''' </summary>
    Private Sub uxAttachments_ItemMouseDoubleClick(sender As Object, e As ListViewItemEventArgs) Handles uxAttachments.ItemMouseDoubleClick

        Try
            Dim tmp As Object = e.Item.DataBoundItem
            Dim att As MailBee.Mime.Attachment = TryCast(tmp, MailBee.Mime.Attachment)
            If Not att Is Nothing Then
                Dim attpath As String = _dataPath & "ARCHIVE DOCUMENTS\" & _fileNoValid & "\Downloads"
                If Not Directory.Exists(attpath) Then
                    Directory.CreateDirectory(attpath)
                End If
                Dim attName As String = AttachmentFileName(att)
                att.Save(attpath & "\" & attName, True)

                If File.Exists(attpath & "\" & attName) Then
                    Process.Start(attpath & "\" & attName)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub

    Private Sub uxAttachments_VisualItemFormatting(sender As Object, e As ListViewVisualItemEventArgs) Handles uxAttachments.VisualItemFormatting
        ' Icons are cached in ImageList1 by extension, so each file type's icon is fetched only
        ' once. For example, "report.pdf" uses the key ".pdf", and a name with no extension uses
        ' ".".
        Dim attExt As String = Path.GetExtension(e.VisualItem.Text)
        If attExt.IndexOf(".") = -1 Then attExt = "." & attExt
        If ImageList1.Images.ContainsKey(attExt) = False Then
            ImageList1.Images.Add(attExt, IconClass.GetSmallIconFromExtension(attExt).ToBitmap)
        End If
        CType(e.VisualItem, LightVisualElement).Image = ImageList1.Images(attExt)
        CType(e.VisualItem, LightVisualElement).ImageAlignment = ContentAlignment.MiddleLeft
        CType(e.VisualItem, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        CType(e.VisualItem, LightVisualElement).BorderBoxStyle = BorderBoxStyle.FourBorders
        ' Tile styling: a two-pixel light-blue border and five-pixel padding around the icon and
        ' text.
        e.VisualItem.BorderThickness = New Padding(2)
        CType(e.VisualItem, LightVisualElement).BorderColor = Color.FromArgb(156, 189, 232)
        e.VisualItem.Padding = New Padding(5)
    End Sub

    ''' <summary>
    ''' Scales down a newly created body image that is at least as wide as the editor, so it fits.
    ''' </summary>
    Private Sub uxEmail_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles uxEmail.ImageCreated
        Dim dpi As Integer
        Using g As Graphics = Me.uxEmail.CreateGraphics()
            ' TX Text Control sizes images in twips (1440 per inch), so 1440 / DpiX gives twips
            ' per pixel, which is 15 at 96 DPI. An image 18000 twips wide is then 1200 pixels, and
            ' in a 600-pixel editor it is scaled to 600 / 1200 * 100 = 50 percent on both axes,
            ' keeping its aspect ratio.
            dpi = 1440 / g.DpiX
        End Using

        If e.Image.Size.Width / dpi >= uxEmail.Width Then
            Dim zoomPercent = uxEmail.Width / (e.Image.Size.Width / dpi) * 100
            e.Image.VerticalScaling = zoomPercent
            e.Image.HorizontalScaling = zoomPercent
        End If

    End Sub

    ''' <summary>
    ''' Applies the same fit rule as ImageCreated to every image after the editor is resized. Images
    ''' narrower than the editor keep their current scaling.
    ''' </summary>
    Private Sub uxEmail_Resize(sender As Object, e As EventArgs) Handles uxEmail.Resize

        ' Skips the work when the editor has no image collection.
        If uxEmail.Images Is Nothing Then Exit Sub

        Dim dpi As Integer
        Using g As Graphics = Me.uxEmail.CreateGraphics()
            dpi = 1440 / g.DpiX
        End Using
        For Each image As TXTextControl.Image In uxEmail.Images

            If image.Size.Width / dpi >= uxEmail.Width Then
                Dim zoomPercent = uxEmail.Width / (image.Size.Width / dpi) * 100
                image.VerticalScaling = zoomPercent
                image.HorizontalScaling = zoomPercent
            End If
        Next

    End Sub

    Private Sub uxAttachments_ItemMouseDown(sender As Object, e As ListViewItemMouseEventArgs) Handles uxAttachments.ItemMouseDown

        ' A right-click on an unselected tile selects it before the menu opens, so the actions
        ' apply to the clicked tile. A right-click inside an existing selection keeps the whole
        ' selection.
        If e.OriginalEventArgs.Button = System.Windows.Forms.MouseButtons.Right Then

            If Not e.Item.Selected Then
                uxAttachments.SelectedItem = e.Item
            End If

            ' Coordinates are taken relative to the list view, which is passed as the menu's
            ' owner.
            context.Show(uxAttachments, e.OriginalEventArgs.X, e.OriginalEventArgs.Y)
        End If


    End Sub

    ''' <summary>
    ''' Lets the attachment list grow with its content up to 125 pixels, then caps it there so a
    ''' long list scrolls instead of pushing the layout down.
    ''' </summary>
    Private Sub uxSubject_SizeChanged(sender As Object, e As EventArgs) Handles uxSubject.SizeChanged
        uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 0)
        Dim uxAttHeigth As Integer
        uxAttHeigth = uxAttachments.Height

        ' At the 125-pixel cap, AutoSize is switched off and on to force a re-measure after the
        ' width reset above. The cap is put back only if the content still exceeds 120 pixels.
        If uxAttHeigth = 125 Then
            uxAttachments.AutoSize = False
            uxAttachments.AutoSize = True

            If uxAttachments.Height > 120 Then
                uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
            End If
            Exit Sub
        End If

        If uxAttachments.Height > 120 Then
            uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
            Exit Sub
        End If

    End Sub

End Class
