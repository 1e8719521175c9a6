' Handles the email composer's attachment list, its settings reload and its rich-text formatting
' toolbar, all sharing form state such as currentBranch, companyEmailOptions, sig, confidential,
' args and the Atts list. Keyboard, right-click and menu handlers act on the attachment list's
' SelectedItems and delete files from disk only when they sit under a queue folder. The same
' selection can be merged into one PDF after Word, RTF, text and image files are converted.
' Reloading after the configuration dialog fetches branch and company options again, rebuilds the
' body from the signature and confidentiality text, and reapplies fonts. The toolbar mirrors the
' caret's formatting in uxEmail and pushes toggle and color changes back into the current
' selection.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports CefSharp
Imports CefSharp.WinForms
Imports Telerik.WinControls.Enumerations
Imports TXTextControl
Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxCcAddress_Click(sender As Object, e As EventArgs) Handles uxCcAddress.Click
        RadGridView1.Visible = False
    End Sub
    Private Sub uxToAddress_Click(sender As Object, e As EventArgs) Handles uxToAddress.Click
        RadGridView1.Visible = False
    End Sub
    ''' <summary>
    ''' Because the result starts as String.Empty and On Error Resume Next skips a failing read, a
    ''' missing or unreadable file gives an empty string rather than an error. currentBranch.Path is
    ''' joined directly to the file name, so it must end with a path separator.
    ''' </summary>
    Private Function GetConfidentialityStatement() As String
        GetConfidentialityStatement = String.Empty
        On Error Resume Next
        If System.IO.File.Exists(currentBranch.Path & "Confidentiality.txt") Then
            GetConfidentialityStatement = System.IO.File.ReadAllText(currentBranch.Path & "Confidentiality.txt").Trim()
        End If
    End Function
    Private Sub uxViewLog_Click(sender As Object, e As EventArgs) Handles uxViewLog.Click
        ' The log form opens only when EmailLog.txt exists in the settings folder; otherwise the
        ' click does nothing and shows no message.
        If System.IO.File.Exists(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt") Then
            Using frm As New EmailLogForm
                frm.ShowDialog()
            End Using
        End If
    End Sub
    Private Sub uxReadReceiptCheckbox_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxReadReceiptCheckbox.ToggleStateChanged
        ' The toggle state is stored as an integer on the branch; the configuration reload below
        ' maps 0 to Off and any other value to On.
        currentBranch.EmailReturnReceipt = CInt(args.ToggleState)
    End Sub
    Private Sub EmailForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set in Shown because a control cannot take focus before the form is visible.
        uxToAddress.Focus()
    End Sub
    Private Sub uxSubject_SizeChanged(sender As Object, e As EventArgs) Handles uxSubject.SizeChanged

        ' The list's width is capped at the panel width, and a maximum height of 0 lifts the
        ' height limit so the list can grow while AutoSize measures it.
        uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 0)
        Dim hght As Integer = uxAttachments.Height
        ' When the list sits at the 125 cap, turning AutoSize off and on makes it measure again at
        ' the new width, and the cap returns if the new height passes 120. For example, narrowing
        ' the panel so the items wrap into a taller block restores the 125 limit, while a list
        ' that now fits in 120 or less keeps its natural height.
        If hght = 125 Then
            uxAttachments.AutoSize = False
            uxAttachments.AutoSize = True
            If uxAttachments.Height > 120 Then
                uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 125)
            End If
        ElseIf uxAttachments.Height > 120 Then
            uxAttachments.MaximumSize = New System.Drawing.Size(uxAttachmentsPanel.Width, 125)
        End If

    End Sub
    Private Sub uxOpenMenu_Click(sender As Object, e As EventArgs)

        ' Each selected attachment that still exists on disk is opened with its associated program
        ' through Process.Start. Any exception ends the loop silently, so the selected files after
        ' the failing one are not opened.
        Try
            For Each item As ListViewDataItem In uxAttachments.SelectedItems
                Dim att As Attachments = TryCast(item.DataBoundItem, Attachments)
                If att IsNot Nothing Then
                    If System.IO.File.Exists(att.FileName) Then
                        Process.Start(att.FileName)
                    End If
                End If
            Next
        Catch ex As Exception

        End Try

    End Sub
    Private Sub uxSelectAllMenu_Click(sender As Object, e As EventArgs)
        ' Selects every item in the attachment list, as the Ctrl+A handler below does.
        uxAttachments.Select(uxAttachments.Items.ToArray())
    End Sub
    Private Sub uxDeleteMenu_Click()

        ' Each selected item is taken off the list, but its file is deleted only when the path
        ' contains the settings folder followed by Queue; files elsewhere stay on disk.
        Try
            ' ToList copies the selection, so removing items inside the loop does not change the
            ' collection being walked. An exception stops the loop and leaves the later items in
            ' place, but the count label is still refreshed after the Try.
            For Each item As ListViewDataItem In uxAttachments.SelectedItems.ToList()
                uxAttachments.Items.Remove(item)
                Dim att As Attachments = CType(item.DataBoundItem, Attachments)
                If att IsNot Nothing Then
                    If att.FileName.Contains(dalreZa.Helper.GetSettingsFolder() & "Queue") Then
                        System.IO.File.Delete(att.FileName)
                    End If

                End If
            Next
        Catch ex As Exception

        End Try
        uxAttachmentsCountLabel.Text = uxAttachments.Items.Count.ToString
    End Sub
    Private Sub uxAttachments_KeyUp(sender As Object, e As KeyEventArgs) Handles uxAttachments.KeyUp
        ' The Delete key follows the same remove-then-delete pattern. Its path test is a
        ' case-insensitive InStr for the text TelteNex\Queue rather than the settings folder, and
        ' it does not update uxAttachmentsCountLabel.
        If e.KeyCode = Keys.Delete Then
            Try
                For Each item As ListViewDataItem In uxAttachments.SelectedItems.ToList()
                    uxAttachments.Items.Remove(item)
                    Dim att As Attachments = CType(item.DataBoundItem, Attachments)
                    If att IsNot Nothing Then

                        If InStr(att.FileName, "TelteNex\Queue", CompareMethod.Text) > 0 Then
                            System.IO.File.Delete(att.FileName)
                        End If

                    End If
                Next
            Catch ex As Exception

            End Try

        End If


    End Sub
    Private Sub uxAttachments_ItemMouseDown(sender As Object, e As ListViewItemMouseEventArgs) Handles uxAttachments.ItemMouseDown
        If e.OriginalEventArgs.Button = Windows.Forms.MouseButtons.Right Then


            ' A right-click on an unselected item makes it the only selection, so the handlers
            ' that read SelectedItems act on the clicked item. Right-clicking an item that is
            ' already selected keeps a multi-selection intact.
            If Not e.Item.Selected Then
                uxAttachments.SelectedItem = e.Item

            End If
            context.Show(uxAttachments, e.OriginalEventArgs.X, e.OriginalEventArgs.Y)

        End If
    End Sub
    Private Sub uxAttachments_KeyDown(sender As Object, e As KeyEventArgs) Handles uxAttachments.KeyDown
        ' Modifiers must equal Control exactly, so Ctrl+Shift+A does not select all.
        If e.KeyCode = Keys.A AndAlso e.Modifiers = Keys.Control Then
            uxAttachments.Select(uxAttachments.Items.ToArray())
        End If

    End Sub
    Private Sub uxConfigurationButton_Click(sender As Object, e As EventArgs) Handles uxConfigurationButton.Click

        Using frm As New EmailConfiguration
            frm.BranchName = currentBranch.name

            frm.ClientNo = args(0)


            Dim result As DialogResult = frm.ShowDialog()
            ' After OK or Yes, settings are reloaded in a fixed order: the branch list, the
            ' current branch, company options and company email options. The labels, body and
            ' fonts are then rebuilt from them.
            If result = Windows.Forms.DialogResult.OK OrElse result = Windows.Forms.DialogResult.Yes Then
                branches = dalreZa.Branches.GetSettings
                For Each branch As dalreZa.Branches.Branch In branches.Branches.ToList()
                    ' The branch is matched to MRUBranch by name, ignoring case. If no name
                    ' matches, currentBranch keeps the object it held before the reload.
                    If String.Compare(MRUBranch, branch.name, True) = 0 Then
                        currentBranch = branch
                        Refresh()
                        Exit For
                    End If
                Next
                ' Each failed load shows a message and closes the form, and Exit Sub stops the
                ' steps that follow.
                If currentBranch Is Nothing Then
                    MessageBox.Show("Could not load Current Branch.")
                    Me.Close()
                    Exit Sub
                End If
                companyOptions = dalreZa.CompanyOptions.GetSettings(currentBranch.Path)
                If companyOptions Is Nothing Then
                    MessageBox.Show("Could not load Company Options.")
                    Me.Close()
                    Exit Sub
                End If
                companyEmailOptions = dalreZa.CompanyOptionsEmail.GetSettings(currentBranch.Path)
                If companyEmailOptions Is Nothing Then
                    MessageBox.Show("Could not load Company Options.")
                    Me.Close()
                    Exit Sub
                End If
                If currentBranch.EmailReturnReceipt = 0 Then
                    uxReadReceiptCheckbox.ToggleState = ToggleState.Off
                Else
                    uxReadReceiptCheckbox.ToggleState = ToggleState.On
                End If


                uxSmtpLabel.Text = companyEmailOptions.SMTPServer
                ' UseCompanyInfo decides whether the sender label shows the company address or the
                ' branch address.
                If Not UseCompanyInfo Then
                    uxUserLabel.Text = currentBranch.EmailAddress
                Else
                    uxUserLabel.Text = companyEmailOptions.EmailAddress
                End If

                ' The stored signature uses ++++ as a line break, so "Regards++++Office" becomes
                ' two lines.
                sig = currentBranch.EmailSignature.Replace("++++", vbCrLf)
                confidential = GetConfidentialityStatement()
                ' InsertSignatureConfidential clears the editor first, so any text already typed
                ' in the body is discarded.
                InsertSignatureConfidential()

                uxEmail.Select(0, 0)
                ' Company font settings act as defaults, and branch values replace them when set;
                ' an empty branch font name or a branch size of 0 keeps the company value. For
                ' example, company Arial 10 with branch size 12 and no branch font gives Arial 12.
                If companyOptions.FontsMargins IsNot Nothing Then
                    FontNameDropDown.SelectedValue = companyOptions.FontsMargins.TextFontName
                    FontSizeDropDown.SelectedValue = companyOptions.FontsMargins.TextFontSize
                End If
                If Not currentBranch.EmailFontName = String.Empty Then
                    FontNameDropDown.SelectedValue = currentBranch.EmailFontName
                End If
                If currentBranch.EmailFontSize <> 0 Then
                    FontSizeDropDown.SelectedValue = currentBranch.EmailFontSize
                End If

            End If

        End Using

    End Sub
    ''' <summary>
    ''' Rebuilds the body from scratch: three line breaks, then the signature, then the
    ''' confidentiality statement. Plain text is inserted by assigning Text to an empty selection at
    ''' the end of the document. RTF content goes in with Append after the line breaks have been
    ''' placed the same way.
    ''' </summary>
    Private Sub InsertSignatureConfidential()
        uxEmail.Clear()
        uxEmail.Text = String.Empty
        If sig <> String.Empty Then
            If Not HelperFunctions.IsRTFText(sig) Then

                ' A Selection that starts at the current text length and has length 0 is an
                ' insertion point at the end of the body.
                Dim sigSel As New TXTextControl.Selection(uxEmail.Text.Length, 0)
                sigSel.Text = vbCrLf & vbCrLf & vbCrLf & sig
                uxEmail.Selection = sigSel

            Else
                Dim sigSel1 As New TXTextControl.Selection(uxEmail.Text.Length, 0)
                sigSel1.Text = vbCrLf & vbCrLf & vbCrLf
                uxEmail.Selection = sigSel1
                uxEmail.Append(sig, TXTextControl.StringStreamType.RichTextFormat, TXTextControl.AppendSettings.None)
            End If

        End If


        ' The statement follows the signature directly, with no breaks between them. The three
        ' leading line breaks are added here only when there is no signature, so they appear once,
        ' before whichever block comes first.
        If Not HelperFunctions.IsRTFText(confidential) Then
            Dim confSel As New Selection(uxEmail.Text.Length, 0)
            If String.IsNullOrEmpty(sig) Then
                confSel.Text = vbCrLf & vbCrLf & vbCrLf
            End If
            confSel.Text &= confidential
            uxEmail.Selection = confSel


        Else
            Dim confSel As New Selection(uxEmail.Text.Length, 0)
            If String.IsNullOrEmpty(sig) Then
                confSel.Text = vbCrLf & vbCrLf & vbCrLf
            End If
            uxEmail.Selection = confSel
            uxEmail.Append(confidential, TXTextControl.StringStreamType.RichTextFormat, TXTextControl.AppendSettings.None)


        End If
    End Sub
    Private Sub RadGridView1_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles RadGridView1.RowFormatting
        ' Rows whose second cell holds [SEPARATOR] are drawn as solid black, disabled bars.
        If e.RowElement.RowInfo.Cells(1).Value = "[SEPARATOR]" Then
            e.RowElement.DrawFill = True
            CType(e.RowElement, LightVisualElement).GradientStyle = GradientStyles.Solid
            e.RowElement.BackColor = Color.Black
            e.RowElement.Enabled = False
        Else
            ' RadGridView reuses row elements while scrolling, so all four local values are reset;
            ' otherwise a reused separator element would keep its black fill and disabled state on
            ' an ordinary row.
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.EnabledProperty, ValueResetFlags.Local)
        End If
    End Sub
    ''' <summary>
    ''' Builds one PDF from the selected attachments. PDFs are used as they are, Word, RTF and text
    ''' files are converted with ServerTextControl, and the listed image types go through
    ''' HelperFunctions.ConvertImagetoPDF. The user then picks a save name, Spire merges the files,
    ''' and the result is added to Atts.
    ''' </summary>
    Private Sub uxCombine_Click()
        Dim lstPDFs As New List(Of String)
        Dim lstMerged As New List(Of ListViewDataItem)
        Try
            ' The items merged are taken off the list only once a file name is chosen. Selection
            ' order sets the page order of the merged PDF, and files with other extensions stay in
            ' the list.
            For Each item As ListViewDataItem In uxAttachments.SelectedItems.ToList()

                Dim att As Attachments = TryCast(item.DataBoundItem, Attachments)
                If att IsNot Nothing Then
                    If System.IO.File.Exists(att.FileName) Then
                        ' The extension is lowercased, so "SCAN.JPG" matches the image case.
                        ' Missing files and unlisted extensions are skipped.
                        Dim ext As String = IO.Path.GetExtension(att.FileName).ToLower
                        Select Case ext
                            Case ".pdf"
                                lstPDFs.Add(att.FileName)
                                lstMerged.Add(item)
                            Case ".docx", ".doc", ".rtf", ".txt"
                                Using tx As New TXTextControl.ServerTextControl
                                    ' A ServerTextControl must be created before Load can be
                                    ' called on it.
                                    tx.Create()


                                    tx.Clear()
                                    If ext = ".docx" Then
                                        tx.Load(att.FileName, TXTextControl.StreamType.WordprocessingML)
                                    ElseIf ext = ".doc" Then
                                        tx.Load(att.FileName, TXTextControl.StreamType.MSWord)
                                    ElseIf ext = ".rtf" Then
                                        tx.Load(att.FileName, TXTextControl.StreamType.RichTextFormat)
                                    ElseIf ext = ".txt" Then
                                        tx.Load(att.FileName, TXTextControl.StreamType.PlainText)

                                    End If

                                    ' The PDF is written beside the source file with the same base
                                    ' name, so "Deed.docx" becomes "Deed.pdf"; when a "Deed.pdf" is
                                    ' already there, it is kept and "Deed.docx.pdf" is written.
                                    Dim tempFile As String = att.FileName.Substring(0, att.FileName.Length - ext.Length) & ".pdf"
                                    If System.IO.File.Exists(tempFile) Then tempFile = att.FileName & ".pdf"

                                    tx.Save(tempFile, TXTextControl.StreamType.AdobePDF)
                                    lstPDFs.Add(tempFile)

                                    lstMerged.Add(item)
                                End Using
                            Case ".bmp", ".dcx", ".dxf", ".eps", ".fpx", ".gif", ".img", ".jpg", ".jpeg", ".jp2", ".pcd", ".pcx", ".png", ".tga", ".tif", ".tiff", ".wmf", ".wpg"
                                ' Images follow the same naming rule as documents: "Photo.png"
                                ' converts to "Photo.pdf", or to "Photo.png.pdf" when that file
                                ' already exists.
                                Dim tempFile As String = att.FileName.Substring(0, att.FileName.Length - ext.Length) & ".pdf"
                                If System.IO.File.Exists(tempFile) Then tempFile = att.FileName & ".pdf"
                                Using ms As New IO.MemoryStream
                                    HelperFunctions.ConvertImagetoPDF(att.FileName, tempFile)
                                    lstPDFs.Add(tempFile)

                                End Using
                                lstMerged.Add(item)
                        End Select
                    End If
                End If
            Next 'deal with files now
            Dim fileName As String = String.Empty
            Using d As New SaveFileDialog()
                d.Filter = "pdf files (*.pdf)|*.pdf"
                d.FilterIndex = 1
                d.RestoreDirectory = True
                ' With a blank args(1), the dialog starts in the settings Queue folder. Otherwise
                ' it starts in args(2) plus ARCHIVE DOCUMENTS plus the cleaned args(1), with
                ' \Downloads added when DocsInCloud is set, and that folder is created if missing.
                ' args(2) is joined directly, so it must end with a separator.
                If args(1).Trim() = String.Empty Then
                    d.InitialDirectory = dalreZa.Helper.GetSettingsFolder() & "Queue"
                Else
                    Dim fPath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim())
                    If DocsInCloud Then
                        fPath = fPath & "\Downloads"
                    End If
                    If Not System.IO.Directory.Exists(fPath) Then
                        System.IO.Directory.CreateDirectory(fPath)
                    End If
                    d.InitialDirectory = fPath
                End If

                If d.ShowDialog() = Windows.Forms.DialogResult.OK Then

                    fileName = d.FileName
                    For Each item As ListViewDataItem In lstMerged
                        uxAttachments.Items.Remove(item)
                    Next
                Else
                    ' If the dialog is cancelled, nothing is merged, taken off the list or deleted.
                    Return
                End If


            End Using
            ' Each file is added to lstPDFs and lstMerged together, so when nothing usable was
            ' selected no items were removed and no merged file is written.
            If lstPDFs.Count > 0 Then


                Dim doc As Spire.Pdf.PdfDocument = Spire.Pdf.PdfDocument.MergeFiles(lstPDFs.ToArray())

                ' Close runs even when Save throws, and the exception then reaches the outer
                ' handler.
                Try
                    doc.Save(fileName, Spire.Pdf.FileFormat.PDF)
                Finally
                    doc.Close()
                End Try
                ' Success is judged by whether the chosen file exists after saving.
                If Not System.IO.File.Exists(fileName) Then
                    MessageBox.Show("PDF Creation Error.")
                Else

                    Dim att As New Attachments
                    att.FileName = fileName
                    att.Name = IO.Path.GetFileName(fileName)
                    Atts.Add(att)

                    ' Clearing DataSource before assigning the same Atts list again makes the view
                    ' rebind and show the new item.
                    uxAttachments.DataSource = Nothing
                    uxAttachments.DisplayMember = "Name"
                    uxAttachments.DataSource = Atts

                    ' The upload runs only for cloud documents tied to a non-blank args(1). It
                    ' passes args(0), the trimmed args(1), the merged file and the branch DATA
                    ' folder.
                    If DocsInCloud AndAlso args(1).Trim() <> String.Empty Then
                        Dim data As New ccData
                        If data IsNot Nothing Then
                            data.UploadDocumentToCloud(args(0), args(1).Trim(), fileName, currentBranch.Path & "DATA\")
                        End If
                    End If
                End If

            End If
            ' Every PDF in lstPDFs whose folder contains the settings Queue path is deleted. This
            ' covers PDFs converted beside queued attachments and also original .pdf attachments
            ' from the queue that were merged. PDFs made beside files in other folders stay on
            ' disk.
            For Each f As String In lstPDFs
                If System.IO.File.Exists(f) Then
                    If IO.Path.GetDirectoryName(f).Contains(dalreZa.Helper.GetSettingsFolder() & "Queue") Then
                        System.IO.File.Delete(f)
                    End If

                End If
            Next

        Catch ex As Exception
            ' Any exception from conversion, merging or upload shows its message tagged with
            ' CombiningPdf, and the cleanup loop above is then skipped.
            MessageBox.Show(ex.Message & " @ CombiningPdf")
        End Try

    End Sub
    Private Sub uxEmail_InputPositionChanged(sender As Object, e As EventArgs) Handles uxEmail.InputPositionChanged
        ' Every caret move refreshes the toolbar, so it reflects the formatting where the user is
        ' typing.
        SyncToolbarControlsTextControl()
    End Sub
    Public Sub SyncToolbarControlsTextControl()
        ' While isLoading is set, the toolbar is left as it is.
        If isLoading Then
            Exit Sub
        End If

        BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.Bold)
        ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.Italic)
        UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.Underline <> 20992)
        StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.Strikeout)

        AlignLeftToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left)
        AlignRightToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right)
        AlignCenterToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center)
        AlignJustifyToggleButton.ToggleState = HelperFunctions.BooleanToInteger(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify)

        ' An empty FontName leaves the font drop-down on its current value.
        If uxEmail.Selection.FontName <> String.Empty Then
            FontNameDropDown.SelectedValue = uxEmail.Selection.FontName
        End If
        ' The selection's font size is divided by 20 and rounded by CInt, so 240 gives 12; 250
        ' gives 12.5, which CInt's banker's rounding turns into 12.
        FontSizeDropDown.SelectedValue = CInt(uxEmail.Selection.FontSize / 20)

        ' The color buttons' ForeColor acts as a swatch of the colors at the caret.
        FontColorDialogButton.ForeColor = uxEmail.Selection.ForeColor
        FontBackColorDialogButton.ForeColor = uxEmail.Selection.TextBackColor
    End Sub
    Private Sub BoldToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles BoldToggleButton.ToggleStateChanged
        ' Any nonzero ToggleState counts as bold, whereas the underline handler below applies
        ' underline only for On.
        uxEmail.Selection.Bold = CInt(args.ToggleState) <> 0
    End Sub
    Private Sub ItalicToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ItalicToggleButton.ToggleStateChanged
        uxEmail.Selection.Italic = CInt(args.ToggleState) <> 0
    End Sub

    Private Sub UnderlineToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles UnderlineToggleButton.ToggleStateChanged
        ' Only the On state sets single underline; every other state removes underline.
        If args.ToggleState = ToggleState.On Then
            uxEmail.Selection.Underline = FontUnderlineStyle.Single
        Else
            uxEmail.Selection.Underline = FontUnderlineStyle.None
        End If


    End Sub
    Private Sub StrikeThruToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles StrikeThruToggleButton.ToggleStateChanged
        uxEmail.Selection.Strikeout = CInt(args.ToggleState) <> 0
    End Sub

    Private Sub FontColorDialogButton_Click(sender As Object, e As EventArgs) Handles FontColorDialogButton.Click


        ' The dialog opens on the selection's current color and, with AllowFullOpen off, offers no
        ' custom-color editor. Cancel leaves the selection unchanged, and focus returns to the
        ' editor in both cases.
        Using cc As New ColorDialog()
            cc.AllowFullOpen = False
            cc.AnyColor = True
            cc.Color = uxEmail.Selection.ForeColor
            cc.FullOpen = False

            If cc.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                uxEmail.Selection.ForeColor = cc.Color
                FontColorDialogButton.ForeColor = cc.Color
            End If
            uxEmail.Focus()

        End Using
    End Sub


    ''' <summary>
    ''' Works like the font color button but reads and sets TextBackColor, and shows the chosen
    ''' color as this button's ForeColor.
    ''' </summary>
    Private Sub FontBackColorDialogButton_Click(sender As Object, e As EventArgs) Handles FontBackColorDialogButton.Click

        Using cc As New ColorDialog()
            cc.AllowFullOpen = False
            cc.AnyColor = True
            cc.Color = uxEmail.Selection.TextBackColor
            cc.FullOpen = False

            If cc.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                uxEmail.Selection.TextBackColor = cc.Color
                FontBackColorDialogButton.ForeColor = cc.Color
            End If
            uxEmail.Focus()

        End Using

    End Sub

    Private Sub ImageButton_Click(sender As Object, e As EventArgs) Handles ImageButton.Click
        ' No Filter is set, so the dialog lists every file type. The chosen file is inserted as an
        ' image at the caret's location and text position.
        Using [of] As New OpenFileDialog
            [of].AddExtension = True
            [of].CheckFileExists = True
            [of].CheckPathExists = True
            [of].Title = "Select Image to Insert"
            [of].Multiselect = False
            If [of].ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim img As New TXTextControl.Image()
                img.FileName = [of].FileName
                img.Location = uxEmail.InputPosition.Location

                uxEmail.Images.Add(img, uxEmail.InputPosition.TextPosition)
            End If
        End Using
    End Sub

End Class
