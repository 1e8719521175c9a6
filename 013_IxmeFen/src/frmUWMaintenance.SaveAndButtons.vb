' Handles saving and the command buttons of the underwriter maintenance form. Saving always runs
' in the same order: SaveAllInputControls copies the controls onto entItemUWCode and pushes
' remittance percentages into the shared FileInfo instance, SavePreviousEndorsements deletes
' queued endorsement rows and writes the grid rows, and SavePreviousUW writes the underwriter and
' clears the pending-change state. Apply, New and SavePresentRecords all use that sequence. The
' New and Cancel buttons switch the form into and out of an add layout, where
' CheckNewUWAlreadyUsed enables the add button. Delete removes the record, its empty folders and
' its endorsement rows.
Imports CALMENO.BLL

Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

    ' the control(s) in question has not yet lost its focus
    ' compounded by the fact that the associated record has not yet been saved
    ' account for any in-process changes prior to updating underwriter record - qualify all applicable controls
    Private Sub SaveAllInputControls()
        Dim sessionObj As String = String.Empty

        ' Under Resume Next a failing assignment is skipped and the remaining fields are still
        ' copied, so that property keeps its previous value.
        On Error Resume Next
        ' With no code shown there is no record to fill, and entItemUWCode is left untouched.
        If txtUWCode.Text = String.Empty Then Exit Sub

        With entItemUWCode

            'XXX - 1000's control does not properly lose focus and properly set its Enabled status. hence since changes always occur from within, if enabled then set new value.

            'save with code - disabled if update
            If txtUWCode.Enabled = True Then
                ' The code field is editable only while adding, so an existing record's code,
                ' which is part of its key, is never overwritten here.
                .MUWCODE = txtUWCode.Text
            End If

            .UWNAME = txtUWName.Text
            .UWSTRET1 = txtUWAddr1.Text
            .UWSTRET2 = txtUWAddr2.Text
            .UWCITY = txtUWCity.Text
            .UWSTATE = cboUWStateAddress.Text
            .UWSTUSE = cboAddState.Text
            .UWZIP = txtUWZIP.Text
            .UWAREA = txtAddArea.Text
            .UWPHONE = txtUWPhone1.Text
            .UWPHONE2 = txtUWPhone2.Text
            .UWFAX = txtUWFax.Text
            .UWAGNTCODE = txtUWAgentNumber.Text
            .REMITPAYEE = BValueChecked(chkMakeRemittanceCheckToUW)

            'validate that the UW Documents Path is correct, and if not, build a correct one for present ..use.
            .UWDOCSPATH = Trim(txtUWDocsPath.Text)
            ' A non-empty path gets a trailing backslash, e.g. "C:\UW\ABC" becomes "C:\UW\ABC\".
            ' An empty path stays empty.
            If Not String.IsNullOrEmpty(.UWDOCSPATH) Then
                If .UWDOCSPATH.EndsWith("\") = False Then .UWDOCSPATH &= "\"
            End If

            .EMAILADDR = txtEmailAddr.Text

            'commitment processing
            .UWAUTOCNUM = BValueChecked(chkCommitmentAutoNumbering)
            .UWCNUMSEED = txtNextCommitmentNumber.Text.Trim

            'simo processing
            .CHKLPOLNOS = BValueChecked(chkEnforceLoanPolicyNumberRanges)
            .LPOLNOSF1 = txtNextLoanPolicyNumber.Text
            .OPOLNOSF1 = txtNextOwnerPolicyNumber.Text
            ' CDec throws on empty or non-numeric text; the error is skipped, so SIMOCHRG keeps
            ' its old value.
            .SIMOCHRG = CDec(txtSIAmount.Text)
            .SPLITRATES = BValueChecked(chkUseSplitRates)
            .CHKOPOLNOS = BValueChecked(chkEnforceOwnerPolicyNumberRanges)

            .BATCHIDS = BValueChecked(chkEnforceBatchIDs)

            'store the file-level remittance options and values, then push them to the forms fileinfo object
            If _optRemitCalcOptions_0.IsChecked Then
                ' If no option button is checked, REMITOPT is not assigned and keeps its stored
                ' value.
                .REMITOPT = 0
            ElseIf _optRemitCalcOptions_1.IsChecked Then
                .REMITOPT = 1
            ElseIf _optRemitCalcOptions_2.IsChecked Then
                .REMITOPT = 2
            End If

            'store the new values in the form level object properties for later use in rate table checks
            FileInfo.Instance.UWRemittanceRates.dLoanRemitPercent = GetSpinEditorValue(txtPremRemit)
            FileInfo.Instance.UWRemittanceRates.dOwnerRemitPercent = GetSpinEditorValue(txtOwnerPremRemit)
            FileInfo.Instance.UWRemittanceRates.dEndorsementRemitPercent = GetSpinEditorValue(txtEndRemit)
            FileInfo.Instance.UWRemittanceRates.dEndorseEach1 = GetSpinEditorValue(txtEndPercent)
            FileInfo.Instance.UWRemittanceRates.cEndorseEach2 = GetSpinEditorValue(txtEndEach2)
            FileInfo.Instance.UWRemittanceRates.cEndorseEach3 = GetSpinEditorValue(txtEndEach3)

            ' Runs after the six FileInfo values are assigned, keyed by the record's code,
            ' state-use and area as just copied.
            UWCodes.SetUWRemittanceRates(.MUWCODE, .UWSTUSE, .UWAREA)

        End With

    End Sub

    ''' <summary>
    ''' The order matters: controls are copied to the entity first, endorsements are written next,
    ''' and the underwriter record is written last.
    ''' </summary>
    Private Sub SavePresentRecords()
        SaveAllInputControls()
        SavePreviousEndorsements()
        SavePreviousUW()
    End Sub

    Private Sub SavePreviousEndorsements()
        Dim lMainRow As Integer

        ' Turning off row editing and calling EndEdit commits a cell still being edited, so its
        ' value reaches the data source before the grid is read.
        EndorseGrid.AllowEditRow = False
        EndorseGrid.EndEdit()

        EndorseGrid.Update()

        Dim dbModule As New EndorsementBLL(dataPath.UnderwriterPath, dbEngine)

        ' endorseDelete holds IDs of removed rows. IDs of zero or below belong to rows that were
        ' never stored, so they are skipped.
        For Each lMainRow In endorseDelete
            If lMainRow > 0 Then
                dbModule.DeleteRecord(lMainRow)
            End If
        Next

        'Save Present Endorsements
        endorsements = EndorseGrid.DataSource

        ' Rows with ID 0 are new. They take their key from the current code and the selected state
        ' and area, and every Nothing field is replaced with 0 or an empty string before the
        ' update.
        For Each record In endorsements
            If record.ID = 0 Then
                record.UWCODE = txtUWCode.Text.Trim
                ' With no state selected, ?. yields Nothing and Trim turns it into an empty
                ' string.
                record.STATE = Trim(lstUWStates.SelectedItem?.Text)
                record.AREA = Trim(lstUWStateAreas.SelectedItem?.Text)
                If record.PERCENT Is Nothing Then record.PERCENT = 0
                If record.REMITON Is Nothing Then record.REMITON = 0
                If record.AMOUNT Is Nothing Then record.AMOUNT = 0
                If record.MAXCHARGE Is Nothing Then record.MAXCHARGE = 0
                If record.MINCHARGE Is Nothing Then record.MINCHARGE = 0
                If record.NAME Is Nothing Then record.NAME = String.Empty
                If record.PREFIX Is Nothing Then record.PREFIX = String.Empty
                If record.RNDFACTOR Is Nothing Then record.RNDFACTOR = 0
                If record.STATE Is Nothing Then record.STATE = String.Empty
                If record.DOCCLASS Is Nothing Then record.DOCCLASS = String.Empty
                If record.DOCNAME Is Nothing Then record.DOCNAME = String.Empty
                If record.DOCSUFFIX Is Nothing Then record.DOCSUFFIX = String.Empty
                If record.UWCODE Is Nothing Then record.UWCODE = String.Empty
            End If
        Next

        ' An empty list is not sent for update, though the deletions above have already run.
        If endorsements.Count > 0 Then dbModule.UpdateRecord(endorsements)
        Cursor.Current = Cursors.Default

    End Sub

    Private Sub SavePreviousUW()
        Dim dbUWModule As New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)

        'Save Present underwriter as required
        dbUWModule.UpdateRecord(entItemUWCode)

        ' Clearing bChanged and disabling Apply marks the form as having no pending edits once the
        ' record is written.
        cmdApply.Enabled = False
        bChanged = False

    End Sub

    Private Sub cboAddState_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles cboAddState.TextChanged

        NotifyUserChanged()
        ' The duplicate check runs only in add mode, which is when cmdOKAdd is visible.
        If cmdOKAdd.Visible Then CheckNewUWAlreadyUsed()

    End Sub

    Private Sub cboAddState_KeyPress(eventSender As Object, eventArgs As KeyPressEventArgs) Handles cboAddState.KeyPress
        ' Backspace clears both the state selection and the area, so state and area are emptied
        ' together.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        If KeyAscii = Keys.Back Then
            cboAddState.SelectedIndex = -1
            txtAddArea.Text = String.Empty
        End If

        ' The character is written back unchanged; only a null character is marked handled and
        ' swallowed.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub cboAddState_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cboAddState.SelectedIndexChanged

        NotifyUserChanged()
        If cmdOKAdd.Visible Then CheckNewUWAlreadyUsed()

    End Sub

    Private Sub cboUWStateAddress_TextChanged(eventSender As Object, eventArgs As EventArgs) Handles cboUWStateAddress.TextChanged
        NotifyUserChanged()
    End Sub

    Private Sub cboUWStateAddress_SelectedIndexChanged(eventSender As Object, eventArgs As EventArgs) Handles cboUWStateAddress.SelectedIndexChanged
        NotifyUserChanged()
    End Sub

    Private Sub chkCommitmentAutoNumbering_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkCommitmentAutoNumbering.CheckStateChanged

        'this event triggers on load as well...so catch the error if the control is not yet available.

        On Error Resume Next
        NotifyUserChanged()
        ' The next commitment number can be edited only while auto numbering is checked.
        If chkCommitmentAutoNumbering.CheckState = CheckState.Checked Then
            txtNextCommitmentNumber.Enabled = True
        Else
            txtNextCommitmentNumber.Enabled = False
        End If

    End Sub

    Private Sub chkEnforceBatchIDs_Enter(eventSender As Object, eventArgs As EventArgs) Handles chkEnforceBatchIDs.Enter
        With chkEnforceBatchIDs
            ' A new Font is built from the current one, so the bold style and blue colour show
            ' which control has focus until Leave restores regular black.
            .Font = New System.Drawing.Font(.Font, System.Drawing.FontStyle.Bold)
            .ForeColor = System.Drawing.Color.Blue
        End With
    End Sub

    Private Sub chkEnforceBatchIDs_Leave(eventSender As Object, eventArgs As EventArgs) Handles chkEnforceBatchIDs.Leave
        With chkEnforceBatchIDs
            .Font = New System.Drawing.Font(.Font, System.Drawing.FontStyle.Regular)
            .ForeColor = System.Drawing.Color.Black
        End With
    End Sub

    Private Sub chkEnforceBatchIDs_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkEnforceBatchIDs.CheckStateChanged
        NotifyUserChanged()
    End Sub

    ''' <summary>
    ''' One handler serves both checkboxes. It resets both number fields from their own checkboxes,
    ''' whichever one raised the event.
    ''' </summary>
    Private Sub chkEnforceLoanPolicyNumberRanges_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) Handles chkEnforceLoanPolicyNumberRanges.CheckStateChanged, chkEnforceOwnerPolicyNumberRanges.CheckStateChanged

        NotifyUserChanged()
        If chkEnforceOwnerPolicyNumberRanges.CheckState = CheckState.Checked Then
            txtNextOwnerPolicyNumber.Enabled = True

        Else
            txtNextOwnerPolicyNumber.Enabled = False

        End If

        If chkEnforceLoanPolicyNumberRanges.CheckState = CheckState.Checked Then
            txtNextLoanPolicyNumber.Enabled = True
        Else
            txtNextLoanPolicyNumber.Enabled = False
        End If

    End Sub

    Private Sub cmdApply_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdApply.Click

        ' Saving is skipped when no code is shown, but the controls are always reloaded
        ' afterwards.
        If txtUWCode.Text <> String.Empty Then

            'Save Present Controls
            SaveAllInputControls()
            SavePreviousEndorsements()
            SavePreviousUW()

        End If

        LoadAllInputControls()

    End Sub

    Private Sub cmdCancelAdd_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdCancelAdd.Click

        ' Leaves add mode: errors are ignored, the lists are re-enabled, the add fields are
        ' cleared and disabled, and the normal buttons come back with no name selected.
        On Error Resume Next
        lstUWStates.Enabled = True
        lstUWStateAreas.Enabled = True

        With txtUWCode
            .Text = String.Empty
            .Enabled = False
        End With

        With txtUWName
            .Text = String.Empty
            .Enabled = False
        End With

        lblState.Enabled = False

        With cboAddState
            .SelectedIndex = -1
            .Enabled = False
        End With

        With txtAddArea
            .Text = String.Empty
            .Enabled = False
        End With

        cmdNew.Visible = True
        mnuFileAddUnderwriter.Enabled = True
        cmdDelete.Visible = True
        cmdOKAdd.Visible = False
        cmdCancelAdd.Visible = False
        cmdClose.Enabled = True

        With lstUWNames
            .Enabled = True
            .SelectedIndex = -1
            .Focus()
        End With

    End Sub

    Private Sub cmdClose_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdClose.Click
        Close()
    End Sub

    Private Sub cmdDelete_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdDelete.Click

        ' Nothing happens unless an underwriter is selected.
        If Trim(selectedUWCode) <> String.Empty Then

            Try
                Dim sAdditional As String
                Dim sTargetFolder As String

                Dim dbModule As New UWCodesBLL(dataPath.UnderwriterPath, dbEngine)

                ' The record is fetched again so a record that has already been removed, or whose
                ' code no longer matches, is reported and the form is reset instead of being
                ' deleted.
                Dim uwRecord As CALMENO.DAL.EDMX.UWCODE = dbModule.GetRecord(selectedUWCode, selectedUWState, selectedUWArea)

                'no underwriter record
                If uwRecord Is Nothing Then

                    MsgBox(lstUWNames.SelectedItem?.Text & " has been removed...", MsgBoxStyle.Information, Text)
                    ResetForNextSelection()
                    Exit Sub

                ElseIf uwRecord.MUWCODE <> selectedUWCode Then

                    MsgBox(lstUWNames.SelectedItem?.Text & " has been removed...", MsgBoxStyle.Information, Text)
                    ResetForNextSelection()
                    Exit Sub

                End If

                sAdditional = "Delete '" & lstUWNames.SelectedItem?.Text & "'"

                If Trim(selectedUWState) <> String.Empty Then sAdditional &= Environment.NewLine & Trim(selectedUWState)
                If Trim(selectedUWArea) <> String.Empty Then sAdditional &= Environment.NewLine & Trim(selectedUWArea)
                sAdditional &= " ?"

                ' DefaultButton2 makes No the default answer, so pressing Enter cancels the
                ' delete.
                If MsgBox(sAdditional, MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.No Then Exit Sub

                If Not dbModule.DeleteRecord(selectedUWCode, selectedUWState, selectedUWArea) Then

                    MsgBox("Can not remove at this time...", MsgBoxStyle.Information, Text)
                    ResetForNextSelection()
                    Exit Sub

                End If

                Cursor.Current = Cursors.WaitCursor

                ' The folder path is built as code, state, area under UnderwriterPath, e.g. base
                ' "D:\UW\", code "AB1", state "CA" and area "N" give "D:\UW\AB1\CA\N".
                sTargetFolder = dataPath.UnderwriterPath & entItemUWCode.MUWCODE

                If Trim(selectedUWState) <> String.Empty Then
                    sTargetFolder &= "\" & Trim(selectedUWState)
                End If

                If Trim(selectedUWArea) <> String.Empty Then
                    sTargetFolder &= "\" & Trim(selectedUWArea)
                End If

                'Delete the filesystem component of this Underwriter
                If System.IO.Directory.Exists(sTargetFolder) Then
                    Call System.IO.Directory.GetDirectories(sTargetFolder).Count()
                    ' A folder is removed only when it has no subfolders, so deeper state or area
                    ' folders are never deleted with it.
                    If System.IO.Directory.GetDirectories(sTargetFolder).Count = 0 Then
                        'delete the particular folder
                        If Not UWCodes.VerifyAndDeleteDirectory(sTargetFolder, False) Then
                            HandleErrorRemoveUWFolder()
                        End If
                    End If

                    'Delete parent folder if empty after removing child folder
                    If Trim(selectedUWState) <> String.Empty Then
                        sTargetFolder = dataPath.UnderwriterPath & entItemUWCode.MUWCODE
                        If System.IO.Directory.Exists(sTargetFolder) Then

                            'Delete the particular folder
                            If System.IO.Directory.GetDirectories(sTargetFolder).Count = 0 Then
                                If Not UWCodes.VerifyAndDeleteDirectory(sTargetFolder, False) Then
                                    HandleErrorRemoveUWFolder()
                                End If
                            End If
                        End If
                    End If

                End If

                ' Endorsement rows for the same code, state and area are removed after the folder
                ' step.
                Dim dbModuleEndorse As New EndorsementBLL(dataPath.UnderwriterPath, dbEngine)
                dbModuleEndorse.DeleteRecord(selectedUWCode, selectedUWState, selectedUWArea)

                'Remove the underwriter from the screen
                ResetForNextSelection()

            Catch ex As Exception
                ' Any exception is shown as a message box, and the cursor is restored below either
                ' way.
                MsgBox(ex.Message)
            End Try

            Cursor.Current = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Called when a folder cannot be removed. By then the underwriter row is already deleted, and
    ''' Yes also removes the endorsement rows for the selected key.
    ''' </summary>
    Private Sub HandleErrorRemoveUWFolder()
        If MsgBox("Error removing underwriter folder. Do you still wish to delete the database record?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo Or MsgBoxStyle.DefaultButton2, Text) = MsgBoxResult.Yes Then

            Dim dbModuleEndorse As New EndorsementBLL(dataPath.UnderwriterPath, dbEngine)

            dbModuleEndorse.DeleteRecord(selectedUWCode, selectedUWState, selectedUWArea)
        End If
    End Sub

    Private Sub cmdImportRates_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdImportRates.Click

        ' Import needs a selected underwriter, because the target folder is built from it.
        If lstUWNames.SelectedIndex <> -1 Then
            Dim sSourcePath As String
            Dim sSourceFile As String
            Dim sTargetPath As String
            Dim sUpdatesPath As String = dataPath.UpdatesPath

            ' When an updates path is set, the dialog starts in its UNDERWRITERS subfolder.
            If sUpdatesPath <> String.Empty Then
                sUpdatesPath &= "UNDERWRITERS\"
                FolderBrowserDialog1.SelectedPath = sUpdatesPath
            End If

            If FolderBrowserDialog1.ShowDialog() = DialogResult.OK Then
                sSourcePath = FolderBrowserDialog1.SelectedPath

                If ValidPathName(sSourcePath) Then

                    ' The target is the underwriter folder, plus state and area when selected,
                    ' e.g. "D:\UW\AB1\CA\". A Nothing item text compares equal to an empty string,
                    ' so an unselected level adds nothing.
                    sTargetPath = dataPath.UnderwriterPath & lstUWNames.SelectedItem.Value & "\"

                    If lstUWStates.SelectedItem?.Text <> String.Empty Then
                        sTargetPath &= lstUWStates.SelectedItem?.Text & "\"
                        If lstUWStateAreas.SelectedItem?.Text <> String.Empty Then
                            sTargetPath &= lstUWStateAreas.SelectedItem?.Text & "\"
                        End If
                    End If

                    If Not sSourcePath.EndsWith("\") Then sSourcePath &= "\"
                    ' PREMIUMS.DAT must exist. The .REM and .txt files are copied only if present,
                    ' and all copies overwrite existing files.
                    sSourceFile = sSourcePath & "PREMIUMS.DAT"

                    If Not System.IO.File.Exists(sSourceFile) Then
                        MsgBox("New Rate Table 'Premiums.dat' was not found.", MsgBoxStyle.Exclamation, Text)
                        Exit Sub
                    End If

                    If MsgBox("Copy Rate Table from " & sSourcePath & " ?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Text) = MsgBoxResult.Yes Then
                        Try
                            System.IO.File.Copy(sSourceFile, sTargetPath & "PREMIUMS.DAT", True)

                            sSourceFile = sSourcePath & "PREMIUMS.REM"
                            If System.IO.File.Exists(sSourceFile) Then
                                System.IO.File.Copy(sSourceFile, sTargetPath & "PREMIUMS.REM", True)
                            End If

                            sSourceFile = sSourcePath & "PREMIUMS.txt"
                            If System.IO.File.Exists(sSourceFile) Then
                                System.IO.File.Copy(sSourceFile, sTargetPath & "PREMIUMS.txt", True)
                            End If

                            MsgBox("New Rate Table was successfully copied to " & sTargetPath, MsgBoxStyle.Exclamation, Text)

                        Catch ex As Exception
                            ' The message names the source file reached when the copy failed.
                            MsgBox(ex.Message & vbCr & vbCr & "Failed to copy " & sSourceFile & " to " & sTargetPath & "PREMIUMS.DAT", MsgBoxStyle.Exclamation, Text)
                        End Try
                    End If
                End If
            End If
        End If

    End Sub

    Private Sub cmdNew_Click(eventSender As Object, eventArgs As EventArgs) Handles cmdNew.Click

        ' Errors while switching into add mode are ignored so the form still reaches its add
        ' layout; a failed save of the current underwriter is reported and stops here.
        On Error Resume Next
        If txtUWCode.Text <> String.Empty Then

            'Save Present Controls
            SaveAllInputControls()
            ' The error state is cleared so only a failure in the endorsement or underwriter save
            ' triggers the message. The underwriter is saved only if the endorsements saved
            ' without error.
            Err.Clear()
            SavePreviousEndorsements()
            If Err.Number = 0 Then SavePreviousUW()
            If Err.Number <> 0 Then
                MsgBox(Err.Description, MsgBoxStyle.Exclamation, Text)
                Exit Sub
            End If

        End If

        ' Add layout: the inputs are cleared, the lists are locked, only the code, name, state and
        ' area fields are enabled, and OK, Close, New and Delete are hidden or disabled until the
        ' add is confirmed or cancelled.
        ClearAllInputControls()
        lstUWNames.SelectedIndex = -1
        EnableDisableControls(False)

        lstUWStates.Enabled = False
        lstUWStateAreas.Enabled = False
        txtUWCode.Enabled = True
        txtUWName.Enabled = True
        lblState.Enabled = True
        cboAddState.Enabled = True
        txtAddArea.Enabled = True

        cmdNew.Visible = False
        mnuFileAddUnderwriter.Enabled = False
        cmdDelete.Visible = False
        mnuFileDeleteUnderwriter.Enabled = False
        cmdOKAdd.Visible = True
        cmdCancelAdd.Visible = True
        cmdOk.Enabled = False
        cmdClose.Enabled = False

        txtUWCode.Focus()

    End Sub

    Private Sub CheckNewUWAlreadyUsed()
        ' Looks up a record by the code, state and area typed so far.
        Dim uwRecord As CALMENO.DAL.EDMX.UWCODE = New UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecord(txtUWCode.Text, cboAddState.Text, txtAddArea.Text)

        ' OK-add is disabled when that key already exists or when the code or name is blank. Or
        ' evaluates both tests.
        If uwRecord IsNot Nothing AndAlso uwRecord.MUWCODE = txtUWCode.Text Then
            cmdOKAdd.Enabled = False
        ElseIf Trim(txtUWCode.Text) = String.Empty Or Trim(txtUWName.Text) = String.Empty Then
            cmdOKAdd.Enabled = False
        Else
            cmdOKAdd.Enabled = True
        End If

    End Sub

End Class
