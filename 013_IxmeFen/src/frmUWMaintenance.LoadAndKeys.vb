' Sets up the underwriter maintenance form on load, and handles its keyboard and closing
' behaviour. Load resets the shared flags and lists, fills both state pickers and the name list,
' and disables editing. It then positions the window and loads endorsement documents. While the
' grid lacks focus, Enter moves between fields. On closing with bChanged set, the user picks Yes,
' No or Cancel before any saving runs.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Primitives

Imports TxTextControl

Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Declared WithEvents so Handles clauses, such as the one on
    ''' chkUseSplitRates_CheckStateChanged, can bind to these controls' events.
    ''' </summary>
    Public WithEvents chkUseSplitRates As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents fraRemittanceOptions As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents _optRemitCalcOptions_2 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optRemitCalcOptions_1 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optRemitCalcOptions_0 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents chkEnforceBatchIDs As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents lblRemittanceRateFileCaption As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblPremiumRateFileCaption As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblEndorsementsAt As Telerik.WinControls.UI.RadLabel
    Public WithEvents chkEnforceLoanPolicyNumberRanges As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents chkCommitmentAutoNumbering As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents chkEnforceOwnerPolicyNumberRanges As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents _fraUWInfo_2 As Telerik.WinControls.UI.RadGroupBox

    Private Sub chkUseSplitRates_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkUseSplitRates.CheckStateChanged
        NotifyUserChanged()
    End Sub

    Private Sub frmUWMaintenance_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bLoading = True
        endorseDelete = new List (Of String)
        endorsements = new List (Of CALMENO.DAL.EDMX.Models.Endorsement)
        gridHasFocus = False
        colLB = 0
        colUB = 15
        txtUWCode.Enabled = False
        cboAddState.Enabled = False
        txtAddArea.Enabled = False
        cmdApply.Enabled = False
        Helper.LoadStates ( cboUWStateAddress, True )
        Helper.LoadStates ( cboAddState, True )
        ClearAllInputControls()
        lstUWNames.Items.Clear()
        lstUWStates.Items.Clear()
        lstUWStateAreas.Items.Clear()
        LoadUWNames()
        EnableDisableControls(False)
        ' This comes after EnableDisableControls(False) so the remittance frame and its three
        ' options stay usable while the other inputs are disabled.
        fraRemittanceOptions.Enabled = True
        _optRemitCalcOptions_0.Enabled = True
        _optRemitCalcOptions_1.Enabled = True
        _optRemitCalcOptions_2.Enabled = True
        ' A zero coordinate counts as unset and falls back to windowPosition. Height is left out
        ' of BoundsSpecified, so the 0 passed for it has no effect.
        If nLeft = 0 Then nLeft = windowPosition.Left
        If nTop = 0 Then nTop = windowPosition.Top
        Me.SetBounds(nLeft, nTop, Width, 0, BoundsSpecified.X Or BoundsSpecified.Y Or BoundsSpecified.Width)

        bAllowActivate = True
        If bLoading Then
            Me.SetBounds(nLeft, nTop, 0, 0, BoundsSpecified.Location)
            bLoading = False
        End If
        If Not bAllowActivate Then
            bAllowActivate = True
            Exit Sub
        End If
        Me.Refresh()

        LoadEndorsementDocuments()
        ' With no underwriters loaded, focus starts on cmdNew.
        If lstUWNames.Items.Count = 0 Then cmdNew.Focus()
    End Sub

    Private Sub frmUWMaintenance_KeyDown(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Dim KeyCode As Short = eventArgs.KeyCode
        ' Integer division shifts the modifier bits down, giving Shift 1, Control 2 and Alt 4. For
        ' example, Ctrl+Shift gives 3.
        Dim Shift As Short = eventArgs.KeyData \ &H10000
        On Error Resume Next
        If gridHasFocus = False Then
            If KeyCode = System.Windows.Forms.Keys.Enter Then
                ' Chr(9) is Tab, so Enter advances focus to the next control.
                System.Windows.Forms.SendKeys.Send((Chr(9)))
            End If
        End If
    End Sub

    Private Sub frmUWMaintenance_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If gridHasFocus = False Then
            ' Keys.Enter is 13, the carriage return. Zeroing it and setting Handled stops the
            ' character reaching the focused control.
            If KeyAscii = Keys.Enter Then KeyAscii = 0
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub frmUWMaintenance_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel
        Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
        Dim sMsg As String
        Dim nRes As Short
        Dim bSave As Boolean
        If bChanged Then
            sMsg = "Save Changes to " & txtUWName.Text
            If cboAddState.Text <> String.Empty Then sMsg = sMsg & ", " & cboAddState.Text
            If txtAddArea.Text <> String.Empty Then sMsg = sMsg & ", " & txtAddArea.Text
            sMsg = sMsg & " ?"
            ' OkCancel (1) plus AbortRetryIgnore (2) makes 3, the Yes/No/Cancel button set. Only
            ' Yes and Cancel are tested, so No falls through.
            nRes = MsgBox(sMsg, MsgBoxStyle.OkCancel + MsgBoxStyle.AbortRetryIgnore + MsgBoxStyle.Question, Text)
            If nRes = MsgBoxResult.Yes Then
                If txtUWCode.Text <> String.Empty Then
                    ' bSave marks that SavePresentRecords ran, so the fallback save below is
                    ' skipped.
                    SavePresentRecords()
                    bSave = True
                End If
            ElseIf nRes = MsgBoxResult.Cancel Then
                Cancel = True
                eventArgs.Cancel = Cancel
                Exit Sub
            End If
        End If
        If bSave = False Then
            ' Reached after No, after Yes with no code, or when nothing changed; the saves run
            ' only if txtUWCode holds text.
            If txtUWCode.Text <> String.Empty Then
                SaveAllInputControls()
                SavePreviousEndorsements()
                SavePreviousUW()
            End If
        End If
        If bApexControlArrayFocus = True Then
            cmdClose.Focus()
        End If
        eventArgs.Cancel = Cancel
    End Sub

End Class
