' Maintains subdivision and condominium index records. A combo lists the codes loaded from
' SubCondoBLL, and selecting one fills the detail fields from the stored record. Field edits set a
' shared dirty flag through NotifyUserChange, unless bLoading marks the change as programmatic.
' Switching records, refreshing, adding or closing then offers or performs a save of those edits
' through SaveScreenValues, which passes nPreviousID to UpdateRecord and reselects the saved code.
' Typing a ZIP looks it up through ZipCodeBLL and prefills the state, city and county.
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX

Public Class frmSubCondoMaintenance

    ''' <summary>
    ''' sPreviousCode and nPreviousID identify the record being edited. UpdateRecord receives
    ''' nPreviousID. After every save sPreviousCode is reset and nPreviousID follows the selected code.
    ''' </summary>
    Private sPreviousCode As String, nPreviousID As Integer
    ''' <summary>
    ''' bLoading is raised around programmatic fills so that change handlers don't mark edits.
    ''' bChanged is the dirty flag checked before switching, refreshing, adding or closing.
    ''' </summary>
    Private bLoading As Boolean, bChanged As Boolean

    ''' <summary>
    ''' nLeft and nTop, when nonzero, override the saved window position at load. buttonClicked is 1
    ''' only between cmdAdd and the next successful save, and tells that save to reload the code
    ''' list.
    ''' </summary>
    Public nLeft As Single, nTop As Single, buttonClicked As Integer
    ''' <summary>
    ''' Set True after each successful save, so the opener can tell that the index changed.
    ''' </summary>
    Public updateCondolist As Boolean
    Private Sub frmSubCondoMaintenance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Load

        Dim sSort As String = String.Empty
        updateCondolist = False

        cboStates.DisplayMember = "Value"
        cboStates.ValueMember = "Value"
        ' The state combo binds the state string as both display and value, so txtZip_Change can
        ' select a state by setting SelectedValue to a ZIP record's STATE.
        cboStates.DataSource = Helper.GetStates(True)

        txtSubCondo.MaxLength = 140
        ToolTip1.SetToolTip(txtSubCondo, "Maximum of " & txtSubCondo.MaxLength & " characters...")

        lblCount.Text = String.Empty

        bChanged = False

        RefreshCondoCodes()

        ' These are reset before index 0 is selected below, because that selection raises
        ' cboCode_SelectedIndexChanged, which sets both from the chosen item and loads it.
        sPreviousCode = String.Empty
        nPreviousID = 0

        If cboCode.Items.Count > 0 Then
            cboCode.TabStop = True
            cboCode.SelectedIndex = 0
        Else
            cboCode.TabStop = False
            cmdAdd.Focus()
        End If

        ' Zero means no position was passed in, so the shared windowPosition is used.
        If nLeft = 0 Then nLeft = windowPosition.Left
        If nTop = 0 Then nTop = windowPosition.Top

        ' Only X and Y are specified, so the zero width and height are ignored and the designer
        ' size is kept.
        Call Me.SetBounds(CInt(nLeft), CInt(nTop), 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)

    End Sub
    Private Sub frmSubCondoMaintenance_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = CShort(eventArgs.KeyCode)
        Dim Shift As Short = CShort(eventArgs.KeyData \ &H10000)
        On Error Resume Next
        ' Enter acts as Tab and moves focus to the next control.
        If KeyCode = System.Windows.Forms.Keys.Enter Then
            System.Windows.Forms.SendKeys.Send("{TAB}")
        End If
    End Sub
    Private Sub frmSubCondoMaintenance_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' The Enter character itself is swallowed here, since KeyDown has already turned it into a
        ' Tab.
        If KeyAscii = Keys.Enter Then KeyAscii = 0
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub frmSubCondoMaintenance_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason

        ' Pending edits are offered for saving when the form closes. Cancel is written
        ' back unchanged, so this handler never blocks the close.
        If bChanged AndAlso Not String.IsNullOrEmpty(txtCode.Text) Then
            If MsgBox("Save Changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                SaveScreenValues(True)
            End If
        End If

        eventArgs.Cancel = Cancel

    End Sub
    Private Sub frmSubCondoMaintenance_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form disposes itself once closed, so a closed instance must not be shown again.
        Me.Dispose()
    End Sub
    Private Sub ClearScreenValues()

        ' bLoading suppresses NotifyUserChange while the fields are cleared, and bChanged is reset
        ' afterwards, so a cleared screen never counts as edited.
        bLoading = True

        txtCode.Text = String.Empty
        ' The code box stays disabled until cmdAdd enables it; existing codes are chosen only
        ' through cboCode.
        txtCode.Enabled = False

        txtSubCondo.Text = String.Empty
        cboCity.Items.Clear()
        cboStates.SelectedIndex = -1
        txtZip.Clear()
        cboCounty.Items.Clear()
        txtBook.Text = String.Empty
        txtPage.Text = String.Empty
        txtParcelID.Text = String.Empty

        bLoading = False
        bChanged = False

    End Sub
    Private Sub LoadScreenValues()

        Dim oSubcondo As SUBCONDO = Nothing

        ClearScreenValues()
        If cboCode.SelectedIndex = -1 Then
            Exit Sub
        End If

        ' The record is fetched by sPreviousCode, not by ID, so callers must set it first, as
        ' cboCode_SelectedIndexChanged does. If nothing is found, the screen stays cleared.
        Dim subcondoBLL = New SubCondoBLL(dataPath.DatabasesPath, dbEngine)
        oSubcondo = subcondoBLL.GetRecord(sPreviousCode)

        If oSubcondo IsNot Nothing Then
            bLoading = True

            With oSubcondo
                txtCode.Text = .CODE
                txtSubCondo.Text = .NAME
                ' ZIP is assigned before city, state and county because its change handler refills
                ' those combos from the ZIP table. The stored values written after it then take
                ' precedence.
                txtZip.Text = .ZIP
                cboCity.Text = .CITY
                cboStates.Text = .STATE
                cboCounty.Text = .COUNTY
                txtBook.Text = .BOOKNO
                txtPage.Text = .PAGENO
                txtParcelID.Text = .PARCELID
            End With
            bLoading = False
            bChanged = False
        End If

    End Sub
    Private Sub RefreshCondoCodes()

        Dim dDictionary As Dictionary(Of Integer, String)

        With fraSubCondoCode
            ' Commands are disabled while the list reloads. Delete and OK stay disabled afterwards
            ' until txtCode_TextChanged sees a code.
            .Text = "Loading Subdivision / Condominium Index..."
            .Refresh()
            With cboCode
                .DataSource = Nothing
                .Refresh()
            End With

            fraInformation.Enabled = False
            cmdAdd.Enabled = False
            cmdDelete.Enabled = False
            cmdRefreshList.Enabled = False
            cmdClose.Enabled = False
            cmdOk.Enabled = False
        End With

        Dim subcondoBLL = New SubCondoBLL(dataPath.DatabasesPath, dbEngine)
        ' Keys are record IDs and values are codes.
        dDictionary = subcondoBLL.GetCodes()

        With cboCode

            Try
                .BeginUpdate()
                ' A list, not the Dictionary itself: Mono's BindingSource throws over an empty Dictionary.
                .DataSource = New BindingSource(dDictionary.ToList(), Nothing)
                ' DisplayMember shows the code, while ValueMember makes SelectedValue the integer
                ' ID that SaveScreenValues and cmdDelete_Click read back.
                .DisplayMember = "Value"
                .ValueMember = "Key"
                With fraSubCondoCode
                    ' The frame caption is restored from its Tag.
                    .Text = CStr(.Tag)
                    .Refresh()
                End With
                fraInformation.Enabled = True
                cmdAdd.Enabled = True
                cmdRefreshList.Enabled = True
                cmdClose.Enabled = True
            Finally
                ' EndUpdate runs even if binding throws, so the combo is not left frozen.
                .EndUpdate()
            End Try

        End With

        DisplayCodesCount()

    End Sub
    Private Sub DisplayCodesCount()

        ' Zero decimals with digit grouping, so 1234 codes show as "1,234 Indexed" under a
        ' comma-grouping culture.
        lblCount.Text = FormatNumber(cboCode.Items.Count, 0, TriState.False, TriState.False, TriState.True) & " Indexed"

    End Sub
    Private Sub SaveScreenValues(ByVal Update As Boolean)

        ' A fresh entity is built from every field on screen, so all columns are written, not just
        ' the edited ones.
        Dim oSubcondo As New SUBCONDO

        oSubcondo.CODE = txtCode.Text
        oSubcondo.NAME = txtSubCondo.Text
        oSubcondo.CITY = cboCity.Text
        oSubcondo.STATE = cboStates.Text
        oSubcondo.ZIP = txtZip.Text
        oSubcondo.COUNTY = cboCounty.Text
        oSubcondo.BOOKNO = txtBook.Text
        oSubcondo.PAGENO = txtPage.Text
        oSubcondo.PARCELID = txtParcelID.Text

        Dim subcondoBLL = New SubCondoBLL(dataPath.DatabasesPath, dbEngine)
        ' nPreviousID is the selected record's ID, or 0 after cmdAdd. On failure, bChanged,
        ' buttonClicked and the selection are left as they were, so the user can retry.
        If Not subcondoBLL.UpdateRecord(oSubcondo, nPreviousID) Then
            MsgBox("Error saving '" & txtCode.Text & "'. Please try again.", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If
        sPreviousCode = txtCode.Text

        ' The list is reloaded only after an add, under bLoading so that rebinding does not prompt
        ' or load a record.
        If buttonClicked = 1 Then
            bLoading = True
            RefreshCondoCodes()
            bLoading = False
        End If

        ' Selecting by text can raise cboCode_SelectedIndexChanged, which runs before the resets
        ' below. bChanged is cleared first, so no prompt appears.
        bChanged = False
        cboCode.Text = sPreviousCode
        sPreviousCode = String.Empty
        ' SelectedValue is the ID key, or 0 is used if the saved code is not in the list. Example:
        ' after cmdAdd, a new code "ABC" is saved with ID 0, the list reloads, "ABC" is selected,
        ' and nPreviousID becomes its ID key.
        nPreviousID = If(cboCode.SelectedIndex = -1, 0, CInt(cboCode.SelectedValue))
        buttonClicked = 0: updateCondolist = True

    End Sub
    ''' <summary>
    ''' Wired to both SelectedValueChanged and SelectedIndexChanged, so one selection can run it
    ''' twice; the second pass finds bChanged cleared by the load and only reloads.
    ''' </summary>
    Private Sub cboCode_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode.SelectedValueChanged, cboCode.SelectedIndexChanged
        If Not bLoading Then
            ' The save happens before sPreviousCode and nPreviousID are overwritten below, so
            ' UpdateRecord still receives the ID of the record being edited.
            If bChanged AndAlso Not String.IsNullOrEmpty(txtCode.Text) Then
                If MsgBox("Save Changes?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                    SaveScreenValues(True)
                End If
            End If
            With cboCode
                ' With no selection, the screen is left as is, but Delete and OK are disabled.
                If .SelectedIndex = -1 Then
                    cmdDelete.Enabled = False
                    cmdOk.Enabled = False
                    Exit Sub
                End If
                sPreviousCode = .SelectedItem.Text
                nPreviousID = Convert.ToInt32(.SelectedItem.Value)
            End With
            LoadScreenValues()
        End If
    End Sub
    Private Sub cboCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboCode.Leave
        ' The detail frame is usable only while a code is selected.
        If cboCode.SelectedIndex = -1 Then
            fraInformation.Enabled = False
        Else
            fraInformation.Enabled = True
        End If
    End Sub
    Private Sub cmdAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAdd.Click

        On Error Resume Next

        ' Pending edits are saved without asking, unlike when switching or closing.
        If bChanged Then SaveScreenValues(True)

        ClearScreenValues()
        ' Marks the next save as an add so that SaveScreenValues reloads the list. 0 is the ID
        ' UpdateRecord receives for the new entry.
        buttonClicked = 1
        nPreviousID = 0

        With cboCode
            ' Deselecting raises cboCode_SelectedIndexChanged, which disables Delete and OK; the
            ' clear above reset bChanged, so no prompt appears.
            .SelectedIndex = -1
        End With
        fraInformation.Enabled = True

        With txtCode
            .Visible = True
            .Enabled = True
            .Focus()
        End With

    End Sub
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
        Dim CurrentPostion As Integer

        If cboCode.SelectedIndex = -1 Then
            Exit Sub
        End If
        ' DefaultButton2 makes No the default answer.
        If MsgBox("Delete '" & cboCode.Text & "' ?", MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2 + MsgBoxStyle.Question, Me.Text) = MsgBoxResult.No Then
            Exit Sub
        End If

        CurrentPostion = cboCode.SelectedIndex
        Dim subcondoBLL = New SubCondoBLL(dataPath.DatabasesPath, dbEngine)
        ' The record is deleted by both the code and the ID taken from the combo.
        subcondoBLL.DeleteRecord(cboCode.Text, CInt(cboCode.SelectedValue))

        RefreshCondoCodes()
        DisplayCodesCount()
        ClearScreenValues()

        ' Reselects the item now at the deleted position, clamped to the list end. Deleting index
        ' 4 of 5 items leaves 4, so index 3 is chosen; an emptied list gives -1 and nothing is
        ' selected.
        If CurrentPostion >= cboCode.Items.Count Then CurrentPostion = cboCode.Items.Count - 1
        If CurrentPostion >= 0 Then
            cboCode.SelectedIndex = CurrentPostion
        End If

    End Sub
    Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
        Try
            ' Exceptions from the save are reported in a message box instead of escaping the
            ' click.
            SaveScreenValues(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, Me.Text)
        End Try
    End Sub
    Private Sub cmdRefreshList_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRefreshList.Click
        ' Pending edits that have a code are saved without prompting before the list reloads.
        If bChanged AndAlso Not String.IsNullOrEmpty(txtCode.Text) Then SaveScreenValues(True)
        ClearScreenValues()
        RefreshCondoCodes()
        ' Cleared before selecting the first item, whose selection handler sets it again.
        sPreviousCode = String.Empty
        If cboCode.Items.Count > 0 Then
            cboCode.SelectedIndex = 0
        End If

    End Sub
    Private Sub txtBook_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtBook.TextChanged
        NotifyUserChange()
    End Sub
    Private Sub txtCity_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        NotifyUserChange()
    End Sub
    ''' <summary>
    ''' Handles SelectedIndexChanged, so choosing a state marks the record changed.
    ''' </summary>
    Private Sub cboStates_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboStates.SelectedIndexChanged
        NotifyUserChange()
    End Sub
    Private Sub txtCode_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCode.TextChanged
        ' The text is trimmed, so a code of only spaces leaves OK and Delete disabled.
        If Trim(txtCode.Text) = String.Empty Then
            cmdOk.Enabled = False
            cmdDelete.Enabled = False
        Else
            cmdOk.Enabled = True
            cmdDelete.Enabled = True
        End If
    End Sub
    Private Sub txtCode_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtCode.KeyPress
        Dim KeyAscii As Short = CShort(Asc(eventArgs.KeyChar))
        ' The typed key is replaced by what UpperCaseAscii returns; a 0 result drops the
        ' keystroke.
        KeyAscii = UpperCaseAscii(KeyAscii)
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub
    Private Sub txtCode_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtCode.Leave

        Dim oRec As SUBCONDO

        cboCode.Enabled = True

        ' txtCode is enabled only by cmdAdd, so this check runs on newly typed codes. An existing
        ' record with a matching trimmed code is reported with its name, sPreviousCode is cleared
        ' and focus goes to Add.
        sPreviousCode = Trim(txtCode.Text)

        If (sPreviousCode <> String.Empty) Then

            Dim subcondoBLL = New SubCondoBLL(dataPath.DatabasesPath, dbEngine)
            oRec = subcondoBLL.GetRecord(sPreviousCode)

            If oRec IsNot Nothing Then

                If oRec.CODE.Trim = sPreviousCode.Trim Then
                    MsgBox(sPreviousCode & " has been used for " & oRec.NAME & vbCr & "Please use another.", MsgBoxStyle.Exclamation, Me.Text)
                    sPreviousCode = String.Empty
                    cmdAdd.Focus()
                    Exit Sub
                End If

            End If

        Else
            cmdAdd.Focus()
        End If

    End Sub
    Private Sub txtCounty_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
        NotifyUserChange()
    End Sub
    Private Sub txtPage_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPage.TextChanged
        NotifyUserChange()
    End Sub
    Private Sub txtParcelID_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtParcelID.TextChanged
        NotifyUserChange()
    End Sub
    Private Sub txtSubcondo_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtSubCondo.TextChanged
        NotifyUserChange()
    End Sub
    Private Sub txtZip_Change(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtZip.TextChanged

        Dim sTemp As String

        Dim oRecords As List(Of ZIPCODE)

        ' Skips changes raised before the control's handle exists, such as during form setup.
        If Not txtZip.IsHandleCreated Then Exit Sub

        If txtZip.Value Is Nothing Then Exit Sub

        ' The state is cleared first, so a previous ZIP's state does not linger when the new ZIP
        ' is not found.
        cboStates.SelectedValue = Nothing

        ' Mask placeholders and the dash are stripped. "12345-____" becomes "12345" and passes the
        ' five-character check, while "123__-____" gives "123" and does nothing further.
        sTemp = txtZip.Value.ToString().Replace("_", "").Replace("-", "")

        If Len(sTemp) >= 5 Then

            cboCity.Items.Clear()
            cboCounty.Items.Clear()

            Dim zipcodeBLL = New ZipCodeBLL(dataPath.DatabasesPath, dbEngine)
            oRecords = zipcodeBLL.GetRecordByZip(sTemp.Substring(0, 5))

            If oRecords.Count > 0 Then

                cboStates.SelectedValue = oRecords(0).STATE

                ' Each matching row adds its city and county, so both lists can hold repeats. The
                ' first of each is selected, and the state comes from the first row.
                For Each oZC As ZIPCODE In oRecords

                    cboCity.Items.Add(oZC.CITY)
                    cboCounty.Items.Add(oZC.COUNTY)

                Next

                If cboCity.Items.Count > 0 Then cboCity.SelectedIndex = 0
                If cboCounty.Items.Count > 0 Then cboCounty.SelectedIndex = 0

            End If

            ' Only a complete ZIP marks the record changed, and while bLoading is set this has no
            ' effect.
            NotifyUserChange()

        End If

    End Sub
    Private Sub NotifyUserChange()
        ' Programmatic changes made under bLoading are ignored, so only user edits set bChanged.
        If Not bLoading Then
            bChanged = True
        End If
    End Sub

End Class
