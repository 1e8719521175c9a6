' Drives the email editor's formatting toolbar, template insertion and secure-subject toggle. The
' toolbar handlers write alignment, font name and size into the uxEmail selection and then give
' focus back to the editor. The grow and shrink buttons change the size drop-down, whose change
' handler applies the new size. A per-name cache of preview fonts styles the font list and is
' disposed when the form closes. The secure checkbox adds or strips a subject prefix taken from
' the company options, or a default prefix.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Styles.Docking
Imports Telerik.WinControls
Imports dalreZa
Imports System.Security.Cryptography.X509Certificates
Imports EASendMail
Imports System.Net.Mime
Imports Newtonsoft.Json

Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm


#Region "Formatting Toolbar"

    ''' <summary>
    ''' Applies the chosen alignment, then sets all four toggles from the selection's actual
    ''' alignment, so the clicked button behaves like a radio option.
    ''' </summary>
    Private Sub Alignment_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles AlignLeftToggleButton.ToggleStateChanged, AlignCenterToggleButton.ToggleStateChanged, AlignRightToggleButton.ToggleStateChanged, AlignJustifyToggleButton.ToggleStateChanged
        Dim button As CommandBarToggleButton = CType(sender, CommandBarToggleButton)
        If button IsNot Nothing Then
            If button.ToggleState = Enumerations.ToggleState.On Then
                Select Case button.Name
                    Case "AlignLeftToggleButton"
                        uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left
                    Case "AlignRightToggleButton"
                        uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right
                    Case "AlignCenterToggleButton"
                        uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center
                    Case "AlignJustifyToggleButton"
                        uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify
                End Select
                ' The comparison converts to 1 on a match and 0 otherwise, which gives On for the
                ' current alignment and Off for the rest. If a button switched Off raises this
                ' handler again, it falls outside the On branch above.
                AlignLeftToggleButton.ToggleState = System.Math.Abs(Convert.ToInt32(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left))
                AlignRightToggleButton.ToggleState = System.Math.Abs(Convert.ToInt32(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right))
                AlignCenterToggleButton.ToggleState = System.Math.Abs(Convert.ToInt32(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center))
                AlignJustifyToggleButton.ToggleState = System.Math.Abs(Convert.ToInt32(uxEmail.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify))
            End If
            uxEmail.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keyed by font family name. One 10-point Font per name is reused on every redraw of that
    ''' drop-down item, and the cache owns each Font until the form closes.
    ''' </summary>
    Private ReadOnly fontPreviewCache As New System.Collections.Generic.Dictionary(Of String, Font)

    Private Sub FontPreviewCache_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Disposes every cached preview font, then clears the dictionary so it holds no disposed
        ' instances.
        For Each previewFont As Font In fontPreviewCache.Values
            previewFont.Dispose()
        Next
        fontPreviewCache.Clear()
    End Sub

    Private Sub FontNameDropDown_VisualItemFormatting(ByVal sender As Object, ByVal args As VisualItemFormattingEventArgs) Handles FontNameDropDown.VisualItemFormatting
        Try
            Dim previewFont As Font = Nothing
            ' The font is built only the first time a name is formatted. Any exception here is
            ' swallowed, so the item keeps its current font.
            If Not fontPreviewCache.TryGetValue(args.VisualItem.Text, previewFont) Then
                previewFont = New Font(args.VisualItem.Text, 10)
                fontPreviewCache(args.VisualItem.Text) = previewFont
            End If
            CType(args.VisualItem, VisualElement).[Font] = previewFont
        Catch ex As Exception

        End Try
    End Sub
    Private Sub FontNameDropDown_SelectedValueChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles FontNameDropDown.SelectedValueChanged
        If FontNameDropDown.SelectedItem IsNot Nothing Then
            Dim fontName As String = FontNameDropDown.Text
            ' Empty drop-down text leaves the selection's font unchanged. Focus returns to the
            ' editor either way.
            If fontName.Length > 0 Then
                uxEmail.Selection.FontName = fontName
            End If
            uxEmail.Focus()
        End If
    End Sub

    Private Sub FontSizeDropDown_SelectedValueChanged(ByVal sender As Object, ByVal e As Telerik.WinControls.UI.Data.ValueChangedEventArgs) Handles FontSizeDropDown.SelectedValueChanged
        If FontSizeDropDown.SelectedItem IsNot Nothing Then
            ' The text must parse as an integer. The editor takes sizes in twips, so 12 points
            ' becomes 12 × 20 = 240.
            Dim fontSize As Integer = CInt(FontSizeDropDown.Text.Trim())
            uxEmail.Selection.FontSize = fontSize * 20
            uxEmail.Focus()
        End If
    End Sub

    Private Sub FontLargerButton_Click(sender As Object, e As EventArgs) Handles FontLargerButton.Click
        ' Reads the displayed size and sets SelectedValue, relying on
        ' FontSizeDropDown_SelectedValueChanged to apply the new size to the editor.
        Dim currentSize As Integer = CInt(FontSizeDropDown.Text)
        currentSize += 1
        FontSizeDropDown.SelectedValue = currentSize
    End Sub

    Private Sub FontSmallerButton_Click(sender As Object, e As EventArgs) Handles FontSmallerButton.Click
        Dim currentSize As Integer = CInt(FontSizeDropDown.Text)
        currentSize -= 1
        ' Floor of 6 points: decrementing from 6 gives 5, which is clamped back to 6.
        If currentSize < 6 Then
            currentSize = 6
        End If
        FontSizeDropDown.SelectedValue = currentSize
    End Sub
#End Region

#Region "Misc Buttons"

    Private Sub uxEmail_KeyDown(sender As Object, e As KeyEventArgs) Handles uxEmail.KeyDown
        ' Ctrl+A selects the whole email body.
        If e.Control AndAlso e.KeyCode = Keys.A Then
            uxEmail.SelectAll()
        End If
    End Sub

    Private Sub btnTemplate_Click(sender As Object, e As EventArgs) Handles btnTemplate.Click
        ' Late-bound COM object. The first args entry starts it, and template 2 is then fetched
        ' with the second entry.
        Dim starter As Object = CreateObject("IxmeFen.StartProgram")
        starter.Start(args(0))
        Dim emailContents As String = starter.SpeedTextEmailTemplate(2, args(1))

        If Not String.IsNullOrEmpty(emailContents) Then
            ' Insert mode keeps the template from overwriting text at the caret. RTF is loaded as
            ' formatted content, other text goes in as plain text, and an empty result inserts
            ' nothing.
            uxEmail.InsertionMode = TXTextControl.InsertionMode.InsertText
            If HelperFunctions.IsRTFText(emailContents) Then
                uxEmail.Selection.Load(emailContents, TXTextControl.StringStreamType.RichTextFormat)
            Else
                uxEmail.Selection.Text = emailContents
            End If
        End If
    End Sub
#End Region

#Region "Secure Send"
    Private Sub ckSecure_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ckSecure.ToggleStateChanged
        ' Checking prepends the company trigger word, or "Secure: " when none is set. The trigger
        ' word is prepended as-is, with no separator added.
        If ckSecure.Checked = True Then
            If String.IsNullOrEmpty(companyEmailOptions.SecureTriggerWord) Then
                uxSubject.Text = "Secure: " & uxSubject.Text
            Else
                uxSubject.Text = companyEmailOptions.SecureTriggerWord & uxSubject.Text
            End If
        Else
            ' Unchecking strips the same prefix only if the subject still starts with it. For
            ' example, "Secure: Invoice" loses the 8 characters of "Secure: " and becomes
            ' "Invoice", while an edited prefix is left alone.
            If String.IsNullOrEmpty(companyEmailOptions.SecureTriggerWord) Then
                If uxSubject.Text.StartsWith("Secure: ") Then
                    uxSubject.Text = uxSubject.Text.Remove(0, 8)
                End If
            Else
                If uxSubject.Text.StartsWith(companyEmailOptions.SecureTriggerWord) Then
                    uxSubject.Text = uxSubject.Text.Remove(0, companyEmailOptions.SecureTriggerWord.Length)
                End If
            End If
        End If
    End Sub


#End Region

End Class
