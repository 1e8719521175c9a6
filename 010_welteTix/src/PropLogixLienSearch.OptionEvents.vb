' Event handlers for the lien search form's options, which consult the form's shared partner and
' PropLogixSelection fields. They confirm rush orders, draw file-type icons in the attached
' documents grid, and lock the order type dropdown. When an order type is picked, they also show
' or hide the product type list.
Imports welteTix.IconClass
Imports Telerik.WinControls
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI

Partial Public Class PropLogixLienSearch
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxRushCheckBox_ToggleStateChanging(sender As Object, args As StateChangingEventArgs) Handles uxRushCheckBox.ToggleStateChanging
        ' Only these two partners are asked to confirm; for any other partner the box toggles
        ' freely.
        Select Case partner
            Case "PropLogix", "ProLienSearch"
                ' Turning the box off never prompts; answering No cancels the change so the box
                ' stays off.
                If args.NewValue = ToggleState.On Then
                    If MessageBox.Show("By marking this order as 'Rush' you agree to pay any Rush Fees incurred. Do you wish to continue?", "Rush Order", MessageBoxButtons.YesNo) = DialogResult.No Then
                        args.Cancel = True
                    End If
                End If
        End Select
    End Sub
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxAttachDocumentsGridView.CellFormatting
        ' If the current cell belongs to the DocName column, show the file type icon in it
        If e.Column.Name.ToLower = "docname" Then
            Dim Extension As String = System.IO.Path.GetExtension(e.CellElement.Text)
            ' The cache key must always start with a dot, so one is added when the extension lacks
            ' it.
            If Extension.IndexOf(".") = -1 Then
                Extension = "." & Extension
            End If
            ' Each extension's icon is fetched once and reused from ImageList1 for later cells.
            If Not ImageList1.Images.ContainsKey(Extension) Then
                ImageList1.Images.Add(Extension, GetSmallIconFromExtension(Extension).ToBitmap)
            End If
            CType(e.CellElement, LightVisualElement).Image = ImageList1.Images(Extension)
            CType(e.CellElement, LightVisualElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleLeft
            CType(e.CellElement, LightVisualElement).TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Grid cell elements are reused across columns while scrolling, so without these
            ' resets an icon could linger in non-DocName cells.
            e.CellElement.ResetValue(LightVisualElement.ImageProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.ImageAlignmentProperty, ValueResetFlags.Local)
            e.CellElement.ResetValue(LightVisualElement.TextImageRelationProperty, ValueResetFlags.Local)
        End If
    End Sub
    Private Sub uxOrderTypesDropDown_PopupOpening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles uxOrderTypesDropDown.PopupOpening
        ' When PropLogixSelection is 1 or 2, the popup is cancelled so the order type cannot be
        ' changed.
        Select Case PropLogixSelection
            Case 1, 2
                e.Cancel = True
        End Select
    End Sub
    Private Sub uxOrderTypesDropDown_SelectedValueChanged(sender As Object, e As EventArgs) Handles uxOrderTypesDropDown.SelectedValueChanged
        If PropLogixSelection = 0 Then
            ' Order types 3, 29 and 31 have no product types, so the list is hidden and unchecked,
            ' and the grid grows to end 8 pixels above the Get button.
            If uxOrderTypesDropDown.SelectedValue = 3 OrElse uxOrderTypesDropDown.SelectedValue = 29 OrElse uxOrderTypesDropDown.SelectedValue = 31 Then
                uxProductTypeLabel.Visible = False
                uxProductTypesListBox.Visible = False
                uxProductTypesListBox.UncheckAllItems()
                uxAttachDocumentsGridView.Height = uxGetLienSearchButton.Top - uxAttachDocumentsGridView.Top - 8
            Else
                uxProductTypeLabel.Visible = True
                uxProductTypesListBox.Visible = True
                SelectProductOptions(uxOrderTypesDropDown.Text)
            End If
        End If
    End Sub
End Class
