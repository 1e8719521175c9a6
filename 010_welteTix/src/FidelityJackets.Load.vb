' Sets up the jacket form on load by showing one of two partner panels. For the Fidelity partner
' it binds the form list with a prompt entry first, shows the flat-remit option for agents allowed
' it, and prefills liability, premium and effective date from the owner or lender record. For the
' Old Republic jacket it starts a background worker whose results fill the panel when it
' completes. HandleFlatRemit runs once during load and again on each toggle, and GetTIendorsements
' fetches endorsements only on its first call.
Partial Public Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub FidelityJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = formText
        Select Case partner
            Case "Fidelity"                        'process Fields for Fidelity
                panelOldRepublic.Visible = False
                panelFidelity.Visible = True
                ' The prompt entry, with an empty code, goes first so the selector opens on it; it
                ' is added only to a list that exists and has items.
                Dim blankform As New Form
                blankform.formCode = String.Empty
                blankform.formName = "--- Please Select ---"
                If Not formFields.forms Is Nothing Then
                    If formFields.forms.Count > 0 Then
                        formFields.forms.Insert(0, blankform)
                    End If
                End If

                uxFormSelection.DisplayMember = "formName"
                uxFormSelection.ValueMember = "formCode"
                uxFormSelection.DataSource = formFields.forms
                If agent.flatRemit Then
                    ckFlatRemit.Enabled = True
                    ckFlatRemit.Visible = True
                Else
                    ckFlatRemit.Enabled = False
                    ckFlatRemit.Visible = False
                End If
                ' Called once here so the net amount fields match the agent's setting before any
                ' toggle; when the box is disabled they stay hidden.
                HandleFlatRemit()
                ' Jacket type "O" reads the owner record and any other type reads the lender
                ' record; each field is copied only when its source has a value.
                If jacketType = "O" Then
                    'Prefill for re-issue
                    If tiOwner.COVERAGE IsNot Nothing Then uxLiabilityAmount.Value = tiOwner.COVERAGE.Value
                    If tiOwner.REISSUEAMT IsNot Nothing Then uxPriorLiabilityAmount.Value = tiOwner.REISSUEAMT.Value
                    If tiOwner.PREMIUM IsNot Nothing Then uxGrossPremium.Value = tiOwner.PREMIUM.Value
                    ' The premium is reduced only when both the lender and the owner status are
                    ' "T".
                    If Not tiLender Is Nothing Then
                        If tiLender.STATUS = "T" Then
                            If Not tiOwner Is Nothing Then
                                If tiOwner.STATUS = "T" Then
                                    ' Recal is True only when REISSUEAPP holds False. Example: a
                                    ' premium of 1200 and a REISSUEPRM of 200 give 1000. A True or
                                    ' empty REISSUEAPP leaves the premium unchanged.
                                    Dim Recal As Boolean? = If(tiOwner.REISSUEAPP.HasValue, Not tiOwner.REISSUEAPP, False)
                                    If Not Recal.HasValue OrElse Recal.GetValueOrDefault() Then
                                        If tiOwner.REISSUEPRM IsNot Nothing AndAlso Recal IsNot Nothing Then
                                            uxGrossPremium.Value = (uxGrossPremium.Value - tiOwner.REISSUEPRM).Value
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                    If tiOwner.EFFDATE IsNot Nothing Then uxEffectiveDate.Value = tiOwner.EFFDATE.Value
                Else
                    If tiLender.COVERAGE IsNot Nothing Then uxLiabilityAmount.Value = tiLender.COVERAGE.Value
                    If tiLender.REISSUEAMT IsNot Nothing Then uxPriorLiabilityAmount.Value = tiLender.REISSUEAMT.Value
                    If tiLender.PREMIUM IsNot Nothing Then uxGrossPremium.Value = tiLender.PREMIUM.Value
                    If tiLender.EFFDATE IsNot Nothing Then uxEffectiveDate.Value = tiLender.EFFDATE.Value
                End If
            Case "OldRepublicCPLJacket"            'process Fields for Old Republic
                panelFidelity.Visible = False
                panelOldRepublic.Visible = True
                panelOldRepublic.BringToFront()

                ' The lists come from the service on the worker; they fill the form when it ends.
                rgOldRepublicwaitingbar.Visible = True
                rgOldRepublicwaitingbar.StartWaiting()
                _oldRepublicLoadThread.RunWorkerAsync()
        End Select
        ' Cleared when setup returns, even while the Old Republic worker may still be running.
        bLoading = False
    End Sub

    ''' <summary>
    ''' The net amount is entered only for a flat remit: its label and box show while the flat
    ''' remit box is enabled for this agent and ticked.
    ''' </summary>
    Private Sub HandleFlatRemit() Handles ckFlatRemit.ToggleStateChanged
        Dim flatRemit As Boolean = ckFlatRemit.Enabled AndAlso ckFlatRemit.Checked
        lblnetAmt.Visible = flatRemit
        uxNetAmount.Visible = flatRemit
    End Sub


    Private Sub GetTIendorsements()
        ' Later calls reuse the first result, which is read through args(2) and dbEngine using
        ' args(1).
        If tiEndorsements Is Nothing Then
            tiEndorsements = New TiEndorsementsDAL(args(2), dbEngine).GetTiEndorsements(args(1))
        End If
    End Sub

End Class
