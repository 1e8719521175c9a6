' Shows one saved email (an .eml file, or any other file converted as an Outlook message) in a
' read-only viewer, and lets the user open, save, upload or copy its attachments. The host must
' set the public fields before the control loads, because the Load handler reads EmailFile and the
' menu and double-click handlers build every target path from DataPath, FileNo and DocsInCloud.
' Load parses the message once, fills the address labels, subject and body, and binds the
' remaining attachments to the list. It also builds the shared context menu, whose items route to
' the click handlers below. The resize and formatting handlers only keep the layout and icons in
' step with the panel widths.
Imports System.IO
Imports welteTix
Imports Telerik.WinControls

Public Class EmailUserControl
    Public DataPath As DataPaths = Nothing
    Public FileNo As String = String.Empty
    ''' <summary>
    ''' Full path of the message to show; it is read only once, in Load.
    ''' </summary>
    Public EmailFile As String = String.Empty
    ''' <summary>
    ''' Picks the local archive folder (False) or the Downloads subfolder plus an upload step (True)
    ''' in the save handlers.
    ''' </summary>
    Public DocsInCloud As Boolean = False
    ''' <summary>
    ''' Only passed along to the cloud upload call.
    ''' </summary>
    Public ClientNo As String = String.Empty

    ''' <summary>
    ''' Data source of uxAttachments, filled once in Load; the list items expose these objects
    ''' through DataBoundItem.
    ''' </summary>
    Dim atts As List(Of MailBee.Mime.Attachment) = New List(Of MailBee.Mime.Attachment)
    Dim attsBee As List(Of MailBee.Mime.Attachment) = New List(Of MailBee.Mime.Attachment)
    ''' <summary>
    ''' One menu instance, filled in Load and shown by the right-click handler for every attachment
    ''' item.
    ''' </summary>
    Dim context As New Telerik.WinControls.UI.RadContextMenu

    Private Sub EmailUserControl_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Sets the text culture of the whole viewer content, then puts the caret back at the end
        ' so nothing stays selected.
        Dim language As System.Globalization.CultureInfo = System.Globalization.CultureInfo.GetCultureInfo("en-US")

        uxEmail.SelectAll()
        uxEmail.Selection.Culture = language
        uxEmail.Select(uxEmail.Text.Length, 0)

        ' A zero maximum height means no height limit, so each address label wraps at the panel
        ' width and grows downward as needed; Resize keeps these widths in step.
        uxToAddress.AutoSize = True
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
            ' Fits about three items per row; for example a 600-pixel panel gives items 600 \ 3 -
            ' 10 = 190 pixels wide.
            .ItemSize = New Size((uxAttachmentsPanel.Width \ 3) - 10, 40)
            .ItemSpacing = 1
            .ListViewElement.DrawBorder = False
        End With

        Dim msg As New MailBee.Mime.MailMessage
        ' The extension test ignores case, so ".EML" also loads directly; every other extension
        ' goes through the MSG converter, which replaces msg entirely.
        If Path.GetExtension(EmailFile).ToLower = ".eml" Then
            msg.LoadMessage(EmailFile)
        Else
            Dim fileConvert As New MailBee.Outlook.MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
            msg = fileConvert.MsgToMailMessage(EmailFile)
        End If


        Dim toAddress As String = String.Empty
        ' Each address gets a trailing "; ", so two recipients give "a@x; b@y; " and an empty To
        ' list leaves the label blank. Cc and Bcc below follow the same rule.
        For Each ema As MailBee.Mime.EmailAddress In msg.To
            toAddress &= ema.Email & "; "
        Next
        uxToAddress.Text = toAddress

        Dim CcAddress As String = String.Empty
        For Each ema As MailBee.Mime.EmailAddress In msg.Cc
            CcAddress &= ema.Email & "; "
        Next
        uxCcAddress.Text = CcAddress

        Dim BccAddress As String = String.Empty
        For Each ema As MailBee.Mime.EmailAddress In msg.Bcc
            BccAddress &= ema.Email & "; "
        Next
        uxBccAddress.Text = BccAddress

        uxSubject.Text = msg.Subject

        ' HTML is preferred over plain text whenever the message has any HTML body.
        If msg.BodyHtmlText <> String.Empty Then
            ' Related files such as inline images are written into the temp folder, and the
            ' returned HTML points at them so the viewer can show them.
            msg.Parser.WorkingFolder = System.IO.Path.GetTempPath
            Dim htmlString As String = msg.GetHtmlAndSaveRelatedFiles(String.Empty, MailBee.Mime.VirtualMappingType.NonVirtual, MailBee.Mime.MessageFolderBehavior.UniqueInBaseFolder)
            uxEmail.Load(htmlString, TXTextControl.StringStreamType.HTMLFormat)
        Else
            uxEmail.Load(msg.BodyPlainText, TXTextControl.StringStreamType.PlainText)
        End If

        For Each att As MailBee.Mime.Attachment In msg.Attachments
            ' Attachments that already carry a SavedAs path were written out for the HTML body
            ' above, so they are kept out of the list; the rest are shown as real attachments.
            If att.SavedAs = String.Empty Then
                atts.Add(att)
            End If
        Next

        ' The list shows each attachment's FileName, and VisualItemFormatting later reads that
        ' same text to pick an icon.
        uxAttachments.DisplayMember = "FileName"
        uxAttachments.DataSource = atts

        Dim menuItem As New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Open"
            .Name = "uxOpenMenu"
            AddHandler .Click, AddressOf uxOpenMenu_Click
        End With
        ' The separators group the menu into open, save/upload, save-as/save-all, copy and
        ' select-all sections.
        context.Items.Add(menuItem)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)

        menuItem = Nothing
        menuItem = New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Save to TelteNex"
            .Name = "uxSaveTelteNexMenu"
            AddHandler .Click, AddressOf uxSaveTelteNexMenu_Click
        End With
        context.Items.Add(menuItem)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)

        menuItem = Nothing
        menuItem = New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Save As"
            .Name = "uxSaveAsMenu"
            AddHandler .Click, AddressOf uxSaveAsMenu_Click
        End With
        context.Items.Add(menuItem)

        menuItem = Nothing
        menuItem = New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Save All Attachments"
            .Name = "uxSaveAllMenu"
            AddHandler .Click, AddressOf uxSaveAllMenu_Click
        End With
        context.Items.Add(menuItem)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)

        menuItem = Nothing
        menuItem = New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Copy"
            .Name = "uxCopyMenu"
        End With
        context.Items.Add(menuItem)
        ' The handler is attached after the item is added, unlike the others, but the menu behaves
        ' the same.
        AddHandler menuItem.Click, AddressOf uxCopyMenu_Click
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)

        menuItem = Nothing
        menuItem = New Telerik.WinControls.UI.RadMenuItem
        With menuItem
            .Text = "Select All"
            .Name = "uxSelectAll"
            AddHandler .Click, AddressOf uxSelectAllMenu_Click
        End With
        context.Items.Add(menuItem)
    End Sub

    ''' <summary>
    ''' Saves every selected attachment into the Downloads folder, overwriting any file of the same
    ''' name, and opens it with the program the shell associates with its extension. The first
    ''' failure shows one message and skips the remaining items.
    ''' </summary>
    Private Sub uxOpenMenu_Click(sender As Object, e As EventArgs)
        Try
            For Each lvi As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
                Dim att As MailBee.Mime.Attachment = TryCast(lvi.DataBoundItem, MailBee.Mime.Attachment)
                If att IsNot Nothing Then
                    Dim targetFolder As String = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
                    If Not Directory.Exists(targetFolder) Then
                        Directory.CreateDirectory(targetFolder)
                    End If

                    Dim attFile As String = targetFolder & "\" & AttachmentFileName(att)
                    att.Save(attFile, True)

                    ' The file is only launched if the save actually produced it.
                    If File.Exists(attFile) Then
                        Process.Start(attFile)
                    End If

                End If
            Next
        Catch ex As Exception
            MessageBox.Show("The attachment could not be opened." & Environment.NewLine & ex.Message, "Open Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' In local mode the attachment is written straight into the file-number archive folder. In
    ''' cloud mode it is saved to Downloads and that saved path is handed to the upload call. Either
    ''' way an existing file is overwritten.
    ''' </summary>
    Private Sub uxSaveTelteNexMenu_Click(sender As Object, e As EventArgs)
        Try
            For Each lvi As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
                Dim att As MailBee.Mime.Attachment = TryCast(lvi.DataBoundItem, MailBee.Mime.Attachment)
                If att IsNot Nothing Then
                    If DocsInCloud = False Then
                        Dim targetFolder As String = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)
                        If Not Directory.Exists(targetFolder) Then
                            Directory.CreateDirectory(targetFolder)
                        End If

                        att.Save(targetFolder & "\" & AttachmentFileName(att), True)
                    Else
                        Dim targetFolder As String = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
                        If Not Directory.Exists(targetFolder) Then
                            Directory.CreateDirectory(targetFolder)
                        End If
                        att.Save(targetFolder & "\" & AttachmentFileName(att), True)
                        Dim cD As New welteTix.ccData
                        If cD IsNot Nothing Then
                            ' The same name from AttachmentFileName is used for the save and the
                            ' upload, so the path sent is the file just written.
                            cD.UploadDocumentToCloud(ClientNo, FileNo, targetFolder & "\" & AttachmentFileName(att), DataPath.DatabasesPath)
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("The attachment could not be saved." & Environment.NewLine & ex.Message, "Save Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Exactly one selection gets a file dialog with a rename option. Any other count, including
    ''' zero, gets a folder dialog, and each selected attachment is saved there under its own name.
    ''' Cancelling either dialog saves nothing.
    ''' </summary>
    Private Sub uxSaveAsMenu_Click(sender As Object, e As EventArgs)
        Try
            If uxAttachments.SelectedItems.Count = 1 Then
                Dim att As MailBee.Mime.Attachment = TryCast(uxAttachments.SelectedItem.DataBoundItem, MailBee.Mime.Attachment)
                Using dialog As New SaveFileDialog
                    Dim ext As String = Path.GetExtension(att.Filename)
                    ' For ".pdf" this gives "pdf file (*.pdf)|*.pdf". With no extension, the
                    ' pattern is "*".
                    Dim filter As String = ext.Replace(".", String.Empty) & " file (*" & ext & ")|*" & ext
                    dialog.Filter = filter
                    dialog.FilterIndex = 1
                    dialog.RestoreDirectory = True
                    dialog.Title = "Save Attachment to.."
                    ' Whichever folder the dialog starts in is created first, so the dialog never
                    ' opens on a missing path. The Downloads subfolder is used in cloud mode, the
                    ' archive folder otherwise.
                    If DocsInCloud Then
                        If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads") Then
                            Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads")
                        End If
                        dialog.InitialDirectory = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
                    Else
                        If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)) Then
                            Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo))
                        End If
                        dialog.InitialDirectory = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)
                    End If

                    ' The dialog suggests the attachment's own name, so the user can accept it
                    ' unchanged.
                    dialog.FileName = AttachmentFileName(att)

                    If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        att.Save(dialog.FileName, True)
                    Else
                        Exit Sub
                    End If
                End Using
            Else
                ' With zero items selected the dialog still appears, but the loop below then
                ' writes nothing.
                Using dialog As New FolderBrowserDialog
                    dialog.Description = "Save Selected Attachments To.."
                    If DocsInCloud Then
                        If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads") Then
                            Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads")
                        End If
                        dialog.SelectedPath = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
                    Else
                        If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)) Then
                            Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo))
                        End If
                        dialog.SelectedPath = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)
                    End If
                    dialog.ShowNewFolderButton = True
                    If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                        For Each lvi As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
                            Dim att As MailBee.Mime.Attachment = TryCast(lvi.DataBoundItem, MailBee.Mime.Attachment)
                            att.Save(dialog.SelectedPath & "\" & AttachmentFileName(att), True)
                        Next
                    End If
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show("The attachment could not be saved." & Environment.NewLine & ex.Message, "Save Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    ''' <summary>
    ''' Unlike Save As, this walks every list item regardless of selection, saving each under its
    ''' own name into the chosen folder. Same-named attachments overwrite one another.
    ''' </summary>
    Private Sub uxSaveAllMenu_Click(sender As Object, e As EventArgs)
        Using dialog As New FolderBrowserDialog
            dialog.Description = "Save All Attachments To.."
            If DocsInCloud Then
                If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads") Then
                    Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads")
                End If
                dialog.SelectedPath = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
            Else
                If Not Directory.Exists(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)) Then
                    Directory.CreateDirectory(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo))
                End If
                dialog.SelectedPath = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo)
            End If
            dialog.ShowNewFolderButton = True
            ' The same start-folder rule as Save As applies above: Downloads when DocsInCloud, the
            ' archive folder otherwise, created if absent.
            If dialog.ShowDialog = Windows.Forms.DialogResult.OK Then
                For Each lvi As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.Items
                    Dim att As MailBee.Mime.Attachment = TryCast(lvi.DataBoundItem, MailBee.Mime.Attachment)
                    att.Save(dialog.SelectedPath & "\" & AttachmentFileName(att), True)
                Next
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Files must exist on disk for a file-drop clipboard entry, so each selected attachment is
    ''' first saved into Downloads. The full paths are then put on the clipboard, where a paste in
    ''' Explorer copies the files.
    ''' </summary>
    Private Sub uxCopyMenu_Click(sender As Object, e As EventArgs)

        Dim fileList As List(Of String) = New List(Of String)
        For Each lvi As Telerik.WinControls.UI.ListViewDataItem In uxAttachments.SelectedItems
            Dim att As MailBee.Mime.Attachment = TryCast(lvi.DataBoundItem, MailBee.Mime.Attachment)
            Dim downloadFolder As String = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
            If Not Directory.Exists(downloadFolder) Then
                Directory.CreateDirectory(downloadFolder)
            End If
            att.Save(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads\" & AttachmentFileName(att), True)
            fileList.Add(DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads\" & AttachmentFileName(att))
        Next

        If fileList.Count > 0 Then
            ' The True argument keeps the clipboard data after the application exits. With nothing
            ' selected, the clipboard is left untouched.
            Clipboard.SetDataObject(New DataObject(DataFormats.FileDrop, fileList.ToArray), True)
        End If
    End Sub

    Private Sub uxSelectAllMenu_Click(sender As Object, e As EventArgs)
        uxAttachments.Select(uxAttachments.Items.ToArray)
    End Sub

    ''' <summary>
    ''' Drops any directory part the sender put in the name, so "docs\report.pdf" becomes
    ''' "report.pdf" and every save stays inside the chosen folder.
    ''' </summary>
    Private Shared Function AttachmentFileName(att As MailBee.Mime.Attachment) As String
        Return Path.GetFileName(att.Filename)
    End Function

    ''' <summary>
    ''' Only widths are re-synced with the panels; heights stay free because the labels autosize.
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
    ''' Does the same as the Open menu item, but only for the double-clicked item.
    ''' </summary>
    Private Sub uxAttachments_ItemMouseDoubleClick(sender As Object, e As UI.ListViewItemEventArgs) Handles uxAttachments.ItemMouseDoubleClick
        Try
            Dim att As MailBee.Mime.Attachment = TryCast(e.Item.DataBoundItem, MailBee.Mime.Attachment)
            If att IsNot Nothing Then
                Dim targetFolder As String = DataPath.DatabasesPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(FileNo) & "\Downloads"
                If Not Directory.Exists(targetFolder) Then
                    Directory.CreateDirectory(targetFolder)
                End If

                Dim attFile As String = targetFolder & "\" & AttachmentFileName(att)
                att.Save(attFile, True)

                If Not File.Exists(attFile) Then
                    Exit Sub
                End If
                Process.Start(attFile)

            End If
        Catch ex As Exception
            MessageBox.Show("The attachment could not be opened." & Environment.NewLine & ex.Message, "Open Attachment", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub uxAttachments_VisualItemFormatting(sender As Object, e As Telerik.WinControls.UI.ListViewVisualItemEventArgs) Handles uxAttachments.VisualItemFormatting
        ' The key is the extension of the shown file name. For a name with no extension
        ' GetExtension returns an empty string, which becomes ".", so extensionless files share
        ' one icon.
        Dim ext As String = Path.GetExtension(e.VisualItem.Text)
        If ext.IndexOf(".") = -1 Then
            ext = "." & ext
        End If
        ' Icons are cached in the main form's image list by extension, so the system icon is
        ' fetched only the first time each extension appears.
        If Not MainForm.ImageList1.Images.ContainsKey(ext) Then
            MainForm.ImageList1.Images.Add(ext, IconClass.GetSmallIconFromExtension(ext).ToBitmap)
        End If

        e.VisualItem.Image = MainForm.ImageList1.Images(ext)
        e.VisualItem.ImageAlignment = ContentAlignment.MiddleLeft
        e.VisualItem.TextImageRelation = TextImageRelation.ImageBeforeText
        e.VisualItem.BorderBoxStyle = BorderBoxStyle.FourBorders
        e.VisualItem.BorderThickness = New Padding(2)
        e.VisualItem.BorderColor = Color.FromArgb(156, 189, 232)
        e.VisualItem.Padding = New Padding(5)
    End Sub

    Private Sub uxEmail_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles uxEmail.ImageCreated
        ' Holds twips per screen pixel (1440 twips per inch divided by pixels per inch). At 96 DPI
        ' this is 15, at 120 DPI it is 12.
        Dim twip As Integer
        Using g As Graphics = uxEmail.CreateGraphics
            twip = CInt(1440 / g.DpiX)
        End Using
        ' Image sizes are in twips, so dividing by twip gives pixels. Only images at least as wide
        ' as the viewer are scaled. For example, an 18000-twip image at 96 DPI is 1200 px, and in
        ' a 600 px viewer it gets 600 / 1200 * 100 = 50 percent.
        If CSng(e.Image.Size.Width / twip) >= uxEmail.Width Then
            Dim percent As Single = Convert.ToSingle(((uxEmail.Width) / CSng(e.Image.Size.Width / twip) * 100))
            e.Image.VerticalScaling = Convert.ToInt32(percent)
            e.Image.HorizontalScaling = Convert.ToInt32(percent)
        End If
    End Sub

    ''' <summary>
    ''' Reapplies the same fit-to-width rule as ImageCreated to every image already in the document
    ''' whenever the viewer changes size.
    ''' </summary>
    Private Sub uxEmail_Resize(sender As Object, e As EventArgs) Handles uxEmail.Resize

        If uxEmail.Images IsNot Nothing Then
            Dim twip As Integer
            Using g As Graphics = uxEmail.CreateGraphics
                twip = CInt(1440 / g.DpiX)
            End Using
            For Each image As TXTextControl.Image In uxEmail.Images
                If CSng(image.Size.Width / twip) >= uxEmail.Width Then
                    Dim percent As Single = Convert.ToSingle(((uxEmail.Width) / CSng(image.Size.Width / twip) * 100))
                    image.VerticalScaling = Convert.ToInt32(percent)
                    image.HorizontalScaling = Convert.ToInt32(percent)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Right-clicking an unselected item selects only that item, while right-clicking inside an
    ''' existing selection keeps it, so the menu acts on what the user sees selected.
    ''' </summary>
    Private Sub uxAttachments_ItemMouseDown(sender As Object, e As Telerik.WinControls.UI.ListViewItemMouseEventArgs) Handles uxAttachments.ItemMouseDown
        If e.OriginalEventArgs.Button = Windows.Forms.MouseButtons.Right Then
            If Not e.Item.Selected Then
                uxAttachments.SelectedItem = e.Item
            End If
            ' The coordinates are relative to the list, so the menu opens at the mouse pointer.
            context.Show(uxAttachments, e.OriginalEventArgs.X, e.OriginalEventArgs.Y)
        End If
    End Sub

    ''' <summary>
    ''' First removes the height limit (zero means none) so the list can measure its full content
    ''' height.
    ''' </summary>
    Private Sub uxSubject_SizeChanged(sender As Object, e As EventArgs) Handles uxSubject.SizeChanged
        uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 0)

        Select Case uxAttachments.Height
            ' At exactly the capped height the list is re-measured by toggling AutoSize, so a list
            ' that has since shrunk can drop below the cap.
            Case 125
                uxAttachments.AutoSize = False
                uxAttachments.AutoSize = True
                ' Any list taller than 120 pixels is capped at 125, and the list's AutoScroll
                ' handles the overflow. For example, content needing 200 pixels shows 125 and
                ' scrolls.
                If uxAttachments.Height > 120 Then
                    uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
                End If
            Case Else
                If uxAttachments.Height > 120 Then
                    uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
                End If
        End Select

    End Sub

End Class
