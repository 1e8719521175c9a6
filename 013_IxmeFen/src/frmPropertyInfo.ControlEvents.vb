' Handles the control events of the property-entry form. The ZIP and state entries keep the state,
' county and city lists in step. Properties of the current file are added and deleted through the
' BLL classes, and the short-form legal box is flagged when the legal fields no longer compose the
' text the system last built. Form-level fields tie the handlers together: props holds the file's
' property list, previousProperty names the property a delete acts on, bLoadingData suppresses
' checks while data is bound, and sSystemComposedShortFormLegal is the baseline for the legal
' warning. The Finished, Next and Previous buttons only set iWhichWay to 0, 1 or -1 and close.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.DBF

Partial Public Class frmPropertyInfo
	Inherits Telerik.WinControls.UI.RadForm

	''' <summary>
	''' Although named for Leave, this runs on every state selection change. It loads all ZIPCODE
	''' rows for the selected state, fills the county and city combos with distinct sorted names,
	''' then recalculates the tax and recording figures.
	''' </summary>
	Private Sub cboStates_Leave(eventSender As Object, eventArgs As EventArgs) Handles cboStates.SelectedValueChanged
		'Set the county combo box properly
		Dim counties As List(Of String)
		Dim county As String
		Dim cities As List(Of String)

		Dim listCounty As List(Of ZIPCODE)

		' With the placeholder or no selection there is nothing to load, and the existing county
		' and city items are left in place.
		If cboStates.SelectedValue = "--- Please Select ---" OrElse cboStates.SelectedValue Is Nothing Then
			Exit Sub
		End If

		'Load counties
		listCounty = New ZipCodeBLL(dataPath.DatabasesPath, dbEngine).GetRecord(cboStates.SelectedValue)
		' Distinct then OrderBy lists each county once, alphabetically; rows for counties B, A, B
		' give A, B.
		counties = (From i As ZIPCODE In listCounty
					Select countyName = i.COUNTY
					).Distinct.OrderBy(Function(i) i).ToList

		' Cleared first so a new state does not append to the previous state's counties.
		cboCounty.Items.Clear()
		For Each county In counties
			cboCounty.Items.Add(county)
		Next

		'Load cities
		cities = (From i As ZIPCODE In listCounty
				  Select i.CITY
					).Distinct.OrderBy(Function(i) i).ToList


		cboCity.Items.Clear()
		For Each city As String In cities
			cboCity.Items.Add(city)
		Next

		GetTaxRecordingCalculations()

	End Sub

	''' <summary>
	''' Saves the screen to the current property and clears the fields. It then inserts a blank
	''' property for the current file, reloads the file's properties and selects the last combo item
	''' as the new one.
	''' </summary>
	Private Sub cmdAdd_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAdd.Click
		Dim BL As PropertyBLL
		Dim newProperty As [PROPERTY]
		Dim ret As Boolean
		Dim sText As String
		Dim fileProperty As [PROPERTY]

		' From here any runtime error is skipped and the next line runs, so a failed save or
		' update does not stop the remaining steps.
		On Error Resume Next

		uxPropertyAddress.Text = ""

		' Saving must come before ClearFields, or the edits on screen would be lost.
		SaveScreenValues()

		ClearFields()

		' The new record carries only PROPIDENT -1; every other field keeps its default.
		newProperty = New [PROPERTY] With {.PROPIDENT = -1}
		BL = New PropertyBLL(dataPath.DatabasesPath, dbEngine)

		ret = BL.UpdateRecord(newProperty, FileInfo.Instance.CurrentFileNo)

		If ret Then
			'Set the current index to the newly added one (last index of the combo box)
			'Note that list box indices start at 0

			props = BL.GetRecord(FileInfo.Instance.CurrentFileNo)

			cboProperty.Items.Clear()
			Dim nCount As Integer = 0
			For Each fileProperty In props
				nCount += 1
				Dim item = New Telerik.WinControls.UI.RadListDataItem()

				' Labels count from 1, so three properties read "Property 1 of 3" to "Property 3
				' of 3"; each item's Value holds its PROPIDENT.
				sText = "Property " & nCount & " of " & props.Count
				item.Text = sText
				item.Value = fileProperty.PROPIDENT

				cboProperty.Items.Add(item)
			Next
			SetPropertyCombo()

			' Indices start at 0, so with 3 properties Count - 1 selects index 2, the last one.
			cboProperty.SelectedIndex = props.Count - 1

			txtParcelID.Focus()
		End If

	End Sub

	''' <summary>
	''' Asks for confirmation with No as the default button, then deletes previousProperty rather
	''' than the combo selection. The parcel, existing mortgage, deed and outsale records for that
	''' property are removed only when the property delete returns True. The combo is then rebuilt
	''' starting at the first property.
	''' </summary>
	Private Sub cmdDelete_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDelete.Click
		Dim msg As String
		Dim response As Short
		Dim BL As New PropertyBLL(dataPath.DatabasesPath, dbEngine)
		Dim Prop As [PROPERTY]
		Dim Ret As Boolean

		If cboProperty.SelectedItem Is Nothing Then
			Exit Sub
		End If

		On Error Resume Next

		msg = "Deleting this property will remove the legal description, existing mortgages, deeds, outsales, assessments, taxes, exceptions and requirements." & vbCr & vbCr & "Delete?"
		response = MsgBox(msg, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Me.Text)
		If response = MsgBoxResult.No Then
			Exit Sub
		End If

		Prop = BL.GetRecord(previousProperty)

		'Delete the property
		Ret = BL.DeleteRecord(previousProperty)

		If Ret Then
			'Delete the parcel records
			Ret = (New ParcelBLL(dataPath.DatabasesPath, dbEngine)).DeleteRecord(FileInfo.Instance.CurrentFileNo, previousProperty)

			Dim existMtgId As List(Of Integer)
			' The returned integer list is passed on to remove the matching mortgage-at records;
			' an empty list skips that step.
			existMtgId = (New ExistMtgBLL(dataPath.DatabasesPath, dbEngine)).DeleteRecord(FileInfo.Instance.CurrentFileNo, previousProperty)
			If existMtgId.Count > 0 Then
				'delete the exist Mortgage At records
				Ret = (New ExistMtgAtBLL(dataPath.DatabasesPath, dbEngine)).DeleteRecord(existMtgId)
			End If

			'Delete the deed records
			Ret = (New DeedsBLL(dataPath.DatabasesPath, dbEngine)).DeleteRecord(FileInfo.Instance.CurrentFileNo, previousProperty)

			'Delete the outsale records
			Ret = (New OutSalesBLL(dataPath.DatabasesPath, dbEngine)).DeleteRecord(FileInfo.Instance.CurrentFileNo, previousProperty)

		End If

		' These resets make LoadProperties select the first remaining property.
		previousProperty = -1
		currentPropertyIndex = 0
		'Clear screen and reload after delete
		LoadProperties()

		SetPropertyCombo()

	End Sub

	Private Sub cmdFinished_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdFinished.Click
		' 0 records Finished; Next and Previous store 1 and -1 the same way before closing.
		iWhichWay = 0

		Me.Close()
	End Sub

	Private Sub cmdNext_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdNext.Click
		iWhichWay = 1

		Me.Close()
	End Sub

	Private Sub cmdPrevious_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdPrevious.Click
		iWhichWay = -1

		Me.Close()
	End Sub

	''' <summary>
	''' Rebuilds the compose sequence, the county label and the short legal text, and makes that
	''' text the new baseline.
	''' </summary>
	Private Sub cmdReloadLegal_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdReloadLegal.Click
		'We need to do a complete reload here.  This entails chaning the label and then configuring the shortform legal....
		On Error Resume Next

		legal = ShortFormLegalRoutines.GetShortFormLegalComposeSequence()
		lblCounty.Text = legal.sSFLglCountyParish & ":"
		With txtShortLegal
			' The "Loading" tag tells txtShortLegal_TextChanged to skip highlighting for this one
			' text set and clear the tag.
			.Tag = "Loading"
			.Text = ComposeShortFormLegalDescription()
			' This composed text becomes the baseline that CheckForShortFormLegalWarning compares
			' against.
			sSystemComposedShortFormLegal = .Text
			.BackColor = Color.White
		End With
	End Sub

	Public Sub mnuFinished_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuFinished.Click
		cmdFinished_Click(cmdFinished, New System.EventArgs())
	End Sub

	Public Sub mnuListsShortFormLegalSequence_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuListsShortFormLegalSequence.Click
		Dim wShortFormLegal As IxmeFen.Model.ShortFormLegal
		Dim f As Form

		'Save first so the change to the short form legal sequence shows
		SaveScreenValues()
		' Stores the current selection in previousProperty, the same field the delete handler acts
		' on.
		previousProperty = cboProperty.SelectedValue
		'Centre form on screen
		f = New frmShortFormLegalSequence With {.nLeft = Me.Left, .nTop = Me.Top}
		f.ShowDialog()

		wShortFormLegal = ShortFormLegalRoutines.GetShortFormLegalComposeSequence()
		lblCounty.Text = wShortFormLegal.sSFLglCountyParish & ":"
		_lblPlatMap_2.Text = wShortFormLegal.sSFLglBookDescription & ":"

		'Update Type label to be Inst/Bk when using instruments
		If scTax.USEINSTRMT = True Then
			_lblPlatMap_2.Text = "Inst/Bk:"
			_lblPlatMap_1.Visible = False
			txtPage.Text = String.Empty
			txtPage.Visible = False
			fraPlat.Refresh()
		End If

		' The baseline is not recomposed here. If the new sequence changes the composed text, the
		' box stays highlighted until the legal is reloaded.
		CheckForShortFormLegalWarning()
	End Sub

	Public Sub mnuListsSubCondo_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuListsSubCondo.Click
		Dim frm As New frmSubCondoMaintenance
		Dim BL As SubCondoDAL

		'Centre form on screen
		frm.nLeft = Me.Left
		frm.nTop = Me.Top
		Dim f As Form = frm
		f.ShowDialog()

		' The cached subdivision/condo list is refreshed only when the dialog reports a change.
		If frm.updateCondolist Then

			BL = New SubCondoDAL(dataPath.DatabasesPath, dbEngine)
			xSubCondo = BL.GetRecord

		End If
	End Sub

	''' <summary>
	''' Both radio buttons share this handler. Unchecking also raises the event, so only the newly
	''' checked button acts: Tag "B" fills the buyer address and any other tag the seller address.
	''' </summary>
	Private Sub _optBuyerSellerAddress_0_CheckedChanged(sender As Object, e As EventArgs) Handles optBuyerSellerAddress_1.CheckStateChanged, optBuyerSellerAddress_0.CheckStateChanged

		Dim objCbo As Telerik.WinControls.UI.RadRadioButton

		objCbo = sender

		If objCbo.IsChecked Then
			'only take action if this guy got set to true
			If objCbo.Tag = "B" Then
				FillInAddress("B")
				_optBuyerSellerAddress_0.TabStop = False
			Else
				FillInAddress("S")
				optBuyerSellerAddress_0.TabStop = False
			End If
		End If
	End Sub

	Private Sub txtBlock_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtBlock.TextChanged
		' While bLoadingData is set, text set by code does not trigger the legal warning check.
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtBook_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtBook.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtOtherInfo_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtOtherInfo.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		' Modifier keys sit in the upper bits of KeyData, so dividing by &H10000 gives 1 for
		' Shift, 2 for Ctrl and 4 for Alt; Ctrl+A (&H20041) gives 2.
		Dim Shift As Short = eventArgs.KeyData \ &H10000
	End Sub

	Private Sub txtDistrict_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtDistrict.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtImprovements_Enter(eventSender As Object, eventArgs As EventArgs)
		Dim objCtl As NumericControl

		objCtl = txtImprovements

		If String.IsNullOrEmpty(objCtl.TextAlign) Then
			objCtl.BackColor = ColorTranslator.FromOle(13758385)
		End If
	End Sub

	Private Sub txtImprovements_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtImprovements.Validating
		' Cancel is read and written back unchanged, so this never blocks leaving the field; it
		' only recomputes the total, e.g. 100000 + 50000 + 0 = 150000.
		Dim Cancel As Boolean = eventArgs.Cancel
		txtImprovements.BackColor = Color.White

		txtTotal.Value = txtLand.DecimalValue + txtImprovements.DecimalValue + txtOther.DecimalValue
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub txtLandLot_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtLot.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtLand_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtLand.Validating
		Dim Cancel As Boolean = eventArgs.Cancel

		txtTotal.Value = txtLand.DecimalValue + txtImprovements.DecimalValue + txtOther.DecimalValue
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub txtLot_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtLot.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	''' <summary>
	''' Composes the legal text afresh from the current fields and compares it with the baseline. A
	''' mismatch colours the short legal box and a match resets it to white.
	''' </summary>
	Private Sub CheckForShortFormLegalWarning()
		If ComposeShortFormLegalDescription() <> sSystemComposedShortFormLegal Then
			txtShortLegal.BackColor = ColorTranslator.FromOle(16577001)
		Else
			txtShortLegal.BackColor = Color.White
		End If
	End Sub

	Private Sub txtLot_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtLot.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		eventArgs.KeyChar = Chr(KeyAscii)
		' A NUL character is swallowed; every other key passes through unchanged.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtOtherInfo_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtOtherInfo.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		On Error Resume Next
		' Enter with the caret at position 0 (CBool(0) is False) becomes a Tab to the next
		' control. Enter anywhere else inserts a line break, e.g. with SelectionStart 12.
		If KeyAscii = Keys.Enter Then
			'Used to tab from multiline

			If Not CBool(txtOtherInfo.SelectionStart) Then
				KeyAscii = 0
				SendKeys.Send("{TAB}")
			End If
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtOther_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtOther.Validating
		Dim Cancel As Boolean = eventArgs.Cancel

		txtTotal.Value = txtLand.DecimalValue + txtImprovements.DecimalValue + txtOther.DecimalValue
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub txtPage_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtPage.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtSection_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtSection.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtShortLegal_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtShortLegal.TextChanged
		'This is to keep the default SFL from showing up in all colors.
		If txtShortLegal.Tag = "Loading" Then
			txtShortLegal.Tag = String.Empty
		Else
			' Any manual edit colours the box. CheckForShortFormLegalWarning on Leave can turn it
			' white again, because that check compares the composed text with the baseline, not
			' the typed text.
			txtShortLegal.BackColor = ColorTranslator.FromOle(16577001)
		End If
	End Sub

	Private Sub txtShortLegal_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtShortLegal.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
	End Sub

	Private Sub txtShortLegal_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtShortLegal.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		On Error Resume Next
		If KeyAscii = Keys.Enter Then
			'Used to tab from multiline

			If Not CBool(txtShortLegal.SelectionStart) Then
				KeyAscii = 0
				SendKeys.Send("{TAB}")
			End If
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtShortLegal_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtShortLegal.Leave
		bMultiLineTextWithFocus = False
		' The caret returns to the start, so on re-entry a leading Enter tabs onward rather than
		' adding a line.
		txtShortLegal.SelectionStart = 0

		CheckForShortFormLegalWarning()
	End Sub

	Private Sub txtTaxesShown_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles txtTaxesShown.KeyDown
		Dim KeyCode As Short = eventArgs.KeyCode
		Dim Shift As Short = eventArgs.KeyData \ &H10000
	End Sub

	Private Sub txtTaxesShown_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtTaxesShown.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

		On Error Resume Next
		If KeyAscii = Keys.Enter Then
			'Used to tab from multiline

			If Not CBool(txtTaxesShown.SelectionStart) Then
				KeyAscii = 0
				SendKeys.Send("{TAB}")
			End If
		End If

		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtTotal_Validating(eventSender As Object, eventArgs As System.ComponentModel.CancelEventArgs) Handles txtTotal.Validating
		Dim Cancel As Boolean = eventArgs.Cancel
		txtTotal.BackColor = Color.White

		' The total drives land backwards: a total of 200000 with improvements of 150000 and other
		' of 10000 gives land 40000. The three parts and the total stay consistent whichever side
		' is edited.
		txtLand.Value = txtTotal.DecimalValue - txtImprovements.DecimalValue - txtOther.DecimalValue
		eventArgs.Cancel = Cancel
	End Sub

	Private Sub txtTownship_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtTownship.Leave
		GetTaxRecordingCalculations()
	End Sub

	Private Sub txtUnit_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtUnit.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtUnit_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtUnit.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtWeek_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles txtWeek.TextChanged
		If Not bLoadingData Then
			CheckForShortFormLegalWarning()
		End If
	End Sub

	Private Sub txtWeek_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles txtWeek.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub txtZip_Change(eventSender As Object, eventArgs As EventArgs) Handles txtZip.TextChanged
		' Text set before the control has a window handle, such as during form construction,
		' triggers no lookup.
		If txtZip.IsHandleCreated Then
			If txtZip.Text Is Nothing Then
				cboStates.Text = ""
				cboStates.SelectedValue = Nothing
				cboCounty.Items.Clear()
				cboCity.Items.Clear()
			Else
				' The mask characters "_" and "-" are stripped, so "12345-____" becomes "12345";
				' an empty result clears the state and both lists.
				Dim sZip As String = txtZip.Text.ToString().Replace("_", "").Replace("-", "")

				If String.IsNullOrEmpty(sZip) Then
					cboStates.Text = ""
					cboStates.SelectedValue = Nothing
					cboCounty.Items.Clear()
					cboCity.Items.Clear()
					Exit Sub
				End If

				' Any error from clearing the state selection is ignored so the lookup can
				' continue.
				Try
					Me.cboStates.SelectedValue = Nothing
				Catch ex As Exception
				End Try

				sZip = txtZip.Text.ToString().Replace("_", "").Replace("-", "")

				' The lookup waits for at least five digits and uses only the first five, so
				' "123456789" looks up "12345".
				If Len(sZip) >= 5 Then
					cboCity.Items.Clear()
					cboCounty.Items.Clear()

					Dim myZip As New ZipCodeBLL(dataPath.DatabasesPath, dbEngine)
					Dim listCounty As List(Of ZIPCODE) = myZip.GetRecordByZip(sZip.Substring(0, 5))
					' A non-zero Count counts as True. Setting the state raises the state handler,
					' which fills the lists for the whole state; the lines below then replace the
					' counties with this ZIP's and preselect the first.
					If listCounty.Count Then
						cboStates.SelectedValue = listCounty(0).STATE

						cboCounty.Items.Clear()
						For Each rec As ZIPCODE In listCounty
							cboCounty.Items.Add(rec.COUNTY)
						Next rec
						cboCity.Text = listCounty(0).CITY
						If cboCounty.Items.Count > 0 Then
							cboCounty.SelectedIndex = 0
						End If
					End If
					' The legal description is rebuilt for the new location before the county
					' leave logic runs.
					cmdReloadLegal.PerformClick()
					cboCounty_Leave(cboCounty, New System.EventArgs())
				End If

			End If
		End If

	End Sub

	Private Sub txtZip_Leave(eventSender As Object, eventArgs As EventArgs) Handles txtZip.Leave
		GetTaxRecordingCalculations()
	End Sub

	''' <summary>
	''' Builds the character-count tooltip: 0 and "40" give "40 characters maximum", and 12 and "40"
	''' give "12 of 40 characters maximum".
	''' </summary>
	Private Function ToolTipCharactersOfMax(ByRef nLenText As Integer, ByRef sMaxCharacters As String) As String
		If nLenText = 0 Then
			ToolTipCharactersOfMax = sMaxCharacters & " characters maximum"
		Else
			ToolTipCharactersOfMax = nLenText & " " & "of" & " " & sMaxCharacters & " " & "characters maximum"
		End If
	End Function

	Private Sub SetPropertyCombo()
		On Error Resume Next

		' The property selector and delete button are shown only when the file has two or more
		' properties.
		If props.Count <= 1 Then
			lblPropertyNumberIndex.Visible = False
			cboProperty.Visible = False
			cmdDelete.Visible = False
		Else
			lblPropertyNumberIndex.Visible = True
			cboProperty.Visible = True
			cmdDelete.Visible = True
		End If

	End Sub


	''' <summary>
	''' The subdivision/condo list is loaded once and cached. Binding Nothing first forces a full
	''' rebind, and bLoadingData makes SelectedValueChanged ignore the selection changes that
	''' binding raises.
	''' </summary>
	Private Sub cboSubcondo_DropDownOpening(ByVal sender As Object, ByVal e As EventArgs) Handles cboSubcondo.DropDownOpening
		If xSubCondo Is Nothing Then
			xSubCondo = New SubCondoDAL(dataPath.DatabasesPath, dbEngine).GetRecord()
		End If

		bLoadingData = True

		Cursor.Current = Cursors.WaitCursor

		cboSubcondo.DataSource = Nothing
		cboSubcondo.DataSource = xSubCondo

		bLoadingData = False

		Cursor.Current = Cursors.Default

	End Sub

	''' <summary>
	''' Copies the picked row onto the form, field by field, skipping empty values; rows with an
	''' empty CODE are ignored. The ZIP goes first, so the lookup it triggers runs before the row's
	''' own city, state and county text overwrites the result.
	''' </summary>
	Private Sub cboSubcondo_SelectedValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cboSubcondo.SelectedValueChanged

		If cboSubcondo.SelectedItem Is Nothing Then Exit Sub

		If bLoadingData Then Exit Sub

		Dim r As SUBCONDO = cboSubcondo.SelectedItem.DataBoundItem
		If r Is Nothing Then Exit Sub

		If String.IsNullOrEmpty(r.CODE) Then Exit Sub

		If Not String.IsNullOrEmpty(r.ZIP) Then
			txtZip.Text = r.ZIP
		End If

		If Not String.IsNullOrEmpty(r.CITY) Then
			cboCity.Text = r.CITY
		End If

		If Not String.IsNullOrEmpty(r.STATE) Then
			cboStates.Text = r.STATE
		End If

		If Not String.IsNullOrEmpty(r.COUNTY) Then
			cboCounty.Text = r.COUNTY
		End If

		If Not String.IsNullOrEmpty(r.NAME) Then
			txtSubCondo.Text = r.NAME
		End If

		If Not String.IsNullOrEmpty(r.PARCELID) Then
			txtParcelID.Text = r.PARCELID
		End If

		If Not String.IsNullOrEmpty(r.BOOKNO) Then
			txtBook.Text = r.BOOKNO
		End If

		If Not String.IsNullOrEmpty(r.PAGENO) Then
			txtPage.Text = r.PAGENO
		End If
	End Sub

	Private Sub cboSubcondo_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles cboSubcondo.KeyPress
		' Each typed character is converted to upper case before the combo sees it.
		e.KeyChar = e.KeyChar.ToString.ToUpper.ToCharArray()(0)
	End Sub

	Private Sub frmPropertyInfo_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
		Me.Dispose()
	End Sub

	''' <summary>
	''' Rebuilds the property combo from the stored records and selects currentPropertyIndex, which
	''' must fall within the reloaded list.
	''' </summary>
	Private Sub LoadProperties()
		cboProperty.Items.Clear()

		props = New PropertyBLL(dataPath.DatabasesPath, dbEngine).GetRecord(FileInfo.Instance.CurrentFileNo)

		Dim nCount As Integer = 0

		For Each fileProperty As [PROPERTY] In props
			nCount += 1
			Dim item = New Telerik.WinControls.UI.RadListDataItem()

			Dim sText = "Property " & nCount & " of " & props.Count
			item.Text = sText
			item.Value = fileProperty.PROPIDENT
			cboProperty.Items.Add(item)
		Next

		cboProperty.SelectedIndex = currentPropertyIndex

		SetPropertyCombo()

	End Sub

	Private Sub mnuListsPropertyTypes_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnuListsPropertyTypes.Click
		Using frm As New frmPrefixJoining
			frm.iPrefixDataBase = ListsDatabases.iPropertyTypes_ListsDB
			'Centre form on screen
			Dim f As Form
			f = frm
			f.ShowDialog()

		End Using
	End Sub

	Private Sub UxPropertyAddress_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles uxPropertyAddress.KeyPress
		' Once an address has been picked, only Delete and Backspace are accepted. Either one
		' clears the flag so typing works again.
		' Delete raises no KeyPress, so it is handled in KeyDown.
		If (e.KeyChar <> vbBack) AndAlso addressSelected Then
			e.Handled = True
		ElseIf (e.KeyChar = vbBack) Then
			addressSelected = False

		End If
	End Sub

	Private Sub UxPropertyAddress_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles uxPropertyAddress.KeyDown
		If e.KeyCode = Keys.Delete Then
			addressSelected = False
		End If
	End Sub

	Private Sub GetRetslyData()
		' Address text containing "USA" locks further typing through addressSelected. It starts
		' the background worker unless one is already running, and workerrunning is set before
		' RunWorkerAsync so a second call cannot start it twice.
		If uxPropertyAddress.Text.Contains("USA") Then
			addressSelected = True

			If workerrunning = False Then
				rwbWaitingBar.Visible = True
				rwbWaitingBar.StartWaiting()
				workerrunning = True
				BackgroundWorker1.RunWorkerAsync()
			End If
		End If


	End Sub

	Private Sub txtStreet_TextChanging(ByVal sender As Object, ByVal e As Telerik.WinControls.TextChangingEventArgs) Handles txtStreet.TextChanging
		' The street text change is cancelled whenever checkAddress returns True.
		e.Cancel = checkAddress()
	End Sub
End Class
