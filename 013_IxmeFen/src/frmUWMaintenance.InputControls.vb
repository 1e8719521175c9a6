' Manages the underwriter maintenance form's input controls: clearing them, enabling or disabling
' them, filling them from one underwriter record and loading that record's endorsements into the
' grid. LoadAllInputControls fetches the record for the selected name, state and area into
' entItemUWCode, and FillInFields copies it into the controls. FillInFields also stores the
' remittance rates in FileInfo.Instance and decides which remittance editors may be edited. Every
' bulk write runs with bLoading set, so NotifyUserChanged does not count it as a user edit.
' bChanged and cmdApply then track only real edits, which QuerySaveChanges offers to save.
Imports TelerikExport
Imports Telerik.WinControls
Imports Telerik.WinControls.Export
Imports System.IO
Imports System.Collections.Generic
Imports CALMENO.DAL.EDMX.Models
Imports CALMENO.DAL.EDMX
Imports CALMENO.BLL
Imports dalreZa.Settings_Base
Imports dalreZa
Imports welteTix

Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Returns every input to empty, zero or unchecked. On Error Resume Next skips any failing
    ''' statement so the rest still run.
    ''' </summary>
    Private Sub ClearAllInputControls()

        On Error Resume Next
        ' While bLoading is True, NotifyUserChanged ignores the change events raised by the clears
        ' below.
        bLoading = True
        txtUWCode.Clear()
        txtUWName.Clear()
        cboAddState.SelectedIndex = -1
        txtAddArea.Text = String.Empty
        txtUWAddr1.Clear()
        txtUWAddr2.Clear()
        txtUWCity.Clear()
        cboUWStateAddress.SelectedIndex = -1
        txtUWZIP.Clear()
        txtUWPhone1.Clear()
        txtUWPhone2.Clear()
        txtUWFax.Clear()
        txtPremRemit.Value = 0
        txtSIAmount.Value = 0
        chkUseSplitRates.CheckState = CheckState.Unchecked
        txtOwnerPremRemit.Value = 0
        txtEndRemit.Value = 0
        txtEndPercent.Value = 0
        txtEndEach2.Value = 0
        txtEndEach3.Value = 0
        txtUWAgentNumber.Clear()
        txtUWDocsPath.Text = String.Empty
        txtEmailAddr.Text = String.Empty
        lstUWStates.Items.Clear()
        lstUWStateAreas.Items.Clear()
        endorseDocuments = Nothing
        ' A new empty list replaces the endorsements. The grid's DataSource is not reassigned
        ' here, only refreshed.
        endorsements = New List(Of CALMENO.DAL.EDMX.Models.Endorsement)
        EndorseGrid.Refresh()
        lblPremiumRateFileMsg.Text = String.Empty
        lblRemittanceRateFileMsg.Text = String.Empty
        chkCommitmentAutoNumbering.CheckState = CheckState.Unchecked
        cmdImportRates.Enabled = False
        ' The next record therefore opens on the remittance page.
        ssTab.SelectedPage = rpvRemittance
        bLoading = False
        ' The form ends clean, with no pending changes.
        bChanged = False
    End Sub

    ''' <summary>
    ''' Toggles the identification, address and contact fields, the whole tab strip, delete and OK
    ''' together. cmdApply and cmdNew are not touched here.
    ''' </summary>
    Private Sub EnableDisableControls(ByVal bTrueFalse As Boolean)
        txtUWCode.Enabled = bTrueFalse
        txtUWName.Enabled = bTrueFalse
        cboAddState.Enabled = bTrueFalse
        lblState.Enabled = bTrueFalse
        txtAddArea.Enabled = bTrueFalse
        txtUWAddr1.Enabled = bTrueFalse
        txtUWAddr2.Enabled = bTrueFalse
        txtUWCity.Enabled = bTrueFalse
        cboUWStateAddress.Enabled = bTrueFalse
        txtUWZIP.Enabled = bTrueFalse
        txtUWPhone1.Enabled = bTrueFalse
        txtUWPhone2.Enabled = bTrueFalse
        txtUWFax.Enabled = bTrueFalse
        txtUWAgentNumber.Enabled = bTrueFalse
        txtUWDocsPath.Enabled = bTrueFalse
        txtEmailAddr.Enabled = bTrueFalse
        ssTab.Enabled = bTrueFalse
        cmdDelete.Enabled = bTrueFalse
        mnuFileDeleteUnderwriter.Enabled = bTrueFalse
        cmdOk.Enabled = bTrueFalse
        chkMakeRemittanceCheckToUW.Enabled = bTrueFalse
    End Sub
    ''' <summary>
    ''' Requires entItemUWCode to be loaded first, as LoadAllInputControls does. Because of On Error
    ''' Resume Next, a bad field or failed call skips only its own statement.
    ''' </summary>
    Private Sub FillInFields()

        On Error Resume Next
        bLoading = True
        With entItemUWCode
            txtUWCode.Text = .MUWCODE
            txtUWName.Text = .UWNAME
            ' Both state combos take UWSTUSE, the same value used below to look up rates and
            ' premium files.
            cboAddState.Text = .UWSTUSE
            txtAddArea.Text = .UWAREA
            txtUWAddr1.Text = .UWSTRET1
            txtUWAddr2.Text = .UWSTRET2
            txtUWCity.Text = .UWCITY
            cboUWStateAddress.Text = .UWSTUSE
            txtUWZIP.Text = .UWZIP
            txtUWPhone1.Text = .UWPHONE
            txtUWPhone2.Text = .UWPHONE2
            txtUWFax.Text = .UWFAX
            txtUWAgentNumber.Text = .UWAGNTCODE
            chkMakeRemittanceCheckToUW.CheckState = Checked_Values_routine.CheckedValueC(.REMITPAYEE)
            txtUWDocsPath.Text = .UWDOCSPATH
            txtEmailAddr.Text = .EMAILADDR
            chkCommitmentAutoNumbering.CheckState = Checked_Values_routine.CheckedValueC(.UWAUTOCNUM)
            txtNextCommitmentNumber.Text = .UWCNUMSEED
            chkEnforceLoanPolicyNumberRanges.CheckState = Checked_Values_routine.CheckedValueB(.CHKLPOLNOS)
            txtNextLoanPolicyNumber.Text = .LPOLNOSF1
            chkEnforceOwnerPolicyNumberRanges.CheckState = Checked_Values_routine.CheckedValueC(.CHKOPOLNOS)
            txtNextOwnerPolicyNumber.Text = .OPOLNOSF1
            chkEnforceBatchIDs.CheckState = Checked_Values_routine.CheckedValueC(.BATCHIDS)
            ' The rates are kept in the shared FileInfo.Instance, and the spin editors below read
            ' them back from there.
            FileInfo.Instance.UWRemittanceRates = UWCodes.GetUWRemittanceRates(.MUWCODE, .UWSTUSE, .UWAREA)
            With FileInfo.Instance.UWRemittanceRates
                Input_Controls_Routines.SetSpinEditorValue(txtPremRemit, .dLoanRemitPercent)
                Input_Controls_Routines.SetSpinEditorValue(txtOwnerPremRemit, .dOwnerRemitPercent)
                Input_Controls_Routines.SetSpinEditorValue(txtEndRemit, .dEndorsementRemitPercent)
                Input_Controls_Routines.SetSpinEditorValue(txtEndPercent, .dEndorseEach1)
                Input_Controls_Routines.SetSpinEditorValue(txtEndEach2, .cEndorseEach2)
                Input_Controls_Routines.SetSpinEditorValue(txtEndEach3, .cEndorseEach3)
            End With
            txtSIAmount.Value = .SIMOCHRG
            chkUseSplitRates.CheckState = Checked_Values_routine.CheckedValueB(.SPLITRATES)

            ' Both remittance editors stay editable unless premium files and a remittance file
            ' both exist. In that case they start grey, and REMITOPT re-enables them. For example,
            ' REMITOPT 1 frees only txtPremRemit, 2 frees both, and any other value blanks both.
            If PremiumCalculator.PremiumFilesExist(.MUWCODE, .UWSTUSE, .UWAREA) Then
                lblPremiumRateFileMsg.Text = PremiumCalc.premiumRateFileName
                If FileInfo.Instance.UWRemittanceRates.bREMFileExists Then
                    txtPremRemit.Enabled = False
                    txtPremRemit.BackColor = Color.LightGray
                    txtOwnerPremRemit.Enabled = False
                    txtOwnerPremRemit.BackColor = Color.LightGray
                    Select Case .REMITOPT
                        Case 1
                            txtPremRemit.Enabled = True
                            txtPremRemit.BackColor = Color.White
                        Case 2
                            txtPremRemit.Enabled = True
                            txtPremRemit.BackColor = Color.White
                            txtOwnerPremRemit.Enabled = True
                            txtOwnerPremRemit.BackColor = Color.White
                        Case Else
                            txtPremRemit.Text = vbNullString
                            txtOwnerPremRemit.Text = vbNullString
                    End Select
                    lblRemittanceRateFileMsg.Text = FileInfo.Instance.UWRemittanceRates.sFileName
                Else
                    txtPremRemit.Enabled = True
                    txtPremRemit.BackColor = Color.White
                    txtOwnerPremRemit.Enabled = True
                    txtOwnerPremRemit.BackColor = Color.White
                    lblRemittanceRateFileMsg.Text = String.Empty
                End If
            Else
                txtPremRemit.Enabled = True
                txtPremRemit.BackColor = Color.White
                txtOwnerPremRemit.Enabled = True
                txtOwnerPremRemit.BackColor = Color.White
                lblRemittanceRateFileMsg.Text = String.Empty
                lblPremiumRateFileMsg.Text = "Not Found..."
            End If

            ' Values outside 0 to 2 leave the option buttons as they were.
            Select Case .REMITOPT
                Case 0
                    _optRemitCalcOptions_0.IsChecked = True
                Case 1
                    _optRemitCalcOptions_1.IsChecked = True
                Case 2
                    _optRemitCalcOptions_2.IsChecked = True
            End Select
        End With

        ' The handlers are called directly so the controls that depend on the restored check
        ' states are updated. bLoading is still True while they run.
        chkCommitmentAutoNumbering_CheckStateChanged(chkCommitmentAutoNumbering, New System.EventArgs())
        chkEnforceLoanPolicyNumberRanges_CheckStateChanged(chkEnforceLoanPolicyNumberRanges, New System.EventArgs())
        chkEnforceLoanPolicyNumberRanges_CheckStateChanged(chkEnforceOwnerPolicyNumberRanges, New System.EventArgs())
        ' True makes LoadEndorsements use the selected underwriter, state and area.
        LoadEndorsements(True)

        ' The list item's text overwrites the name loaded from the record.
        If lstUWNames.SelectedIndex >= 0 Then
            txtUWName.Text = lstUWNames.SelectedItem.Text
        End If

        bLoading = False
        bChanged = False
    End Sub
    ''' <summary>
    ''' Compares the integers that NextNumberSequence leaves in iSeq and iLowStart. The result is
    ''' False only when the checked value is lower, so equal counts as higher. For example, 5
    ''' against 7 gives False, and 7 against 7 gives True.
    ''' </summary>
    Private Function IsPolicyNumberHigher(ByVal sChkNumber As String, ByVal sLowNumber As String) As Boolean
        Dim sPrefix As String = String.Empty
        Dim iStart As Integer
        Dim iSeq As Integer
        Dim iLowStart As Integer

        IsPolicyNumberHigher = True
        UWCodes.NextNumberSequence(sPrefix, iStart, sChkNumber, iSeq)
        UWCodes.NextNumberSequence(sPrefix, iStart, sLowNumber, iLowStart)
        If iSeq < iLowStart Then IsPolicyNumberHigher = False

    End Function
    Private Sub LoadAllInputControls()
        ' Needs a selected item in all three lists. There is no error trap here, so an empty
        ' selection raises an exception.
        entItemUWCode = New CALMENO.BLL.UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecord(CStr(lstUWNames.SelectedItem.Value), lstUWStates.SelectedItem.Text, lstUWStateAreas.SelectedItem.Text)

        ' The fields are filled only when a record comes back and its code matches the selection.
        ' Otherwise the controls keep what they showed before.
        If entItemUWCode IsNot Nothing AndAlso entItemUWCode.MUWCODE = CStr(lstUWNames.SelectedItem.Value) Then
            FillInFields()
            ' A freshly loaded record has nothing to apply.
            cmdApply.Enabled = False
        End If
    End Sub

    Private Sub LoadEndorsementDocuments()

        ' Only document types with TYPE 5 are kept. Each DOCNAME is then prefixed in place with
        ' its class's file-system path.
        endorseDocuments = New CALMENO.BLL.DocTypesBLL(dataPath.DocumentsPath, dbEngine).GetRecord().Where(Function(j) j.TYPE = 5).ToList()
        endorseDocuments.ForEach(
                  Sub(j)
                      j.DOCNAME = DocumentRegistration.DocumentPathFileSystem(j.DOCCLASS, False) & j.DOCNAME
                  End Sub)
    End Sub

    ''' <summary>
    ''' True reads the selected underwriter's endorsements. False reads those of uwCopyFromCodes and
    ''' re-points them at the underwriter being edited.
    ''' </summary>
    Private Sub LoadEndorsements(bUseSelectedUW As Boolean)

        On Error Resume Next
        Dim sUwCode As String
        Dim sUWState As String
        Dim sUWArea As String

        Select Case bUseSelectedUW
            Case True
                sUwCode = CStr(lstUWNames.SelectedItem.Value)
                sUWState = selectedUWState
                sUWArea = selectedUWArea
            Case Else
                With uwCopyFromCodes
                    sUwCode = .UwCode
                    sUWState = .uwState
                    sUWArea = .uwArea
                End With
        End Select
        endorsements = New CALMENO.BLL.EndorsementBLL(dataPath.UnderwriterPath, dbEngine).GetRecord(sUwCode, sUWState, sUWArea)

        For Each endorse In endorsements
            Dim sDocFullName As String = DocumentRegistration.DocumentPathFileSystem(endorse.DOCCLASS, False) & endorse.DOCNAME
            endorse.endorseDocFullName = sDocFullName
            ' The existence check joins DocumentsPath, the class path, the name and the suffix.
            ' Rows whose file is missing get "X".
            Dim sFullDocumentName = dataPath.DocumentsPath & sDocFullName & endorse.DOCSUFFIX
            If Not File.Exists(sFullDocumentName) Then endorse.endorseDocExists = "X"

            ' Only TYPE 2 is flagged as an owner-policy endorsement.
            Select Case endorse.TYPE
                Case 2
                    endorse.endorseUWOwnerPolicy = True
                Case Else
                    endorse.endorseUWOwnerPolicy = False
            End Select

            ' Copied rows get ID 0 and take the code, state and area from the form, so they belong
            ' to the current underwriter.
            If bUseSelectedUW = False Then
                endorse.ID = 0
                endorse.UWCODE = txtUWCode.Text
                endorse.STATE = cboAddState.Text
                endorse.AREA = txtAddArea.Text
            End If
        Next

        EndorseGrid.DataSource = endorsements

        ' Copying from another underwriter is offered only while the grid is empty.
        If Not endorsements Is Nothing AndAlso endorsements.Count > 0 Then
            cmdSelectCopyFromEndorsements.Enabled = False
        Else
            cmdSelectCopyFromEndorsements.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Bold blue text marks the checkbox while it has focus, and Leave restores it.
    ''' </summary>
    Private Sub chkMakeRemittanceCheckToUW_Enter(eventSender As Object, eventArgs As EventArgs) _
    Handles chkMakeRemittanceCheckToUW.Enter
        With chkMakeRemittanceCheckToUW
            .Font = New Font(.Font, FontStyle.Bold)
            .ForeColor = Color.Blue
        End With
    End Sub

    Private Sub chkMakeRemittanceCheckToUW_Leave(eventSender As Object, eventArgs As EventArgs) _
    Handles chkMakeRemittanceCheckToUW.Leave
        With chkMakeRemittanceCheckToUW
            .Font = New Font(.Font, FontStyle.Regular)
            .ForeColor = Color.Black
        End With
    End Sub
    Private Sub chkMakeRemittanceCheckToUW_CheckStateChanged(eventSender As Object, eventArgs As EventArgs) _
    Handles chkMakeRemittanceCheckToUW.CheckStateChanged
        NotifyUserChanged()
    End Sub

    ''' <summary>
    ''' Marks the form dirty and enables Apply only outside programmatic loads and while cmdNew is
    ''' visible.
    ''' </summary>
    Private Sub NotifyUserChanged()
        If bLoading = False AndAlso cmdNew.Visible = True Then
            bChanged = True
            cmdApply.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Asks only when a code is entered. For example, the prompt reads "Save Changes to Name, TX,
    ''' Area ?", where the state and area parts are omitted when blank. Answering No discards the
    ''' pending change flag without saving.
    ''' </summary>
    Private Sub QuerySaveChanges()
        Dim sQuestion As String

        If txtUWCode.Text <> String.Empty Then
            sQuestion = "Save Changes to " & txtUWName.Text
            If cboAddState.Text <> String.Empty Then sQuestion = sQuestion & ", " & cboAddState.Text
            If txtAddArea.Text <> String.Empty Then sQuestion = sQuestion & ", " & txtAddArea.Text
            sQuestion = sQuestion & " ?"
            If MsgBox(sQuestion, MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                SavePresentRecords()
            Else
                bChanged = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Clears the inputs and reloads the names. If nothing ends up selected, the inputs are
    ''' disabled. Focus goes to the list when it has entries, and to New otherwise.
    ''' </summary>
    Private Sub ResetForNextSelection()

        On Error Resume Next
        ClearAllInputControls()
        LoadUWNames()

        If lstUWNames.SelectedIndex = -1 Then
            EnableDisableControls(False)
            cmdOk.Enabled = False
        End If
        If lstUWNames.Items.Count > 0 Then
            lstUWNames.Focus()
        Else
            cmdNew.Focus()
        End If
    End Sub

End Class
