' Keeps the buyers/sellers form laid out and lets the user reorder entries. Column sizing runs
' once a resize ends, while control widths follow every Resize tick. The Up and Down buttons swap
' the BSORDER of the selected entry with its neighbour in the buyers or sellers list, which one
' chosen by iCurrentTab. They read the grid's selected row index straight into that list, so grid
' rows must stay in list order. Each move then rebuilds the joined names and re-enables the
' address controls.
Imports System.ComponentModel
Imports CALMENO.BLL
Imports CALMENO.BLL.Services
Imports CALMENO.DAL
Imports CALMENO.COM.Model.Constants
Imports CALMENO.DAL.EDMX
Imports Telerik.WinControls.UI

Partial Class frmBuyersSellers
	Inherits Telerik.WinControls.UI.RadForm

	''' <summary>
	''' This routine properly resizes the columns in the grid.
	''' </summary>
	Private Sub ResizeGridColumns()

		' SuspendUpdate and ResumeUpdate must stay paired or the grid stays frozen.
		BSGrid.SuspendUpdate() 'Turn off updates flag until the updates are completed or the reszing will take forever

		'Allow autosizing of columns
		BSGrid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill

		'Autosize the columns same as double clicking on the header splitter line
		For Each bsGridColumn As GridViewDataColumn In BSGrid.Columns
			' Command and checkbox columns are pinned at their current width by setting MinWidth
			' and MaxWidth equal, so Fill mode cannot stretch them.
			Select Case bsGridColumn.RadObjectType.Name
				Case "GridViewCommandColumn", "GridViewCheckBoxColumn"
					bsGridColumn.MinWidth = bsGridColumn.Width
					bsGridColumn.MaxWidth = bsGridColumn.Width
				Case Else
					' The BSORDER column is pinned the same way as the command and checkbox
					' columns.
					If bsGridColumn.Name = "BSORDER" Then
						bsGridColumn.MinWidth = bsGridColumn.Width
						bsGridColumn.MaxWidth = bsGridColumn.Width
					Else
						' Every other column is sized to its content.
						bsGridColumn.BestFit()
					End If
			End Select
		Next
		'Do not autosize columns so we see the horizontal scrollbar...
		BSGrid.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.None

		BSGrid.ResumeUpdate() 'Turn on updates Now the autosizing is completed and we can see the results
	End Sub

	''' <summary>
	''' Runs once after the user finishes resizing, so the BestFit pass over every column is not
	''' repeated on each Resize event.
	''' </summary>
	Private Sub frmBuyersSellers_ResizeEnd(sender As Object, e As EventArgs) Handles Me.ResizeEnd
		ResizeGridColumns()
	End Sub

	Private Sub frmBuyersSellers_Resize(sender As Object, e As EventArgs) Handles Me.Resize
		' The two buttons share the top group's width equally. The Double result is rounded to an
		' Integer width, so 601 / 2 = 300.5 becomes 300.
		uxBorrowersButton.Width = grpTop.Width / 2
		uxSellersButton.Width = uxBorrowersButton.Width

		' The right frame stretches to the bottom group's right edge. Each inner frame and text
		' box keeps its left offset as a right margin too: with fraRight at 400 and fraNotes.Left
		' at 6, fraNotes becomes 388.
		fraRight.Width = grpBottom.Width - fraRight.Left
		fraTitleVested.Width = fraRight.Width - (2 * fraTitleVested.Left)
		txtTitleVestedIn.Width = fraTitleVested.Width - (2 * txtTitleVestedIn.Left)
		fraJoining.Width = fraRight.Width - (2 * fraJoining.Left)
		txtNames.Width = fraJoining.Width - (2 * txtNames.Left)
		fraNotes.Width = fraRight.Width - (2 * fraNotes.Left)
		txtNotes.Width = fraNotes.Width - (2 * txtNotes.Left)

		' Places the buttons 52 pixels below the top group plus the grid, with Delete 2 pixels
		' under Add.
		cmdAdd.Top = grpTop.Height + BSGrid.Height + 52
		cmdDelete.Top = cmdAdd.Top + cmdAdd.Height + 2

	End Sub

	Private Sub cboStates_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboStates.SelectedIndexChanged

	End Sub

	''' <summary>
	''' Makes each drop-down item use the combo box's own font whenever that item is formatted.
	''' </summary>
	Private Sub cboStates_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles cboStates.VisualListItemFormatting
		args.VisualItem.Font = cboStates.Font
	End Sub

	Private Sub cboCorpStateOfIncorporation_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles cboCorpStateOfIncorporation.VisualListItemFormatting
		args.VisualItem.Font = cboCorpStateOfIncorporation.Font
	End Sub

	Private Sub cboCity_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles cboCity.VisualListItemFormatting
		args.VisualItem.Font = cboCity.Font
		' Also sets the font on the list element itself.
		cboCity.DropDownListElement.ListElement.Font = cboCity.Font
	End Sub

	Private Sub cboJoiningPhrases_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles cboJoiningPhrases.VisualListItemFormatting
		args.VisualItem.Font = cboJoiningPhrases.Font
	End Sub

	Private Sub cboSalutations_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles cboSalutations.VisualListItemFormatting
		args.VisualItem.Font = cboSalutations.Font
	End Sub

	''' <summary>
	''' Applies the font to each item as it is bound to its data.
	''' </summary>
	Private Sub cboSalutations_ItemDataBound(sender As Object, args As ListItemDataBoundEventArgs) Handles cboSalutations.ItemDataBound
		args.NewItem.Font = cboSalutations.Font
	End Sub

	Private Sub cboCity_ItemDataBound(sender As Object, args As ListItemDataBoundEventArgs) Handles cboCity.ItemDataBound
		args.NewItem.Font = Font
	End Sub

	Private Sub cmdUp_Click(sender As Object, e As EventArgs) Handles cmdUp.Click
		Dim iCurrentRow As Integer
		Dim iNextRow As Integer
		Dim sType As String

		' Nothing happens with no selection, or when the top row is already selected.
		If BSGrid.SelectedRows.Count = 0 Then
			Exit Sub
		End If

		If BSGrid.SelectedRows(0).Index = 0 Then
			Exit Sub
		End If

		If iCurrentTab = 0 Then
			iCurrentRow = BSGrid.SelectedRows(0).Index
			' Swaps order numbers, not list positions. If the selected row has BSORDER 3 and the
			' row above has 2, they end with 2 and 3.
			iNextRow = buyers(iCurrentRow).BSORDER
			buyers(iCurrentRow).BSORDER = buyers(iCurrentRow - 1).BSORDER
			buyers(iCurrentRow - 1).BSORDER = iNextRow
			sType = "B"
		Else
			iCurrentRow = BSGrid.SelectedRows(0).Index
			iNextRow = sellers(iCurrentRow).BSORDER
			sellers(iCurrentRow).BSORDER = sellers(iCurrentRow - 1).BSORDER
			sellers(iCurrentRow - 1).BSORDER = iNextRow
			sType = "S"
		End If

		BSGrid.Refresh()

		' Rebuilds the joined names, passing the type code set above.
		BuildJoinedNames(sType)

		SetAddressControlsEnabled(True)

	End Sub

	Private Sub cmdDown_Click(sender As Object, e As EventArgs) Handles cmdDown.Click
		Dim iCurrentRow As Integer
		Dim iNextRow As Integer
		Dim sType As String

		If BSGrid.SelectedRows.Count = 0 Then
			Exit Sub
		End If

		' The last row cannot move down.
		If BSGrid.SelectedRows(0).Index = BSGrid.Rows.Count - 1 Then
			Exit Sub
		End If

		If iCurrentTab = 0 Then
			iCurrentRow = BSGrid.SelectedRows(0).Index
			iNextRow = buyers(iCurrentRow).BSORDER
			buyers(iCurrentRow).BSORDER = buyers(iCurrentRow + 1).BSORDER
			buyers(iCurrentRow + 1).BSORDER = iNextRow
			sType = "B"
		Else
			iCurrentRow = BSGrid.SelectedRows(0).Index
			iNextRow = sellers(iCurrentRow).BSORDER
			sellers(iCurrentRow).BSORDER = sellers(iCurrentRow + 1).BSORDER
			sellers(iCurrentRow + 1).BSORDER = iNextRow
			sType = "s"
		End If


		'http://www.telerik.com/help/winforms/grid-design-time-columns-rows-cells-customization.html 
		BSGrid.Rows(iCurrentRow + 1).InvalidateRow()
		' Only the two swapped rows are repainted, rather than the whole grid.
		BSGrid.Rows(iCurrentRow).InvalidateRow()

		BuildJoinedNames(sType)

		SetAddressControlsEnabled(True)
	End Sub

End Class
