' Handles the partial jackets form's events for picking policies and second parties. Choosing a
' policy type works out loan and/or owner effective dates from the close date and the lender and
' owner records. It then binds filtered lists from ORJacketsPolicies to the loan and owner
' dropdowns. In the simultaneous case the owner list is filled only after a loan policy is picked.
' The attorney and settlement-agent buttons open a JALROVIOSecondParty dialog with a JSON request,
' keep its result in a form field, show a summary label and rebuild the matching name-for-document
' dropdown. Credential changes and closing are blocked while any of three background jobs is busy.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Cryptography
Imports System.Security.Cryptography.X509Certificates
Imports System.Text
Imports TransactionLogic
Imports IxmeFen.JSONobjects
Imports Telerik.WinControls.UI
Imports welteTix.OldRepublic

Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm


    Private Sub uxORPolicyType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxORPolicyType.SelectedIndexChanged
        ' The placeholder entry contains "Select Type", so choosing it leaves the dropdowns and
        ' effective dates untouched.
        If uxORPolicyType.Text.Contains("Select Type") Then Exit Sub

        ' The state initials are worked out once and used in every branch below, where "PA" lifts
        ' the effective-date requirement.
        Dim stateInitials As String = StateNameToInitials(prop.PROPSTATE)

        ' ORJacketsPolicies must already be loaded before this handler runs. If that load failed,
        ' no dates are set and no lists are bound.
        If Not ORJacketsPolicies.success Then
            MsgBox("Error getting policies-" & ORJacketsPolicies.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        Select Case uxORPolicyType.Text.ToLower
            Case "loan", "miscellaneous"
                ' GetTILender refreshes entTILENDER before its EFFDATE is read, so the check and
                ' the date choice below use current lender data.
                GetTILender()
                ' For a Date, Nothing is the default value 1/1/0001. This blocks only an EFFDATE
                ' that is present but unset. A null EFFDATE passes here, and with no close date it
                ' falls through to Date.Now below.
                If entTILENDER.EFFDATE.HasValue AndAlso entTILENDER.EFFDATE.Value = Nothing Then
                    If stateInitials <> "PA" Then
                        MsgBox("Orders require a Policy Effective Date for Loan Policies. Please update your file before attempting to order a Loan Policy.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If
                ' Effective date order: PA or a set close date uses CLOSEDATE, then the lender
                ' EFFDATE, then today. For example, with no close date and EFFDATE 3/1, the loan
                ' policy gets 3/1. In PA, CLOSEDATE is used whenever it has a value.
                If ccm.CLOSEDATE.HasValue AndAlso (stateInitials = "PA" OrElse ccm.CLOSEDATE.Value <> Nothing) Then
                    ORloanPolicyEffectiveDate = ccm.CLOSEDATE.Value
                ElseIf entTILENDER.EFFDATE.HasValue AndAlso entTILENDER.EFFDATE.Value <> Nothing Then
                    ORloanPolicyEffectiveDate = entTILENDER.EFFDATE.Value
                Else
                    ORloanPolicyEffectiveDate = Date.Now
                End If


                ' Loan and miscellaneous policies share uxORLoanPolicies. Only the heading label
                ' and the PolicyType filter differ, and the owner list is disabled.
                uxOROwnerPolicies.Enabled = False
                uxORLoanPolicies.Enabled = True
                uxORLoanPolicies.DisplayMember = "Description"
                uxORLoanPolicies.ValueMember = "PolicyPK"
                Dim jacketTypeOwners As List(Of wsPolicyType)
                If uxORPolicyType.Text.ToLower = "loan" Then
                    lblLoanPolicy.Text = "Loan Policy:"
                    jacketTypeOwners = (From i As wsPolicyType In ORJacketsPolicies.jacketTypesList Where i.PolicyType = PolicyTypeDescription.Loan).ToList
                Else
                    lblLoanPolicy.Text = "Miscellaneous" & Environment.NewLine & "Policy:"
                    jacketTypeOwners = (From i As wsPolicyType In ORJacketsPolicies.jacketTypesList Where i.PolicyType = PolicyTypeDescription.Miscellaneous).ToList
                End If
                ' A placeholder with PolicyPK 0 is added unless there is exactly one match. With
                ' three loan types the list has four entries and the placeholder sits at index 0.
                ' With one type that type is listed alone, so it is selected with no extra click.
                ' With none, only the placeholder shows.
                If jacketTypeOwners.Count > 1 OrElse jacketTypeOwners.Count = 0 Then
                    Dim pOwn As New wsPolicyType
                    pOwn.Description = "---Please Select---"
                    pOwn.PolicyPK = 0
                    jacketTypeOwners.Insert(0, pOwn)
                End If
                uxORLoanPolicies.DataSource = jacketTypeOwners
            Case "owners"
                ' GetTIowner refreshes entTIOWNER before its EFFDATE is checked, just as the loan
                ' branch does with the lender.
                GetTIowner()
                If entTIOWNER.EFFDATE.HasValue AndAlso entTIOWNER.EFFDATE.Value = Nothing Then
                    If stateInitials <> "PA" Then
                        MsgBox("Orders require a Policy Effective Date for Loan Policies. Please update your file before attempting to order a Loan Policy.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If
                ' The precedence is the same as the loan branch (close date, then the owner
                ' record's EFFDATE, then today), but the result goes to
                ' ORownerPolicyEffectiveDate.
                If ccm.CLOSEDATE.HasValue AndAlso (stateInitials = "PA" OrElse ccm.CLOSEDATE.Value <> Nothing) Then
                    ORownerPolicyEffectiveDate = ccm.CLOSEDATE.Value
                ElseIf entTIOWNER.EFFDATE.HasValue AndAlso entTIOWNER.EFFDATE.Value <> Nothing Then
                    ORownerPolicyEffectiveDate = entTIOWNER.EFFDATE.Value
                Else
                    ORownerPolicyEffectiveDate = Date.Now
                End If


                uxOROwnerPolicies.Enabled = True
                uxORLoanPolicies.Enabled = False
                uxOROwnerPolicies.DisplayMember = "Description"
                uxOROwnerPolicies.ValueMember = "PolicyPK"
                ' Owner types are matched on CategoryDescription starting with "owners", compared
                ' in lower case, not on PolicyType as in the loan branch. The placeholder rule is
                ' the same.
                Dim jacketTypeOwners = (From i As wsPolicyType In ORJacketsPolicies.jacketTypesList Where i.CategoryDescription.ToLower.StartsWith("owners")).ToList
                If jacketTypeOwners.Count > 1 OrElse jacketTypeOwners.Count = 0 Then
                    Dim pOwn As New wsPolicyType
                    pOwn.Description = "---Please Select---"
                    pOwn.PolicyPK = 0
                    jacketTypeOwners.Insert(0, pOwn)
                End If
                uxOROwnerPolicies.DataSource = jacketTypeOwners
            Case "simultaneous"
                ' Both records are loaded because a simultaneous order needs both a loan and an
                ' owner effective date.
                GetTILender()

                GetTIowner()
                ' The checks run in order: both dates unset, then loan unset, then owner unset.
                ' Outside PA the first failing check shows its message and exits before any date
                ' is assigned.
                If entTILENDER.EFFDATE.HasValue AndAlso entTILENDER.EFFDATE.Value = Nothing AndAlso entTIOWNER.EFFDATE.HasValue AndAlso entTIOWNER.EFFDATE.Value = Nothing Then
                    If stateInitials <> "PA" Then
                        MsgBox("Orders require a Policy Effective Date for Loan/Owner Policies. Please update your file before attempting to order a Loan/Owner Policy.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If

                If entTILENDER.EFFDATE.HasValue AndAlso entTILENDER.EFFDATE.Value = Nothing Then
                    If stateInitials <> "PA" Then
                        MsgBox("Orders require a Policy Effective Date for Loan Policies. Please update your file before attempting to order a Loan Policy.", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If

                If entTIOWNER.EFFDATE.HasValue AndAlso entTIOWNER.EFFDATE.Value = Nothing Then
                    If stateInitials <> "PA" Then
                        MsgBox("Orders require a Policy Effective Date for Owners Policies. Please update your file before attempting to order a Owners Policy", MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                End If
                ' The two dates are worked out independently with the same precedence. When a
                ' close date applies, both policies get it; otherwise each falls back to its own
                ' record's EFFDATE, then to today.
                If ccm.CLOSEDATE.HasValue AndAlso (stateInitials = "PA" OrElse ccm.CLOSEDATE.Value <> Nothing) Then
                    ORownerPolicyEffectiveDate = ccm.CLOSEDATE.Value
                ElseIf entTIOWNER.EFFDATE.HasValue AndAlso entTIOWNER.EFFDATE.Value <> Nothing Then
                    ORownerPolicyEffectiveDate = entTIOWNER.EFFDATE.Value
                Else
                    ORownerPolicyEffectiveDate = Date.Now
                End If

                If ccm.CLOSEDATE.HasValue AndAlso (stateInitials = "PA" OrElse ccm.CLOSEDATE.Value <> Nothing) Then
                    ORloanPolicyEffectiveDate = ccm.CLOSEDATE.Value
                ElseIf entTILENDER.EFFDATE.HasValue AndAlso entTILENDER.EFFDATE.Value <> Nothing Then
                    ORloanPolicyEffectiveDate = entTILENDER.EFFDATE.Value
                Else
                    ORloanPolicyEffectiveDate = Date.Now
                End If


                uxOROwnerPolicies.Enabled = True
                uxORLoanPolicies.Enabled = True
                uxORLoanPolicies.DisplayMember = "Description"
                uxORLoanPolicies.ValueMember = "PolicyPK"
                ' Only SimultaneousLoan types whose DisplayLocation is Both or None are offered as
                ' the loan side.
                Dim jacketTypeLoan = (From i As wsPolicyType In ORJacketsPolicies.jacketTypesList Where i.PolicyType = PolicyTypeDescription.SimultaneousLoan AndAlso (i.DisplayLocation = DisplayPlace.Both OrElse i.DisplayLocation = DisplayPlace.None)).ToList
                If jacketTypeLoan.Count > 1 OrElse jacketTypeLoan.Count = 0 Then
                    Dim pLoanSim As New wsPolicyType
                    pLoanSim.Description = "---Please Select---"
                    pLoanSim.PolicyPK = 0
                    jacketTypeLoan.Insert(0, pLoanSim)
                End If
                uxORLoanPolicies.DataSource = jacketTypeLoan
                ' The owner list is unbound and left holding only a prompt item with an empty
                ' value. uxORLoanPolicies_SelectedIndexChanged fills it once a loan policy is
                ' chosen.
                uxOROwnerPolicies.DataSource = Nothing
                uxOROwnerPolicies.Items.Add(New RadListDataItem("Select an Loan policy before selecting owner policy", ""))
        End Select
    End Sub

    Private Sub uxORLoanPolicies_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxORLoanPolicies.SelectedIndexChanged
        If uxORLoanPolicies.SelectedItem Is Nothing Then
            Exit Sub
        End If
        ' Only the simultaneous type reacts to a loan pick. For loan and miscellaneous types the
        ' selection is just read later.
        Select Case uxORPolicyType.Text.ToLower
            Case "simultaneous"
                ' A value of 0 is the placeholder's PolicyPK, so the owner list keeps its prompt
                ' until a real loan policy is chosen.
                If uxORLoanPolicies.SelectedItem.Value = 0 Then
                    Exit Sub
                End If
                ' DataBoundItem is the wsPolicyType bound from jacketTypeLoan when the type was
                ' chosen.
                Dim tmp As wsPolicyType = uxORLoanPolicies.SelectedItem.DataBoundItem
                ' The owner type depends on the loan's type: SimultaneousOwner for a
                ' SimultaneousLoan, otherwise Owners. Candidates must point back at the loan
                ' through SimultaneousPolicyPK. For example, a loan with PolicyPK 12 offers only
                ' owner types whose SimultaneousPolicyPK is 12.
                Dim jacketTypeOwner = (From i As wsPolicyType In ORJacketsPolicies.jacketTypesList
                                       Where i.PolicyType = (If(tmp.PolicyType = PolicyTypeDescription.SimultaneousLoan, PolicyTypeDescription.SimultaneousOwner, PolicyTypeDescription.Owners)) AndAlso
                                       i.SimultaneousPolicyPK = tmp.PolicyPK).ToList
                ' Unlike the type handler, the placeholder is added even when only one owner
                ' matches, so an owner policy always needs an explicit pick.
                If jacketTypeOwner.Count > 0 Then
                    Dim pOwnerSim As New wsPolicyType
                    pOwnerSim.Description = "---Please Select Simultaneous Owner Policy---"
                    pOwnerSim.PolicyPK = 0
                    jacketTypeOwner.Insert(0, pOwnerSim)
                    uxOROwnerPolicies.DisplayMember = "Description"
                    uxOROwnerPolicies.ValueMember = "PolicyPK"
                    uxOROwnerPolicies.Enabled = True
                    uxOROwnerPolicies.DataSource = jacketTypeOwner
                Else
                    uxOROwnerPolicies.DataSource = Nothing
                    uxOROwnerPolicies.Enabled = False
                End If

        End Select
    End Sub

    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        ' This is the same three-job busy test as FormClosing, so the Close call below is not
        ' cancelled there.
        If _cplJacketDocumentsThread.IsBusy OrElse _cplJacketInitialize.IsBusy OrElse _cplJacketsOrdersThread.IsBusy Then Exit Sub

        ' The collaboration credentials are replaced by what ChangeCollaborationCredentials
        ' returns. credsChanged is set before Close, so it is already true while the form closes.
        Me.credsCollab = ChangeCollaborationCredentials(Me.clientId, Me.creds, Me.credsCollab, Me.partner)
        credsChanged = True

        Close()
    End Sub

    Private Sub btnselectApprovedAtty_Click(sender As Object, e As EventArgs) Handles btnselectApprovedAtty.Click
        Using fidelitySecondParty As New JALROVIOSecondParty
            ' uxAgent must have a selected item; its bound agent info supplies the underwriter and
            ' agent numbers sent in the request.
            Dim agentInfo As FidelityAgentInfo = uxAgent.SelectedItem.DataBoundItem

            ' The anonymous type's property names become the JSON keys sent to JALROVIOSecondParty,
            ' so renaming one changes the request.
            Dim requestString = New With {.PropertyState = prop.PROPSTATE, .uwNumber = agentInfo.underwriterNumber, .emailAddress = creds.userName, .TokenType = userInfo.token_type, .TokenStr = userInfo.user_token, .agentNumber = agentInfo.agentNumber}

            ' The dialog gets the request as a JSON string. Setting form picks which lookup the
            ' shared JALROVIOSecondParty dialog runs, here the approved-attorney one.
            fidelitySecondParty.FidelityRequeststr = Newtonsoft.Json.JsonConvert.SerializeObject(requestString)
            fidelitySecondParty.form = formName.FidelityApprovedAttorney
            fidelitySecondParty.ShowDialog()

            ' The pick is read before End Using disposes the dialog. It overwrites any earlier
            ' attorney, so a dialog that returns nothing clears the previous selection as well.
            fidelityApprovedAttorney = fidelitySecondParty.FidelityAttorneySelected
        End Using

        If fidelityApprovedAttorney IsNot Nothing Then
            Dim selectionSummary = New StringBuilder()
            ' The summary is markup that the label renders as formatted lines: business name,
            ' status, address with city, state and zip, and underwriter.
            selectionSummary.Append("<html><size=10><font=segoe UI><b>Business Name:</b>").Append(fidelityApprovedAttorney.customerBusinessName)
            selectionSummary.Append("<br><b>Status:</b>").Append(fidelityApprovedAttorney.agentStatus)
            selectionSummary.Append("<br><b>Location:</b><br>").Append(fidelityApprovedAttorney.locationAddress1).Append("<br>").Append(fidelityApprovedAttorney.locationCity).Append(" ")
            selectionSummary.Append(fidelityApprovedAttorney.locationStateCode).Append(" ").Append(fidelityApprovedAttorney.locationZipCode)
            selectionSummary.Append("<br><b>Underwriter:</b>").Append(fidelityApprovedAttorney.underwriter).Append("</html>")

            lblFidelityApprovedAttorney.Text = selectionSummary.ToString()
            btnClearApprovedAtty.Visible = True
        Else
            lblFidelityApprovedAttorney.Text = String.Empty
            btnClearApprovedAtty.Visible = False
            btnselectApprovedAtty.Visible = True
        End If
        ' This runs on both branches so the name-for-document dropdown always matches the current
        ' attorney field.
        RepopulateApprovedAtty()
    End Sub


    ''' <summary>
    ''' Rebuilds the attorney name choices from fidelityApprovedAttorney. Items are cleared first so
    ''' repeated calls don't stack entries. Each item's text and value are the same string.
    ''' </summary>
    Public Sub RepopulateApprovedAtty()
        uxAttynameForDocument.Items.Clear()
        If fidelityApprovedAttorney IsNot Nothing Then
            ' With a DBA name, three choices are offered. Business name "A" and DBA name "B" give
            ' "A", "B" and "A B", and index 0 preselects the plain business name.
            If fidelityApprovedAttorney.isDbaName Then
                uxAttynameForDocument.Items.Add(New RadListDataItem(fidelityApprovedAttorney.customerBusinessName, fidelityApprovedAttorney.customerBusinessName))
                uxAttynameForDocument.Items.Add(New RadListDataItem(fidelityApprovedAttorney.dbaName, fidelityApprovedAttorney.dbaName))
                uxAttynameForDocument.Items.Add(New RadListDataItem(fidelityApprovedAttorney.customerBusinessName + " " + fidelityApprovedAttorney.dbaName, fidelityApprovedAttorney.customerBusinessName + " " + fidelityApprovedAttorney.dbaName))
            Else
                uxAttynameForDocument.Items.Add(New RadListDataItem(fidelityApprovedAttorney.customerBusinessName, fidelityApprovedAttorney.customerBusinessName))
            End If
            uxAttynameForDocument.SelectedIndex = 0
            lblNameforDocAtty.Visible = True
            uxAttynameForDocument.Visible = True
        Else
            lblNameforDocAtty.Visible = False
            uxAttynameForDocument.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' This mirrors RepopulateApprovedAtty for the settlement agent, with the same three DBA
    ''' choices and the same default to the business name.
    ''' </summary>
    Public Sub RepopulateSecAgent()
        uxSecAgentNameforDocument.Items.Clear()
        If selectedSettlmentAgent IsNot Nothing Then
            If selectedSettlmentAgent.isDbaName Then
                uxSecAgentNameforDocument.Items.Add(New RadListDataItem(selectedSettlmentAgent.customerBusinessName, selectedSettlmentAgent.customerBusinessName))
                uxSecAgentNameforDocument.Items.Add(New RadListDataItem(selectedSettlmentAgent.dbaName, selectedSettlmentAgent.dbaName))
                uxSecAgentNameforDocument.Items.Add(New RadListDataItem(selectedSettlmentAgent.customerBusinessName + " " + selectedSettlmentAgent.dbaName, selectedSettlmentAgent.customerBusinessName + " " + selectedSettlmentAgent.dbaName))
            Else
                uxSecAgentNameforDocument.Items.Add(New RadListDataItem(selectedSettlmentAgent.customerBusinessName, selectedSettlmentAgent.customerBusinessName))
            End If
            uxSecAgentNameforDocument.SelectedIndex = 0
            lblNameforDocSecAgent.Visible = True
            uxSecAgentNameforDocument.Visible = True
        Else
            lblNameforDocSecAgent.Visible = False
            uxSecAgentNameforDocument.Visible = False
        End If
    End Sub

    Private Sub btnClearApprovedAtty_Click(sender As Object, e As EventArgs) Handles btnClearApprovedAtty.Click
        ' Clearing the field is what makes RepopulateApprovedAtty hide the name dropdown. The
        ' select button's visibility is not changed here.
        fidelityApprovedAttorney = Nothing

        lblFidelityApprovedAttorney.Text = String.Empty
        btnClearApprovedAtty.Visible = False

        RepopulateApprovedAtty()
    End Sub

    Private Sub btnClearSettlementAgent_Click(sender As Object, e As EventArgs) Handles btnClearSettlementAgent.Click
        lblFidelitySettlementAgent.Text = String.Empty

        ' With the field set to Nothing, RepopulateSecAgent empties and hides the settlement
        ' agent's name dropdown.
        selectedSettlmentAgent = Nothing

        btnClearSettlementAgent.Visible = False

        RepopulateSecAgent()
    End Sub

    Private Sub btnFidelitySettlementAgent_Click(sender As Object, e As EventArgs) Handles btnFidelitySettlementAgent.Click
        ' This follows the attorney flow, with the same JSON request, but form is set to the
        ' settlement-agent lookup. The result is read from the same FidelityAttorneySelected
        ' property.
        Using fidelitySecondParty As New JALROVIOSecondParty
            Dim agentInfo As FidelityAgentInfo = uxAgent.SelectedItem.DataBoundItem
            Dim requestString = New With {.PropertyState = prop.PROPSTATE, .uwNumber = agentInfo.underwriterNumber, .emailAddress = creds.userName, .TokenType = userInfo.token_type, .TokenStr = userInfo.user_token, .agentNumber = agentInfo.agentNumber}

            fidelitySecondParty.FidelityRequeststr = Newtonsoft.Json.JsonConvert.SerializeObject(requestString)

            fidelitySecondParty.form = formName.FidelitysettlementAgent
            fidelitySecondParty.ShowDialog()

            ' The result overwrites any earlier settlement agent before the dialog is disposed, so
            ' a dialog that returns nothing clears the previous choice.
            selectedSettlmentAgent = fidelitySecondParty.FidelityAttorneySelected
        End Using

        If selectedSettlmentAgent IsNot Nothing Then
            Dim selectionSummary = New StringBuilder()

            selectionSummary.Append("<html><size=10><font=segoe UI><b>Business Name:</b>").Append(selectedSettlmentAgent.customerBusinessName)
            selectionSummary.Append("<br><b>Status:</b>").Append(selectedSettlmentAgent.agentStatus)
            selectionSummary.Append("<br><b>Location:</b><br>").Append(selectedSettlmentAgent.locationAddress1).Append("<br>").Append(selectedSettlmentAgent.locationCity).Append(" ")
            selectionSummary.Append(selectedSettlmentAgent.locationStateCode).Append(" ").Append(selectedSettlmentAgent.locationZipCode)
            selectionSummary.Append("<br><b>Underwriter:</b>").Append(selectedSettlmentAgent.underwriter).Append("</html>")


            lblFidelitySettlementAgent.Text = selectionSummary.ToString()
            btnClearSettlementAgent.Visible = True
        Else
            lblFidelitySettlementAgent.Text = String.Empty
            btnClearSettlementAgent.Visible = False
            btnFidelitySettlementAgent.Visible = True
        End If

        RepopulateSecAgent()
    End Sub

    Private Sub uxOrdersGridView_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxOrdersGridView.RowFormatting
        ' Colouring applies only while the jackets view is selected and partner equals the literal
        ' partner string checked here. Rows in other views keep their default look.
        If uxJacketsRadioButton.IsChecked AndAlso partner = "Fidelity" Then
            Dim cplJacket As welteTix.ccLink.tblCPLJacket = e.RowElement.Data.DataBoundItem

            ' The upload-documents lookup is made inside the formatting event. It runs again each
            ' time the grid formats a row, keyed by the row's PolicyNumber plus the form's
            ' ccMasterId and clientId.
            Dim policyIn As FidelityPolicyUploadResponse = Newtonsoft.Json.JsonConvert.DeserializeObject(Of FidelityPolicyUploadResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Fidelity/CPLJacket/GetPolicyUploadDocuments?PolicyNumber={cplJacket.PolicyNumber}&ccMasterid={ccMasterId}&clientid={clientId}", ""))

            ' A row turns solid light green only when the response lists at least one document. A
            ' null or empty docs list leaves the row as it is.
            If policyIn.docs IsNot Nothing AndAlso policyIn.docs.Count > 0 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.LightGreen
            End If
        End If
    End Sub

    Private Sub FidelityCPLJackets_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Closing is cancelled while any of the three background jobs is busy, so the form stays
        ' open until that work finishes.
        If _cplJacketDocumentsThread.IsBusy OrElse _cplJacketInitialize.IsBusy OrElse _cplJacketsOrdersThread.IsBusy Then e.Cancel = True

    End Sub

    Private Sub uxPropertyType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxPropertyType.SelectedIndexChanged

    End Sub

End Class
