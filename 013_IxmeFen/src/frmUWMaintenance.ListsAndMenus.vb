' Manages the underwriter maintenance form's list of underwriters, their state and area lists, the
' add, save and copy buttons, endorsement row deletion and the File and Edit menus. Choosing a
' name loads that code's records through UWCodesBLL and fills the states list. Selecting a state
' fills the areas list, and each selection cascades to the next handler and ends in
' LoadAllInputControls. Before a selection change, pending edits flagged by bChanged go through
' QuerySaveChanges. The current code, state and area are kept in selectedUWCode, selectedUWState
' and selectedUWArea. A folder under dataPath.UnderwriterPath is checked or created for each code,
' state and area.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports System.Linq
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL

Partial Friend Class frmUWMaintenance
	Inherits Telerik.WinControls.UI.RadForm
	
	
	
	''' <summary>
	''' Adds a new code/state/area record, creates its folder chain and then reloads the names list,
	''' reselecting the new entry so its states and areas show.
	''' </summary>
	Private Sub cmdOKAdd_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOKAdd.Click
		Dim selectedUWData As CALMENO.DAL.EDMX.UWCODE
		Dim sMsg As String
        Dim uwBLL As UWCodesBLL
        Dim seekName, seekState, seekArea As String
		
		' A blank code adds nothing; Trim makes an all-space code count as blank too.
		If Trim(txtUWCode.Text) = String.Empty Then Exit Sub
		uwBLL = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)
        selectedUWData = uwBLL.GetRecord(txtUWCode.Text, cboAddState.Text, txtAddArea.Text)

        ' A record found for the same code, state and area is reported as a duplicate and nothing
        ' is added. The message lists only the non-blank parts, e.g. 'ABC , TX' when the area is
        ' empty.
        If Not selectedUWData Is Nothing Then
            If selectedUWData.MUWCODE = txtUWCode.Text Then
                sMsg = "'" & txtUWCode.Text
                If cboAddState.Text <> String.Empty Then sMsg = sMsg & " , " & cboAddState.Text
                If txtAddArea.Text <> String.Empty Then sMsg = sMsg & " , " & txtAddArea.Text
                sMsg = sMsg & "' is already on file..."
                MsgBox(sMsg, MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
        End If
        entItemUWCode = New CALMENO.DAL.EDMX.Models.UWCodes
        With entItemUWCode
            .MUWCODE = txtUWCode.Text
            .UWNAME = txtUWName.Text
            .UWSTRET1 = txtUWAddr1.Text
            .UWSTRET2 = txtUWAddr2.Text
            .UWCITY = txtUWCity.Text
            .UWSTATE = cboUWStateAddress.Text
            .UWSTUSE = cboAddState.Text
            .UWZIP = Me.txtUWZIP.Text
            .UWAREA = txtAddArea.Text

            ' The keys are captured before the form is reset so the new entry can be found again
            ' after LoadUWNames. The state is trimmed so it matches the state list values.
            seekName = entItemUWCode.MUWCODE
            seekState = Trim(entItemUWCode.UWSTUSE)
            seekArea = entItemUWCode.UWAREA

            ' Folders nest as code, code\state, code\state\area, with each level created only when
            ' its part is non-blank. For example, ABC, TX and North give ABC, ABC\TX and
            ' ABC\TX\North appended to UnderwriterPath. A folder that cannot be created ends the
            ' method before the lists are reloaded.
            If uwBLL.AddRecord(entItemUWCode) Then
                If Not VerifyAndCreateDirectory(dataPath.UnderwriterPath & entItemUWCode.MUWCODE, False) Then Exit Sub
                If entItemUWCode.UWSTUSE <> String.Empty Then
                    If Not VerifyAndCreateDirectory(dataPath.UnderwriterPath & entItemUWCode.MUWCODE & "\" & entItemUWCode.UWSTUSE, False) Then Exit Sub
                    If entItemUWCode.UWAREA <> String.Empty Then
                        If Not VerifyAndCreateDirectory(dataPath.UnderwriterPath & entItemUWCode.MUWCODE & "\" & entItemUWCode.UWSTUSE & "\" & entItemUWCode.UWAREA, False) Then Exit Sub
                    End If
                End If
            Else
                sMsg = entItemUWCode.MUWCODE & Environment.NewLine & entItemUWCode.UWSTUSE & Environment.NewLine & entItemUWCode.UWAREA & Environment.NewLine & "AddRecordFinish error "
                MsgBox(sMsg, MsgBoxStyle.Critical, Me.Text)
            End If

            ' This runs after a failed add as well as a successful one, so the lists are always
            ' rebuilt from the store.
            lstUWNames.Items.Clear()
            lstUWStates.Items.Clear()
            lstUWStateAreas.Items.Clear()

            cmdCancelAdd_Click(cmdCancelAdd, New System.EventArgs())

            Me.LoadUWNames()

            ' Setting SelectedItem raises lstUWNames_SelectedIndexChanged, which fills
            ' lstUWStates. The state is looked up only when a name was found, and the area only
            ' when a state was found, so each lookup depends on the previous handler having run.
            lstUWNames.SelectedItem = lstUWNames.Items.Where(Function(s) s.Value = seekName).FirstOrDefault
            If lstUWNames.SelectedIndex >= 0 Then
                lstUWStates.SelectedItem = lstUWStates.Items.Where(Function(s) s.Value = seekState).FirstOrDefault
                If lstUWStates.SelectedIndex >= 0 Then
                    lstUWStateAreas.SelectedItem = lstUWStateAreas.Items.Where(Function(s) s.Value = seekArea).FirstOrDefault
                End If
            End If

        End With

	End Sub
	
	
	''' <summary>
	''' Saves nothing unless a code is present. A failure in any save step is reported and the
	''' form is left as it is so the edits are kept.
	''' </summary>
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click

        ' With Resume Next, errors are only seen through Err. Err is cleared first so that an
        ' earlier error cannot stop the save chain. Each step then runs only if every step before
        ' it succeeded.
        On Error Resume Next

        If txtUWCode.Text <> String.Empty Then
            Err.Clear()
            Call SaveAllInputControls()
            If Err.Number = 0 Then Call SavePreviousEndorsements()
            If Err.Number = 0 Then Call SavePreviousUW()
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        End If

		' This is reached when no code is entered or when all three saves succeeded.
		Call ResetForNextSelection()
		
		lstUWNames.Focus()
		System.Windows.Forms.Cursor.Current = Cursors.Default
	End Sub
	
	
	''' <summary>
	''' Opens the copy-endorsements dialog for the current selection and reloads the inputs
	''' afterward.
	''' </summary>
	Private Sub cmdSelectCopyFromEndorsements_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSelectCopyFromEndorsements.Click

        ' Current edits are saved first because LoadAllInputControls below reloads the controls
        ' after the dialog.
        Call SaveAllInputControls()
        Call SavePreviousUW()

        Dim selectStr As String = ""
		
        ' The copy-to text joins code, state and area with spaces, e.g. "ABC TX North". Parts with
        ' no selection are left out.
        If Not (lstUWNames.SelectedItem Is Nothing) Then selectStr = lstUWNames.SelectedItem.Value
        If Not (lstUWStates.SelectedItem Is Nothing) Then selectStr = selectStr & " " & lstUWStates.SelectedItem.Text
        If Not (lstUWStateAreas.SelectedItem Is Nothing) Then selectStr &= " " & lstUWStateAreas.SelectedItem.Value

        Try
            Using frmCopyUWEndorsementsFrom As New frmCopyUWEndorsementsFrom
                With frmCopyUWEndorsementsFrom
                    .nLeft = Me.Left
                    .nTop = Me.Top
                    ' The dialog receives the same code/name tuple list that is bound to
                    ' lstUWNames.
                    .uwNames = lstUWNames.DataSource
                    .sCopyToSeekStr = selectStr
                    bAllowActivate = False
                    .ShowDialog()
                    uwCopyFromCodes = .uwCopyFromCodes
                    LoadAllInputControls()
                    ' Endorsements are reloaded only when bCancelledCopyFrom is False once the
                    ' dialog has closed.
                    If Not bCancelledCopyFrom Then Call LoadEndorsements(False)
                End With
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Asks before a grid row is deleted, with No as the default button, and cancels the deletion
    ''' on No.
    ''' </summary>
    Private Sub EndorseGrid_UserDeletingRow(sender As Object, e As Telerik.WinControls.UI.GridViewRowCancelEventArgs) Handles EndorseGrid.UserDeletingRow

        Dim sMsg As String = EndorseGrid.SelectedRows(0).Cells(0).Value
        Dim iReturn As Short = MsgBox("Delete " & sMsg & " ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)
        If iReturn = MsgBoxResult.No Then
            e.Cancel = True
        Else
            ' Column 6 holds the endorsement index. Only positive indexes are queued in
            ' endorseDelete; other rows leave the grid without being recorded.
            Dim endorseIndex As String = EndorseGrid.SelectedRows(0).Cells(6).Value
            If CType(endorseIndex, Integer) > 0 Then
                endorseDelete.Add(endorseIndex)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Binds lstUWNames to one entry per distinct code and name, with the name shown and the code
    ''' as the value.
    ''' </summary>
    Private Sub LoadUWNames()

        Dim entityList As List(Of CALMENO.DAL.EDMX.Models.UWCodes)
        Dim uwBLL As New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)

        entityList = uwBLL.GetRecord(True)

        ' VB's = treats Nothing as equal to String.Empty, so both empty and missing names are
        ' replaced by the code. This keeps every entry's display text non-empty.
        entityList.Where(Function(t) t.UWNAME = String.Empty).
            ToList().ForEach(Sub(t) t.UWNAME = t.MUWCODE)

        lstUWNames.DisplayMember = "Item2"
        lstUWNames.ValueMember = "Item1"

        ' Tuple equality compares both items, so several state or area rows for code ABC named
        ' Acme collapse to a single entry.
        lstUWNames.DataSource = entityList.Select(Function(t) New Tuple(Of String, String)(t.MUWCODE, t.UWNAME)).Distinct.ToList

    End Sub

    ''' <summary>
    ''' Loads the chosen underwriter's states, checks its folders and cascades into the first state.
    ''' </summary>
    Private Sub lstUWNames_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWNames.SelectedIndexChanged
		Dim selectedUnderwriter As List(Of CALMENO.DAL.EDMX.Models.UWCodes)
		Dim sUWPath, sMsg As String
		
		sUWPath = String.Empty
		sMsg = String.Empty


		'Get UW code And Name from new selection
		If cmdOKAdd.Visible = True Then
			If lstUWNames.SelectedIndex >= 0 Then
                txtUWCode.Text = lstUWNames.SelectedItem.Value
                txtUWName.Text = lstUWNames.SelectedItem.Text
                txtUWName.Focus()
                Exit Sub
			End If
		End If
		
		' Unsaved edits to the previous selection are offered for saving before anything is
		' cleared.
		If bChanged Then Call QuerySaveChanges()
		
		lstUWStates.SelectedIndex = -1
		lstUWStateAreas.SelectedIndex = -1
        If lstUWNames.SelectedIndex = -1 Then
            EnableDisableControls(False)
        Else
            ' For an existing underwriter the key fields (code, add state and add area) stay
            ' locked while the rest of the form is editable.
            EnableDisableControls(True)
            Me.txtUWCode.Enabled = False
            Me.cboAddState.Enabled = False
            Me.txtAddArea.Enabled = False
        End If
        lstUWStates.Items.Clear()
		lstUWStateAreas.Items.Clear()

        If lstUWNames.SelectedIndex = -1 Then
        Else
			selectedUWCode = lstUWNames.SelectedItem.Value
			selectedUWState = String.Empty
			selectedUWArea = String.Empty
            Dim uwBll = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)
            selectedUnderwriter = uwBll.GetRecordByCode(lstUWNames.SelectedItem.Value)

            ' The states list takes the distinct UWSTUSE values from this code's records.
            lstUWStates.DataSource = selectedUnderwriter.Select(Function(t) t.UWSTUSE).Distinct.ToList

            ' Each record's folder path is built from its non-blank parts. A missing folder
            ' prompts to create it, and on Yes the levels are created top-down. A failed level
            ' ends the whole handler.
            For Each rsUWCodes As CALMENO.DAL.EDMX.UWCODE In selectedUnderwriter
                sUWPath = dataPath.UnderwriterPath & rsUWCodes.MUWCODE
                If Not String.IsNullOrWhiteSpace(rsUWCodes.UWSTUSE) Then sUWPath = sUWPath & "\" & rsUWCodes.UWSTUSE
                If Not String.IsNullOrWhiteSpace(rsUWCodes.UWAREA) Then sUWPath = sUWPath & "\" & rsUWCodes.UWAREA
                Err.Clear()
                If Not Directory.Exists(sUWPath) Then
                    If MsgBox(sUWPath & " does not exist..." & vbCr & vbCr & "Create New Folder ?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        Try
                            sUWPath = dataPath.UnderwriterPath & rsUWCodes.MUWCODE
                            If Not VerifyAndCreateDirectory(sUWPath, False) Then Exit Sub
                            sUWPath = dataPath.UnderwriterPath & rsUWCodes.MUWCODE & "\" & rsUWCodes.UWSTUSE
                            If Not VerifyAndCreateDirectory(sUWPath, False) Then Exit Sub
                            sUWPath = dataPath.UnderwriterPath & rsUWCodes.MUWCODE & "\" & rsUWCodes.UWSTUSE & "\" & rsUWCodes.UWAREA
                            If Not VerifyAndCreateDirectory(sUWPath, False) Then Exit Sub
                        Catch ex As Exception
                            MsgBox(ex.Message & " creating " & sUWPath, MsgBoxStyle.Critical, Me.Text)
                        End Try
                    End If
                End If

            Next


            ' A new selection always opens on the remittance page.
            ssTab.SelectedPage = Me.rpvRemittance
            ' Selecting the first state raises lstUWStates_SelectedIndexChanged, which loads areas
            ' and inputs. With no states, the inputs are loaded directly.
            If lstUWStates.Items.Count > 0 Then
                lstUWStates.SelectedIndex = 0
            Else
                Call LoadAllInputControls()
            End If

            If lstUWNames.SelectedIndex >= 0 Then
                txtUWName.Text = lstUWNames.SelectedItem.Text
            End If

        End If
    End Sub

    ''' <summary>
    ''' Highlights the list and its frame in blue while it has focus; lstUWNames_Leave restores
    ''' black.
    ''' </summary>
    Private Sub lstUWNames_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWNames.Enter
        lstUWNames.ForeColor = Color.Blue
        Me.fraUnderwriters.ForeColor = Color.Blue
        Exit Sub

    End Sub

    ''' <summary>
    ''' Backspace clears the selection, unless unsaved edits exist, in which case the key is
    ''' swallowed. Keys.Back is 8.
    ''' </summary>
    Private Sub lstUWNames_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles lstUWNames.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If KeyAscii = System.Windows.Forms.Keys.Back Then
            If bChanged = True Then
                KeyAscii = 0
            Else
                Call ClearAllInputControls()
                lstUWNames.SelectedIndex = -1
            End If
        End If
        ' A KeyAscii of 0 marks the key as handled so the list ignores it.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then eventArgs.Handled = True
    End Sub

    Private Sub lstUWNames_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWNames.Leave
        lstUWNames.ForeColor = Color.Black
        Me.fraUnderwriters.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Stores the chosen area and loads the input controls. It is also called directly by
    ''' lstUWStates_SelectedIndexChanged.
    ''' </summary>
    Private Sub lstUWStateAreas_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStateAreas.SelectedIndexChanged
        On Error Resume Next

        If bChanged Then Call QuerySaveChanges()

        ' With no area selected the handler stops after the save query and leaves the inputs as
        ' they are.
        If lstUWStateAreas.SelectedIndex < 0 Then Exit Sub

        selectedUWArea = Me.lstUWStateAreas.SelectedItem.Text

        Call LoadAllInputControls()

    End Sub

    ''' <summary>
    ''' A list with one item or none is skipped by sending Tab to move focus on. A list with two or
    ''' more items is highlighted in bold blue.
    ''' </summary>
    Private Sub lstUWStateAreas_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStateAreas.Enter
        On Error Resume Next

        With lstUWStateAreas
            If .Items.Count > 1 Then
                .ForeColor = Color.Blue
                With Me.fraAreasOfOperation
                    .Font = New Font(.Font, System.Drawing.FontStyle.Bold)
                    .ForeColor = Color.Blue
                End With
            Else
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End With

    End Sub

    ''' <summary>
    ''' Undoes the highlight set on Enter.
    ''' </summary>
    Private Sub lstUWStateAreas_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStateAreas.Leave
        lstUWStateAreas.ForeColor = Color.Black
        With fraAreasOfOperation
            .Font = New Font(.Font, System.Drawing.FontStyle.Regular)
            .ForeColor = Color.Black
        End With
    End Sub

    ''' <summary>
    ''' Loads the chosen state's areas for selectedUWCode and selects the first one.
    ''' </summary>
    Private Sub lstUWStates_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStates.SelectedIndexChanged
        If bChanged Then Call QuerySaveChanges()
        If lstUWStates.SelectedIndex < 0 Then Exit Sub
        ' The old area binding and area value are cleared before the new areas are fetched, so
        ' nothing from the previous state remains.
        lstUWStateAreas.DataSource = Nothing
        selectedUWArea = String.Empty
        selectedUWState = lstUWStates.SelectedItem.Text
        Dim uwBll As New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)
        lstUWStateAreas.DataSource = uwBll.GetUWAreas(selectedUWCode, selectedUWState)
        If lstUWStateAreas.Items.Count > 0 Then
            lstUWStateAreas.SelectedIndex = 0
        Else
            Call LoadAllInputControls()
        End If
        ' The direct call makes the area handler run even when setting index 0 raised no change
        ' event. With no areas it returns at its index check.
        lstUWStateAreas_SelectedIndexChanged(lstUWStateAreas, New System.EventArgs())
        ' bLoading is set around the name refill so the assignment is marked as a load rather than
        ' a user edit.
        bLoading = True
        If lstUWNames.SelectedIndex >= 0 Then
            txtUWName.Text = lstUWNames.SelectedItem.Text
        End If
        bLoading = False
    End Sub

    ''' <summary>
    ''' Same skip-or-highlight rule as lstUWStates_Enter's counterpart for areas, applied to the
    ''' states frame.
    ''' </summary>
    Private Sub lstUWStates_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStates.Enter
        On Error Resume Next

        With lstUWStates
            If .Items.Count > 1 Then
                .ForeColor = Color.Blue
                With Me.fraStatesOfOperation
                    .Font = New Font(.Font, System.Drawing.FontStyle.Bold)
                    .ForeColor = Color.Blue
                End With
            Else
                System.Windows.Forms.SendKeys.Send("{TAB}")
            End If
        End With

    End Sub

    Private Sub lstUWStates_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lstUWStates.Leave
        lstUWStates.ForeColor = Color.Black
        With fraStatesOfOperation
            .Font = New Font(.Font, System.Drawing.FontStyle.Regular)
            .ForeColor = Color.Black
        End With
    End Sub

	''' <summary>
	''' Before the Edit menu opens, its three page items are enabled only while the tab control is
	''' enabled. The item for the page already shown is then disabled.
	''' </summary>
	Public Sub mnuEdit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEdit.Click
		
		mnuEditRemittance.Enabled = ssTab.Enabled
		mnuEditEndorsements.Enabled = ssTab.Enabled
		mnuEditInventory.Enabled = ssTab.Enabled
		
		If ssTab.Enabled = True Then
			
			' This uses the page's TabIndex property, not its position: 0 is remittance, 1 is
			' endorsements and 2 is inventory.
			Select Case ssTab.SelectedPage.TabIndex
				
				Case 0
					mnuEditRemittance.Enabled = False
                Case 1
					mnuEditEndorsements.Enabled = False
                Case 2
                    mnuEditInventory.Enabled = False

			End Select
		End If
		
	End Sub
	
	Public Sub mnuEditEndorsements_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditEndorsements.Click
        ssTab.SelectedPage = rpvEndorsements
		
	End Sub
	
	Public Sub mnuEditInventory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditInventory.Click
        ssTab.SelectedPage = rpvInventory

	End Sub
	
	Public Sub mnuEditRemittance_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuEditRemittance.Click
        ssTab.SelectedPage = rpvRemittance

	End Sub
	
	''' <summary>
	''' Forwards to the New button handler.
	''' </summary>
	Public Sub mnuFileAddUnderwriter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileAddUnderwriter.Click
        Call cmdNew_Click(cmdNew, New System.EventArgs())

	End Sub
	
	''' <summary>
	''' Deletes the selected premium rate table after two confirmations, then deletes the remittance
	''' rates file.
	''' </summary>
	Public Sub mnuFileDeleteRateTable_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileDeleteRateTable.Click

        On Error Resume Next

        ' A missing file, or the shared PREMIUMS.DAT at the underwriter root, cannot be deleted.
        ' The name is compared in upper case, so letter case does not matter.
        If (Not File.Exists(premiumRateFileName)) Or UCase(premiumRateFileName) = UCase(dataPath.UnderwriterPath) & "PREMIUMS.DAT" Then Exit Sub
		
		Dim sMsg As String = "Delete the Premium Table " & premiumRateFileName & " ?"
        Dim iReturn As Short = MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)

        If iReturn = MsgBoxResult.No Then Exit Sub

        ' The second prompt repeats the first with a confirmation header; No is the default on
        ' both.
        sMsg = "Please confirm:" & vbCr & vbCr & sMsg
		
		iReturn = MsgBox(sMsg, MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.DefaultButton2, Me.Text)
        If iReturn = MsgBoxResult.No Then Exit Sub
		
		' Each label is cleared only after its delete succeeds, and a failed premium delete stops
		' before the remittance file is touched.
		If UWCodes.VerifyAndDeleteFile(premiumRateFileName, False) = False Then Exit Sub
		
		Me.lblRemittanceRateFileMsg.Text = String.Empty
        If UWCodes.VerifyAndDeleteFile(FileInfo.Instance.UWRemittanceRates.sFileName, False) = False Then Exit Sub

		Me.lblPremiumRateFileCaption.Text = String.Empty
	End Sub
	
	Public Sub mnuFileDeleteUnderwriter_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileDeleteUnderwriter.Click
        Call cmdDelete_Click(cmdDelete, New System.EventArgs())

	End Sub
	
	Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Call cmdClose_Click(cmdClose, New System.EventArgs())

	End Sub
	
	''' <summary>
	''' Before the File menu opens, its items are enabled from the current selection and rate-file
	''' state.
	''' </summary>
	Public Sub mnuFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFile.Click

        On Error Resume Next

        ' With no underwriter selected, the print and delete-table items are all disabled.
        If lstUWNames.SelectedIndex = -1 Then
            Me.mnuFilePrintPremiumCalculationsTable.Enabled = False
            Me.mnuFilePrintRemittanceCalculations.Enabled = False
            mnuFileDeleteRateTable.Enabled = False
        Else
            ' An empty remittance rate label disables both print items. Otherwise the premium
            ' print is enabled, and the remittance print also requires bREMFileExists.
            If Me.lblRemittanceRateFileMsg.Text = String.Empty Then
                mnuFilePrintPremiumCalculationsTable.Enabled = False
                mnuFilePrintRemittanceCalculations.Enabled = False
            Else
                Me.mnuFilePrintPremiumCalculationsTable.Enabled = True
                Me.mnuFilePrintRemittanceCalculations.Enabled = FileInfo.Instance.UWRemittanceRates.bREMFileExists
            End If

            ' Uses the same rule as mnuFileDeleteRateTable_Click, so the item is enabled exactly
            ' when that handler would go ahead.
            If (Not File.Exists(premiumRateFileName)) Or UCase(premiumRateFileName) = UCase(dataPath.UnderwriterPath) & "PREMIUMS.DAT" Then
                mnuFileDeleteRateTable.Enabled = False
            Else
                mnuFileDeleteRateTable.Enabled = True
            End If

        End If


	End Sub
End Class
