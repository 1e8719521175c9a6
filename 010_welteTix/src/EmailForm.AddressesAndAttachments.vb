' Runs the To, Cc and Bcc address boxes and the attachment list of the email form. A single popup
' grid bound to Players serves all three address boxes. Each address button stores its text box in
' activeCaller, places the grid under that box and pre-ticks rows that match the box's current
' entries. Ticking or unticking a row then edits whichever box activeCaller holds, so activeCaller
' must be set before any ValueChanged fires. Resize handlers keep the address boxes at panel width
' and scale wide images in uxEmail to fit, while dropped files are added to Atts without
' duplicates and the list is rebound.
Imports Telerik.WinControls.UI

Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub RadGridView1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGridView1.ValueChanged
        ' The grid's edit is ended first. Only a check box editor as sender leads to any change;
        ' any other sender is ignored.
        RadGridView1.EndEdit()
        Dim editor As RadCheckBoxEditor = TryCast(sender, RadCheckBoxEditor)
        If editor IsNot Nothing Then
            Select Case editor.Value
                Case Telerik.WinControls.Enumerations.ToggleState.On
                    ' On tick, the row's column 1 value plus ";" replaces the current selection in
                    ' activeCaller, or is inserted at the caret if nothing is selected.
                    CType(activeCaller, RadTextBoxControl).SelectedText = RadGridView1.CurrentRow.Cells(1).Value & ";"
                Case Telerik.WinControls.Enumerations.ToggleState.Off
                    ' When a row is unticked, every ";" separated entry equal to that value is
                    ' removed, wherever it appears in the text.
                    Dim unticked As String = Convert.ToString(RadGridView1.CurrentRow.Cells(1).Value).Trim()
                    ' Example: text "a@x;b@y;" with "b@y" unticked splits into "a@x", "b@y" and
                    ' "", keeps "a@x" and "", and rejoins as "a@x;".
                    CType(activeCaller, RadTextBoxControl).Text = String.Join(";", CType(activeCaller, RadTextBoxControl).Text.Split(";"c).Where(Function(s) s.Trim() <> unticked))
            End Select
        End If
    End Sub

    Private Sub RadGridView1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadGridView1.LostFocus
        ' The popup hides whenever the grid loses focus, so it behaves like a drop-down.
        RadGridView1.Visible = False
    End Sub

    ''' <summary>
    ''' A click on the bare form also closes the popup.
    ''' </summary>
    Private Sub EmailForm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        If RadGridView1.Visible = True Then
            RadGridView1.Visible = False
        End If
    End Sub

    Private Sub EmailForm_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize

        ' Setting the minimum and maximum width to the panel width fixes the box's width. A height
        ' of 0 means no height limit, so the box can still grow downward as addresses wrap.
        uxToAddress.MinimumSize = New System.Drawing.Size(uxToAddressPanel.Width, 0)
        uxToAddress.MaximumSize = New System.Drawing.Size(uxToAddressPanel.Width, 0)

        uxCcAddress.MinimumSize = New System.Drawing.Size(uxCcAddressPanel.Width, 0)
        uxCcAddress.MaximumSize = New System.Drawing.Size(uxCcAddressPanel.Width, 0)

        uxBccAddress.MinimumSize = New System.Drawing.Size(uxBccAddressPanel.Width, 0)
        uxBccAddress.MaximumSize = New System.Drawing.Size(uxBccAddressPanel.Width, 0)

        ' The list is at least panel-wide and 24 pixels high; its maximum size is set only when
        ' files are dropped.
        uxAttachments.MinimumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 24)
    End Sub

    Private Sub uxAttachments_VisualItemFormatting(sender As Object, e As ListViewVisualItemEventArgs) Handles uxAttachments.VisualItemFormatting
        ' GetExtension returns the extension with its dot, such as ".pdf" for "report.pdf", or an
        ' empty string when there is none. The check below turns that empty result into ".", so
        ' all extensionless files share one icon key.
        Dim iconExtension As String = System.IO.Path.GetExtension(e.VisualItem.Text)

        If iconExtension.IndexOf(".") = -1 Then
            iconExtension = "." & iconExtension
        End If

        ' Icons are cached in ImageList1 by extension, so IconClass is called once per extension
        ' rather than on every formatting pass.
        If ImageList1.Images.ContainsKey(iconExtension) = False Then
            ImageList1.Images.Add(iconExtension, IconClass.GetSmallIconFromExtension(iconExtension).ToBitmap)
        End If

        e.VisualItem.Image = ImageList1.Images(iconExtension)


        e.VisualItem.ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
        e.VisualItem.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        e.VisualItem.BorderBoxStyle = Telerik.WinControls.BorderBoxStyle.FourBorders
        e.VisualItem.BorderThickness = New Padding(2, 2, 2, 2)
        e.VisualItem.BorderColor = Color.FromArgb(CType(CType(156, Byte), Integer), CType(CType(189, Byte), Integer), CType(CType(232, Byte), Integer))
        e.VisualItem.Padding = New Padding(5, 5, 5, 5)
    End Sub

    ''' <summary>
    ''' Fits a newly created image to the editor's width. 1440 divided by the horizontal DPI gives
    ''' twips per pixel, which is 15 at 96 DPI, stored as an Integer.
    ''' </summary>
    Private Sub uxEmail_ImageCreated(sender As Object, e As TXTextControl.ImageEventArgs) Handles uxEmail.ImageCreated
        Dim ImagePP As Integer
        Using g = Me.uxEmail.CreateGraphics()
            ImagePP = 1440 / g.DpiX
        End Using

        ' Dividing the image width by twips per pixel gives its width in pixels, e.g. 9000 / 15 =
        ' 600.
        Dim oversizekoeff As Single = (e.Image.Size.Width / ImagePP)


        If oversizekoeff >= Me.uxEmail.Width Then
            ' With a 500 pixel wide editor, 500 / 600 * 100 = 83.3, which becomes 83 percent on
            ' both axes so the aspect ratio holds. Images narrower than the editor keep their
            ' scaling.
            Dim im As Single = Me.uxEmail.Width / oversizekoeff * 100
            e.Image.VerticalScaling = Convert.ToInt32(im)
            e.Image.HorizontalScaling = Convert.ToInt32(im)
        End If

    End Sub

    ''' <summary>
    ''' After the user finishes resizing, the same width rule is applied to every image already in
    ''' the document.
    ''' </summary>
    Private Sub EmailForm_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
        If uxEmail.Images Is Nothing = False Then
            Dim ImagePP As Integer
            Using g = Me.uxEmail.CreateGraphics()
                ImagePP = 1440 / g.DpiX
            End Using
            For Each img As TXTextControl.Image In uxEmail.Images


                Dim oversizekoeff As Single = (img.Size.Width / ImagePP)

                If oversizekoeff >= Me.uxEmail.Width Then
                    Dim im As Single = Me.uxEmail.Width / oversizekoeff * 100
                    img.VerticalScaling = Convert.ToInt32(im)
                    img.HorizontalScaling = Convert.ToInt32(im)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copy is offered only for a file drop that contains no folders; any other data gets None.
    ''' </summary>
    Private Sub uxAttachments_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles uxAttachments.DragEnter
        Dim thestrings As List(Of String) = e.Data.GetFormats.ToList

        ' Default drag-and-drop operation.
        Dim allowedEffects As DragDropEffects = DragDropEffects.Copy

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            ' If any dropped path is a folder, the whole drop is refused.
            Dim dropt As String() = CType(e.Data.GetData(DataFormats.FileDrop), String())
            If dropt.Any(Function(p) System.IO.Directory.Exists(p)) Then
                allowedEffects = DragDropEffects.None
            End If
        Else
            allowedEffects = DragDropEffects.None
        End If

        e.Effect = allowedEffects

    End Sub
    ''' <summary>
    ''' Each dropped path becomes an Attachments entry holding the full path as FileName and the
    ''' bare file name as Name.
    ''' </summary>
    Private Sub uxAttachments_DragDrop(ByVal sender As Object, ByVal e As DragEventArgs) Handles uxAttachments.DragDrop

        Dim thestrings As List(Of String) = e.Data.GetFormats.ToList

        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            Dim filess() As String = CType(e.Data.GetData(DataFormats.FileDrop), String())
            'Perform some action that depends on a file path.
            For Each filep In filess
                Dim att As New Attachments
                att.FileName = filep
                att.Name = System.IO.Path.GetFileName(filep)

                ' The match is on the exact path string, so this handler never adds a second entry
                ' for a path already in Atts.
                Dim test = From a In Atts
                           Where a.FileName = att.FileName
                           Select a

                If test.SingleOrDefault Is Nothing Then
                    Atts.Add(att)
                End If


            Next

            ' The data source is cleared before it is rebound to Atts, so the list picks up the
            ' entries just added. Name is shown, and FileName is held as the value.
            uxAttachments.DataSource = Nothing
            uxAttachments.DisplayMember = "Name"
            uxAttachments.ValueMember = "FileName"
            uxAttachments.DataSource = Atts


            ' A maximum height of 0 lifts the height cap so the list can grow. If its height then
            ' exceeds 120, the cap becomes 125 pixels.
            uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 0)
            Select Case uxAttachments.Height
                Case 125
                    ' At exactly 125 the list may be held by the earlier cap. Toggling AutoSize
                    ' makes it re-measure with the cap lifted before the cap is reapplied.
                    uxAttachments.AutoSize = False
                    uxAttachments.AutoSize = True
                    If uxAttachments.Height > 120 Then
                        uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 125)
                    End If
                Case Else
                    If uxAttachments.Height > 120 Then
                        uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 125)
                    End If
            End Select
        End If
    End Sub

    Private Sub uxToAddress_TokenValidating(ByVal sender As Object, ByVal e As TokenValidatingEventArgs) Handles uxToAddress.TokenValidating
        Dim EmailIs As Boolean = e.Text.Contains("@")
        Dim cont = From p In Players
                   Where p.Email = e.Text
                   Select p

        cont.FirstOrDefault()
        e.IsValidToken = EmailIs
    End Sub

    ''' <summary>
    ''' A second click while the popup is open only hides it, but activeCaller is still switched to
    ''' the To box.
    ''' </summary>
    Private Sub uxToAddressButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxToAddressButton.Click
        activeCaller = Me.uxToAddress
        If RadGridView1.Visible = True Then
            RadGridView1.Visible = False
            Exit Sub
        End If

        ' The grid is placed directly under the To box, inside its panel's coordinates.
        RadGridView1.Location = New Point(uxToAddressPanel.Bounds.X, uxToAddressPanel.Bounds.Y + Me.uxToAddress.Height)

        RadGridView1.DataSource = Nothing
        RadGridView1.DataSource = Players

        HelperFunctions.ResizeGridColumns(RadGridView1)


        ' The handler is detached while rows are pre-ticked, so setting cells does not insert the
        ' same addresses into the text again.
        RemoveHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged

        For Each es As String In Me.uxToAddress.Text.Split(";")
            For Each row In RadGridView1.Rows
                If String.Compare(row.Cells(4).Value.ToString.Trim, es.Trim, True) = 0 Then
                    row.Cells(0).Value = True
                    Exit For
                End If
            Next
        Next

        AddHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged
        RadGridView1.Visible = True
    End Sub

    ''' <summary>
    ''' When activeCaller is unset it defaults to the To box. The grid keeps the active box's width
    ''' and moves under it, chosen by the control's Name.
    ''' </summary>
    Private Sub uxToAddress_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxToAddress.SizeChanged
        If activeCaller Is Nothing Then
            activeCaller = Me.uxToAddress
        End If
        RadGridView1.Size = New Size(CType(activeCaller, System.Windows.Forms.Control).Width, RadGridView1.Height)
        Select Case CType(activeCaller, System.Windows.Forms.Control).Name
            Case "uxToAddress"
                RadGridView1.Location = New Point(uxToAddressPanel.Bounds.X, uxToAddressPanel.Bounds.Y + Me.uxToAddress.Height)
            Case "uxCcAddress"
                RadGridView1.Location = New Point(uxCcAddressPanel.Bounds.X, uxCcAddressPanel.Bounds.Y + Me.uxCcAddress.Height)
            Case "uxBccAddress"
                RadGridView1.Location = New Point(uxBccAddressPanel.Bounds.X, uxBccAddressPanel.Bounds.Y + Me.uxBccAddress.Height)
        End Select
    End Sub
    Private Sub uxToAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uxToAddress.KeyPress
        ' Enter inserts ";" at the caret, making Enter act as the address separator; the Cc and
        ' Bcc boxes below do the same.
        If e.KeyChar = ChrW(Keys.Enter) Then
            CType(uxToAddress, RadTextBoxControl).SelectedText = ";"
        End If
    End Sub

    Private Sub uxCcAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uxCcAddress.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            CType(uxCcAddress, RadTextBoxControl).SelectedText = ";"
        End If
    End Sub

    Private Sub uxBccAddress_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles uxBccAddress.KeyPress
        If e.KeyChar = ChrW(Keys.Enter) Then
            CType(uxBccAddress, RadTextBoxControl).SelectedText = ";"
        End If
    End Sub

    Private Sub uxCcAddress_TokenValidating(ByVal sender As Object, ByVal e As TokenValidatingEventArgs) Handles uxCcAddress.TokenValidating
        ' Cc tokens follow the same "@" rule as To.
        Dim EmailIs As Boolean = e.Text.Contains("@")
        Dim cont = From p In Players
                   Where p.Email = e.Text
                   Select p

        cont.FirstOrDefault()

        e.IsValidToken = EmailIs
    End Sub

    ''' <summary>
    ''' This works like the To button but targets the Cc box and its panel.
    ''' </summary>
    Private Sub uxCcAddressButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxCcAddressButton.Click
        activeCaller = Me.uxCcAddress
        If RadGridView1.Visible = True Then
            RadGridView1.Visible = False
            Exit Sub
        End If

        RadGridView1.Location = New Point(uxCcAddressPanel.Bounds.X, uxCcAddressPanel.Bounds.Y + Me.uxCcAddress.Height)

        RadGridView1.DataSource = Nothing
        RadGridView1.DataSource = Players

        HelperFunctions.ResizeGridColumns(RadGridView1)

        RemoveHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged

        For Each es As String In Me.uxCcAddress.Text.Split(";")
            For Each row In RadGridView1.Rows
                If String.Compare(row.Cells(4).Value.ToString.Trim, es.Trim, True) = 0 Then
                    row.Cells(0).Value = True
                    Exit For
                End If
            Next
        Next

        AddHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged
        RadGridView1.Visible = True
    End Sub

    Private Sub uxBccAddress_TokenValidating(ByVal sender As Object, ByVal e As TokenValidatingEventArgs) Handles uxBccAddress.TokenValidating
        ' Bcc tokens follow the same "@" rule.
        Dim EmailIs As Boolean = e.Text.Contains("@")
        Dim cont = From p In Players
                   Where p.Email = e.Text
                   Select p

        cont.FirstOrDefault()

        e.IsValidToken = EmailIs
    End Sub

    ''' <summary>
    ''' This works like the To button but targets the Bcc box and its panel.
    ''' </summary>
    Private Sub uxBccAddressButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uxBccAddressButton.Click
        activeCaller = Me.uxBccAddress
        If RadGridView1.Visible = True Then
            RadGridView1.Visible = False
            Exit Sub
        End If

        RadGridView1.Location = New Point(uxBccAddressPanel.Bounds.X, uxBccAddressPanel.Bounds.Y + Me.uxBccAddress.Height)

        RadGridView1.DataSource = Nothing
        RadGridView1.DataSource = Players

        HelperFunctions.ResizeGridColumns(RadGridView1)

        RemoveHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged

        For Each es As String In Me.uxBccAddress.Text.Split(";")
            For Each row In RadGridView1.Rows
                If String.Compare(row.Cells(4).Value.ToString.Trim, es.Trim, True) = 0 Then
                    row.Cells(0).Value = True
                    Exit For
                End If
            Next
        Next


        AddHandler RadGridView1.ValueChanged, AddressOf RadGridView1_ValueChanged
        RadGridView1.Visible = True
    End Sub
End Class
