' Maintains a fee schedule of services, grouped by state, in a Telerik grid with an edit panel
' beside it. When sAccountNumber is empty the form reads and writes the master SERVICE records
' through ServicesBLL; otherwise it works on the CUSTSSVC records for that account through
' CustsSvcsBLL. Both sources are mapped into ServicesGridData rows, so display, selection and
' editing share one path. The form moves between a browse state (CleanUpScreen) and an edit state
' (PrepareScreenForAddEdit). The addMode flag decides whether Save adds a record or updates the
' selected one. The caller sets the account, card and position fields before the form loads.
#Region "Imports"
Imports IxmeFen.Closers_Choice_Public_Variables
Imports IxmeFen.Closers_Choice_Routines
Imports CALMENO.BLL
Imports CALMENO.DAL.EDMX
Imports CALMENO.DAL.EDMX.Models
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports Telerik.WinControls.Data
#End Region
Friend Class frmServiceMaintenance
#Region "Declarations"
	''' <summary>
	''' Rebuilt from scratch on every LoadCustomerServices call and used as the grid's DataSource.
	''' </summary>
	Dim servicesArray As List(Of ServicesGridData)
	Dim sSaveGridCaption As String
	Dim bGridHasFocus As Boolean
	''' <summary>
	''' An empty value selects the master schedule and a non-empty value selects that account's
	''' schedule. It must be set before Load runs and is cleared again on closing.
	''' </summary>
	Public sAccountNumber As String
    ''' <summary>
    ''' True from the Add click until Save succeeds or Cancel is pressed. It makes Save call
    ''' AddRecord with ID 0 instead of UpdateRecord with the selected row's ID.
    ''' </summary>
    Private addMode As Boolean
    ''' <summary>
    ''' A value of 0 here or in nTop means no position was given, so Load falls back to
    ''' windowPosition.
    ''' </summary>
    Public nLeft As Single
    Public nTop As Single
    ''' <summary>
    ''' Load reads this card's name and address whenever sAccountNumber is non-empty, so it must be
    ''' set in that case.
    ''' </summary>
    Public selectedCard As Card
#End Region
#Region "Constructors"
    Public Sub New()
        InitializeComponent()
		' Starts every instance on the master schedule unless the caller sets an account number
		' afterwards.
		Form_Initialize_Renamed()
	End Sub
#End Region
#Region "WinForm Events"
	Private Sub frmServiceMaintenance_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
		servicesArray = New List(Of ServicesGridData)

		bGridHasFocus = False
		addMode = False
		sSaveGridCaption = ServicesGrid.Text

		If Not CBool(ccApp.Invoicing.ShowUpgradeColumnOnServices) Then
			ServicesGrid.Columns("Upgrade").IsVisible = False
		End If

		Dim ob As New ServicesGrpBLL(dataPath.DatabasesPath, dbEngine)
        ' Charge Category - numeric value and value printed on transactions
		cmbGroups.DataSource = ob.GetRecord
		cmbGroups.DisplayMember = "CODE"
		cmbGroups.ValueMember = "grpnumber"

		' State
		cboStates.DataSource = Helper.GetStatesUpperCase
		cboStates.DisplayMember = "Value"
		' Display and value are the same string, so RowChange can select a state by assigning a
		' row's State text to SelectedValue.
		cboStates.ValueMember = "Value"

		If sAccountNumber = String.Empty Then
			lblPayeeInfo.Visible = False
		Else
			ServicesGrid.Text = "Fee Schedule for Account Number: " & sAccountNumber

			' The payee lines are appended to whatever text the label already holds. Each street
			' line is added only when it is non-empty, and the city/state/ZIP line is added last.
			lblPayeeInfo.Text &= selectedCard.CARDNAME & vbNewLine
			If selectedCard.CARDSTRET1 <> String.Empty Then lblPayeeInfo.Text &= selectedCard.CARDSTRET1 & vbNewLine
			If selectedCard.CARDSTRET2 <> String.Empty Then lblPayeeInfo.Text &= selectedCard.CARDSTRET2 & vbNewLine
			lblPayeeInfo.Text &= CityStateZIP(selectedCard.CARDCITY, selectedCard.CARDSTATE, selectedCard.CARDZIP)
		End If

		' Putting the screen into its browse state before filling the grid leaves every edit
		' control disabled and blank.
		Call CleanUpScreen()
		Call LoadCustomerServices()

        ' position window
        If nLeft = 0 Then nLeft = windowPosition.Left
        If nTop = 0 Then nTop = windowPosition.Top
        ' Only X and Y are applied, so the zero width and height passed here are ignored and the
        ' designer size is kept.
        Me.SetBounds(nLeft, nTop, 0, 0, BoundsSpecified.X Or BoundsSpecified.Y)
    End Sub

    Private Sub frmServiceMaintenance_KeyDown(eventSender As Object, eventArgs As KeyEventArgs) Handles MyBase.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        On Error Resume Next
        ' While bGridHasFocus is False, Enter is turned into Tab so that it moves between entry
        ' fields.
        If Not bGridHasFocus Then
            If KeyCode = System.Windows.Forms.Keys.Enter Then SendKeys.Send("{TAB}")
        End If
    End Sub

	Private Sub frmServiceMaintenance_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles MyBase.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Not bGridHasFocus Then
			' Keys.Enter is 13, the same as a carriage return character. Zeroing it and marking
			' the event handled stops the Enter that KeyDown already turned into Tab from also
			' reaching the control.
			If KeyAscii = Keys.Enter Then KeyAscii = 0
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub

	Private Sub frmServiceMaintenance_FormClosing(eventSender As Object, eventArgs As FormClosingEventArgs) Handles MyBase.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim reason As System.Windows.Forms.CloseReason = eventArgs.CloseReason

		' The requested Cancel value is written back unchanged, so closing always goes ahead; only
		' the account number is reset.
		sAccountNumber = String.Empty

		eventArgs.Cancel = Cancel
	End Sub

	Private Sub frmServiceMaintenance_FormClosed(eventSender As Object, eventArgs As FormClosedEventArgs) Handles MyBase.FormClosed
		' The instance is disposed once closed, so a new form must be created to show it again.
		Me.Dispose()
	End Sub
#End Region
#Region "Sub & Function"
	Public Property AccountNumber As String
		Set(value As String)
			sAccountNumber = value
		End Set
		Get
			Return sAccountNumber
		End Get
	End Property

    Private Sub Form_Initialize_Renamed()
        sAccountNumber = String.Empty
    End Sub

    ''' <summary>
    ''' Browse state: the grid is usable and the edit frame and its fields are disabled and blanked.
    ''' Save and Cancel are off, and Add and Close are on. cmdEdit is left to RowChange.
    ''' </summary>
    Private Sub CleanUpScreen()
		ServicesGrid.ClearSelection()
		ServicesGrid.CurrentRow = Nothing

		ServicesGrid.Enabled = True
		fraEdit.Enabled = False

		cboStates.Enabled = False
		cboStates.SelectedIndex = -1

		cmbServices.Enabled = False
        cmbServices.Text = ""

        cmbGroups.Enabled = False
        cmbGroups.SelectedIndex = -1

        txtServiceAmount.Enabled = False
        txtServiceAmount.Value = 0
        chkUpgrade.Enabled = False
        chkUpgrade.CheckState = CheckState.Unchecked
        optFeeType_0.IsChecked = False
        optFeeType_0.Enabled = False
        optFeeType_1.IsChecked = False
        optFeeType_1.Enabled = False

        ' buttons
        cmdSave.Enabled = False
        cmdCancel.Enabled = False
        cmdClose.Enabled = True
        cmdAdd.Enabled = True
    End Sub

    ''' <summary>
    ''' Builds one grid row per record from whichever table sAccountNumber selects. ChargeCat is
    ''' looked up by matching the record's group number against grpnumber in the groups list: a
    ''' record in group 3 gets the CODE of the group whose grpnumber is 3, and Nothing if no group
    ''' matches. The .Value reads assume the nullable columns hold values.
    ''' </summary>
    Private Sub LoadCustomerServices()
        servicesArray = New List(Of ServicesGridData)
        Dim rs As List(Of SERVICE)
        Dim rg As List(Of SERVICEGRP)

        If sAccountNumber = String.Empty Then
            Dim ob As New ServicesBLL(dataPath.DatabasesPath, dbEngine)
            rs = ob.GetRecord
            rg = cmbGroups.DataSource

            For Each s As SERVICE In rs
                Dim row As New ServicesGridData With {.Amount = s.AMOUNT.Value, .ChargeCat = rg.Where(Function(i) i.grpnumber = s.GROUP).Select(Function(i) i.CODE).FirstOrDefault, .group = Convert.ToInt32(s.GROUP.Value), .ID = s.ID.Value, .State = s.STATE, .Type = s.TYPE, .Upgrade = s.UPGRADE.Value, .Service = s.NAME}
                servicesArray.Add(row)
            Next
        Else
            Dim ob As New CustsSvcsBLL(dataPath.DatabasesPath, dbEngine)
            Dim cs As List(Of CUSTSSVC) = ob.GetRecord(sAccountNumber)
            rg = cmbGroups.DataSource

            For Each s As CUSTSSVC In cs
                Dim row As New ServicesGridData With {.Amount = s.CSRVAMOUNT.Value, .ChargeCat = rg.Where(Function(i) i.grpnumber = s.CSRVGROUP).Select(Function(i) i.CODE).FirstOrDefault, .group = s.CSRVGROUP.Value, .ID = s.CSRVID.Value, .State = s.CSRVSTATE, .Type = s.CSRVCHRGCD, .Upgrade = s.CSRVUPGRAD.Value, .Service = s.CSRVNAME}
                servicesArray.Add(row)
            Next
        End If

        ' group by state
        Dim descriptor As New GroupDescriptor()
        ' Rows are grouped by State in ascending order, and the groups start expanded so every fee
        ' is visible without clicking.
        descriptor.GroupNames.Add("State", System.ComponentModel.ListSortDirection.Ascending)
        With ServicesGrid
            .DataSource = servicesArray
            .GroupDescriptors.Clear()
            .GroupDescriptors.Add(descriptor)
            .AutoExpandGroups = True
        End With
    End Sub

    ''' <summary>
    ''' Edit state: the grid is disabled, so the selected row cannot change while a record is being
    ''' edited. In add mode the first fee type is pre-checked, and Save starts enabled only if
    ''' CanSave already passes.
    ''' </summary>
    Private Sub PrepareScreenForAddEdit()
		ServicesGrid.Enabled = False
		fraEdit.Enabled = True

		cboStates.Enabled = True
		cmbServices.Enabled = True
		cmbGroups.Enabled = True

		txtServiceAmount.Enabled = True
		chkUpgrade.Enabled = True
		optFeeType_0.Enabled = True
        If addMode Then optFeeType_0.IsChecked = True
		optFeeType_1.Enabled = True

		' buttons
		cmdSave.Enabled = CanSave()
		cmdCancel.Enabled = True
		cmdAdd.Enabled = False
		cmdEdit.Enabled = False
		cmdClose.Enabled = False
	End Sub
    Private Sub cmdAdd_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdAdd.Click
        addMode = True
        ' CleanUpScreen runs first to blank the fields left over from the selected row, then
        ' PrepareScreenForAddEdit enables them for entry.
        Call CleanUpScreen()
        Call PrepareScreenForAddEdit()
    End Sub
    Private Sub cmdCancel_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancel.Click
        Call CleanUpScreen()
        addMode = False
    End Sub
    Private Sub cmdEdit_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdEdit.Click
        addMode = False
        ' The fields keep the values RowChange copied from the current row, so the user edits
        ' those in place.
        Call PrepareScreenForAddEdit()
    End Sub
    Private Sub cmdClose_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
    Private Sub cmdSave_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdSave.Click
        ' Saving needs a state, a non-blank service name and a group. If any is missing, the click
        ' does nothing and the edit state stays open.
        If cboStates.SelectedIndex <> -1 AndAlso Trim(cmbServices.Text) <> String.Empty AndAlso cmbGroups.SelectedIndex <> -1 Then
            Dim DupValue As Boolean = False

            If sAccountNumber = String.Empty Then
                Dim addRecord As New SERVICE
                With addRecord
                    .STATE = cboStates.SelectedItem.Text
                    .NAME = cmbServices.Text
                    .UPGRADE = chkUpgrade.Checked
                    If optFeeType_0.IsChecked Then
                        ' "F" is stored when the first fee-type option is checked and "P"
                        ' otherwise; RowChange maps "F" back to that first option.
                        .TYPE = "F"
                    Else
                        .TYPE = "P"
                    End If
                    .GROUP = Convert.ToInt32(cmbGroups.SelectedValue)
                    .AMOUNT = txtServiceAmount.Value
                    .ID = 0
                    ' In edit mode the ID comes from the first cell of the first selected row, so
                    ' column 0 must hold the record ID.
                    If Not addMode Then .ID = Convert.ToInt32(ServicesGrid.SelectedRows(0).Cells(0).Value)
                End With
                Dim ob As New ServicesBLL(dataPath.DatabasesPath, dbEngine)
                If addMode Then
                    ' AddRecord reports a clash of state and service name through DupValue. On a
                    ' clash the message is shown and the method exits before reloading, so the
                    ' entered values stay on screen for correction.
                    ob.AddRecord(addRecord, DupValue)
                    If DupValue Then
                        MsgBox("State: " & cboStates.Text & vbNewLine & "Service: " & cmbServices.Text & vbNewLine & vbNewLine & "Already in use.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    End If
                Else
                    ob.UpdateRecord(addRecord)
                End If
            Else
                Dim addRecord As New CUSTSSVC
                With addRecord
                    ' Ties the new or updated charge to the account whose schedule this form is
                    ' showing.
                    .CSRVCODE = sAccountNumber
                    .CSRVSTATE = cboStates.SelectedItem.Text
                    .CSRVNAME = cmbServices.Text
                    .CSRVUPGRAD = chkUpgrade.Checked
                    If optFeeType_0.IsChecked Then
                        .CSRVCHRGCD = "F"
                    Else
                        .CSRVCHRGCD = "P"
                    End If
                    .CSRVGROUP = Convert.ToInt32(cmbGroups.SelectedValue)
                    .CSRVAMOUNT = txtServiceAmount.Value
                    .CSRVID = 0
                    If Not addMode Then .CSRVID = Convert.ToInt32(ServicesGrid.SelectedRows(0).Cells(0).Value)
                End With
                Dim ob As New CustsSvcsBLL(dataPath.DatabasesPath, dbEngine)
                If addMode Then
                    ob.AddRecord(addRecord, DupValue)
                    If DupValue Then
                        MsgBox("State: " & cboStates.Text & vbNewLine & "Service: " & cmbServices.Text & vbNewLine & vbNewLine & "Already in use.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, Me.Text)
                        Exit Sub
                    End If
                Else
                    ob.UpdateRecord(addRecord)
                End If
            End If

            ' reload grid
            Call CleanUpScreen()
            ' After a successful save the screen returns to browse state, and the grid is rebuilt
            ' from the database so it shows the stored data.
            Call LoadCustomerServices()
            addMode = False
        End If
    End Sub
#End Region
#Region "Menu Events"
    Public Sub mnuFileExit_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuFileExit.Click
		Me.Close()
	End Sub
    Public Sub mnuHelpRemoveChargeFromSchedule_Click(eventSender As Object, eventArgs As EventArgs) Handles mnuHelpRemoveChargeFromSchedule.Click
		MsgBox("Select the charge item in list then press the 'Delete' key.  You will be prompted to confirm...", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, Me.Text)
	End Sub
#End Region
#Region "Grid Events"
    ''' <summary>
    ''' Delete removes the first selected row's record after a confirmation that defaults to No and
    ''' shows the row's third and second cells. The ID in cell 0 goes to the BLL for the active
    ''' schedule. Only a True result reloads the grid; otherwise the grid stays as it was and an
    ''' error is shown.
    ''' </summary>
    Private Sub ServicesGrid_KeyDown(sender As Object, e As KeyEventArgs) Handles ServicesGrid.KeyDown
        If e.KeyCode = Keys.Delete Then
            If ServicesGrid.SelectedRows.Count > 0 Then
                If MsgBox("Delete '" & ServicesGrid.SelectedRows(0).Cells(2).Value & "' for " & ServicesGrid.SelectedRows(0).Cells(1).Value & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text) = MsgBoxResult.Yes Then
                    Dim result As Boolean = False
                    If String.IsNullOrWhiteSpace(sAccountNumber) Then
                        Dim ob As New ServicesBLL(dataPath.DatabasesPath, dbEngine)
                        result = ob.DeleteRecord(Convert.ToInt32(ServicesGrid.SelectedRows(0).Cells(0).Value))
                    Else
                        Dim ob As New CustsSvcsBLL(dataPath.DatabasesPath, dbEngine)
                        result = ob.DeleteRecord(Convert.ToInt32(ServicesGrid.SelectedRows(0).Cells(0).Value))
                    End If
                    If result = True Then
                        ' force reload
                        Call LoadCustomerServices()
                        Call CleanUpScreen()
                    Else
                        MsgBox("Error deleting the record. Please try again.")
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The edit fields are reset before the current row is checked. A missing row, or one with no
    ''' bound item such as a group header, therefore leaves them blank and turns Edit off. A data
    ''' row then has its values copied into the fields.
    ''' </summary>
    Private Sub ServicesGrid_RowChange(eventSender As Object, eventArgs As EventArgs) Handles ServicesGrid.CurrentRowChanged
        cboStates.SelectedIndex = -1
        cmbGroups.SelectedIndex = -1
        txtServiceAmount.Value = 0
        chkUpgrade.CheckState = CheckState.Unchecked
        optFeeType_0.IsChecked = True
        optFeeType_1.IsChecked = False

        If ServicesGrid.CurrentRow Is Nothing OrElse ServicesGrid.CurrentRow.DataBoundItem Is Nothing Then
            cmdEdit.Enabled = False
            Exit Sub
        End If

        cmdEdit.Enabled = True
        ' reflect selected row
        Dim r As ServicesGridData = ServicesGrid.CurrentRow.DataBoundItem
        cboStates.SelectedValue = r.State
        cmbServices.Text = r.Service
        ' The group number is matched against cmbGroups' ValueMember grpnumber, so the group code
        ' shown is the one for this row's group.
        cmbGroups.SelectedValue = r.group
        txtServiceAmount.Value = r.Amount
        If r.Upgrade Then
            chkUpgrade.CheckState = CheckState.Checked
        Else
            chkUpgrade.CheckState = CheckState.Unchecked
        End If
        If r.Type = "F" Then
            optFeeType_0.IsChecked = True
        Else
            optFeeType_1.IsChecked = True
        End If
    End Sub
#End Region
#Region "General Events - Combos & TextBoxes"
    'You can only add record if all entry controls have something
    Private Function CanSave() As Boolean
		' All four entry controls must have something: a state, a service name, a group, and
		' amount text that is not blank. For example, a chosen state, name and group with an
		' amount of "0" returns True.
		If ((cboStates.SelectedIndex >= 0) And (cmbServices.Text <> String.Empty) And (cmbGroups.SelectedIndex >= 0) And (Not String_Routines.IsNullOrWhiteSpace(txtServiceAmount.Text))) Then
			CanSave = True
		Else
			CanSave = False
		End If
	End Function

	Private Sub cmbGroups_SelectedIndexChanged(eventSender As Object, eventArgs As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cmbGroups.SelectedIndexChanged
		' These handlers re-check CanSave only while the edit frame is enabled. Row changes in
		' browse state therefore cannot switch Save on.
		If fraEdit.Enabled Then cmdSave.Enabled = CanSave()
	End Sub

	Private Sub cboStates_SelectedIndexChanged(eventSender As Object, eventArgs As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboStates.SelectedIndexChanged
		If fraEdit.Enabled Then cmdSave.Enabled = CanSave()
    End Sub

    Private Sub txtServiceAmount_Change(eventSender As Object, eventArgs As EventArgs) Handles txtServiceAmount.TextChanged
        If fraEdit.Enabled Then cmdSave.Enabled = CanSave()
    End Sub

    Private Sub cmbservices_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles cmbServices.TextChanged
		If fraEdit.Enabled Then cmdSave.Enabled = CanSave()
	End Sub
#End Region
End Class
