' The form's handlers gather what a jacket order needs and send it. Add buttons copy the item
' chosen in a dropdown into a list field, refuse a duplicate by code or ID, and rebind the
' matching grid to that list. The grid handlers keep endorsement premiums and form field values in
' step as they are edited. The two submit handlers build a request from those lists and post it as
' JSON to the API, then upload each returned jacket document and record it through TelteNexClient
' before closing with OK; closing is refused while _oldRepublicLoadThread is busy.
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.Jackets
Imports welteTix.OldRepublic

Partial Public Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxLoanAddEndo_Click(sender As Object, eargs As EventArgs) Handles uxLoanAddEndo.Click
        ' The "Please Select" text check catches the placeholder even when an item is selected,
        ' and the Nothing check protects the DataBoundItem read below; either one returns before
        ' any list is touched.
        If uxLoanEndorsements.Text.Contains("Please Select") OrElse uxLoanEndorsements.SelectedItem Is Nothing Then
            MsgBox("Please select an Endorsement Type")
            Return
        End If

        ' The list is created only on the first add, so it stays Nothing until then, and
        ' rgORGetJacket_Click sends it in that state when no loan endorsement was ever added.
        If ORloanEndorsemetns Is Nothing Then
            ORloanEndorsemetns = New List(Of Endorsements)
        End If

        ' DataBoundItem is typed Object, so this assignment relies on an implicit conversion that
        ' fails at run time if the dropdown is bound to some other type.
        Dim selectedEndorsement As WSEndorsementType = uxLoanEndorsements.SelectedItem.DataBoundItem

        ' A duplicate is judged by endorsement code alone; picking the same code twice shows the
        ' message and leaves the list and grid unchanged.
        If ORloanEndorsemetns.Where(Function(i) i.EndorsementCode = selectedEndorsement.endorsementCode).ToList().Count > 0 Then
            MsgBox("Endorsement Code " & selectedEndorsement.endorsementCode & " is already added")
            Return
        End If
        'grab the selected option from the dropdown
        'build out an endorsement class

        'We're going to keep the fidelity code as the code we're going to add.
        'however the text that comes back from the web service that talks about equivalencies and acronyms is for assisting clients in finding out "Is this endorsement covered?"
        'as we learn more - this will change.
        Dim tmpendo As New Endorsements
        ' Only the code, the two premium amounts and the agent description are carried from the
        ' web service type into the Endorsements entry that is sent with the order.
        tmpendo.EndorsementCode = selectedEndorsement.endorsementCode
        tmpendo.NetPremiumAmount = selectedEndorsement.netPremiumAmount
        tmpendo.PremiumAmount = selectedEndorsement.premiumAmount
        tmpendo.agentDescription = selectedEndorsement.agentDescription
        'add it to the list
        ORloanEndorsemetns.Add(tmpendo)
        'rebind the grid
        rgORLoanEndorsements.DataSource = Nothing
        ' Clearing DataSource before assigning the same list again makes the grid rebuild its rows
        ' from the list, which now holds the new item.
        rgORLoanEndorsements.DataSource = ORloanEndorsemetns
    End Sub

    ''' <summary>
    ''' Owner-side taxes and fees follow the same steps as the endorsement handlers, but the chosen
    ''' wsFeesAndTaxes item is added as it is rather than rebuilt into another type.
    ''' </summary>
    Private Sub uxOwnerAddTaxesandFees_Click(sender As Object, e As EventArgs) Handles uxOwnerAddTaxesandFees.Click
        If uxOwnerTaxesAndFees.Text.Contains("Please Select") OrElse uxOwnerTaxesAndFees.SelectedItem Is Nothing Then
            MsgBox("Please select an Fees and Tax Type")
            Return
        End If

        If ORownerTaxesandfees Is Nothing Then
            ORownerTaxesandfees = New List(Of wsFeesAndTaxes)
        End If

        Dim selectedFeeOrTax As wsFeesAndTaxes = uxOwnerTaxesAndFees.SelectedItem.DataBoundItem

        ' Fees are matched on FeeID, so two entries with the same ID can't both be listed.
        If ORownerTaxesandfees.Where(Function(i) i.FeeID = selectedFeeOrTax.FeeID).ToList().Count > 0 Then
            MsgBox("Fee ID " & selectedFeeOrTax.FeeID & " is already added")
            Return
        End If
        ORownerTaxesandfees.Add(selectedFeeOrTax)
        'rebind the grid
        rgOROwnerTaxesAndFees.DataSource = Nothing
        rgOROwnerTaxesAndFees.DataSource = ORownerTaxesandfees
    End Sub
    ''' <summary>
    ''' Loan-side counterpart of the owner taxes and fees handler, with its own list and grid and
    ''' the same placeholder and FeeID duplicate rules.
    ''' </summary>
    Private Sub uxLoanAddTaxesandfees_Click(sender As Object, e As EventArgs) Handles uxLoanAddTaxesandfees.Click
        If uxLoanTaxesandfees.Text.Contains("Please Select") OrElse uxLoanTaxesandfees.SelectedItem Is Nothing Then
            MsgBox("Please select an Fees and Tax Type")
            Return
        End If

        If ORloanTaxesandfees Is Nothing Then
            ORloanTaxesandfees = New List(Of wsFeesAndTaxes)
        End If

        Dim selectedFeeOrTax As wsFeesAndTaxes = uxLoanTaxesandfees.SelectedItem.DataBoundItem

        If ORloanTaxesandfees.Where(Function(i) i.FeeID = selectedFeeOrTax.FeeID).ToList().Count > 0 Then
            MsgBox("Fee ID " & selectedFeeOrTax.FeeID & " is already added")
            Return
        End If
        ORloanTaxesandfees.Add(selectedFeeOrTax)
        'rebind the grid
        rgORLoanTaxesAndFees.DataSource = Nothing
        rgORLoanTaxesAndFees.DataSource = ORloanTaxesandfees
    End Sub

    Private Sub FidelityJackets_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Every close is cancelled while the load thread runs, including the Close calls at the
        ' end of both submit handlers and the cancel buttons, so the form stays open until the
        ' thread finishes.
        If _oldRepublicLoadThread.IsBusy Then
            'less than ideal way to not let the user close the form while the thread is still running
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Copies the prior liability amount into the form field keyed
    ''' Reissue_PriorPolicyLiabilityAmount, so the value sent with the jacket follows this control.
    ''' </summary>
    Private Sub uxPriorLiabilityAmount_ValueChanged(sender As Object, e As EventArgs) Handles uxPriorLiabilityAmount.ValueChanged
        ' Before a form is chosen there are no fields to update, so the change is ignored.
        If afterFormSelected Is Nothing OrElse afterFormSelected.formFields Is Nothing Then Return
        Dim ffld As Jackets.Formfield = afterFormSelected.formFields.Where(Function(i) i.key = "Reissue_PriorPolicyLiabilityAmount").FirstOrDefault
        If ffld IsNot Nothing Then
            ffld.fieldValue = CStr(uxPriorLiabilityAmount.Value)
            rgFormFields.DataSource = Nothing
            ' Sorting by required descending lists required fields first, since True orders after
            ' False and descending reverses that.
            rgFormFields.DataSource = afterFormSelected.formFields.OrderByDescending(Function(i) i.required). _
            ToList
        End If
    End Sub

    ''' <summary>
    ''' Owner-side endorsements use the same placeholder check, lazy list creation and code-based
    ''' duplicate rule as the loan-side handler.
    ''' </summary>
    Private Sub uxOwnerAddEndo_Click(sender As Object, e As EventArgs) Handles uxOwnerAddEndo.Click
        If uxOwnerEndorsements.Text.Contains("Please Select") OrElse uxOwnerEndorsements.SelectedItem Is Nothing Then
            MsgBox("Please select an Endorsement Type")
            Return
        End If
        If ORownerEndorsemetns Is Nothing Then
            ORownerEndorsemetns = New List(Of Endorsements)
        End If
        Dim selectedEndorsement As WSEndorsementType = uxOwnerEndorsements.SelectedItem.DataBoundItem
        If ORownerEndorsemetns.Any(Function(i) i.EndorsementCode = selectedEndorsement.endorsementCode) Then
            MsgBox("Endorsement Code " & selectedEndorsement.endorsementCode & " is already added")
            Return
        End If
        ORownerEndorsemetns.Add(New Endorsements With {.EndorsementCode = selectedEndorsement.endorsementCode, .NetPremiumAmount = selectedEndorsement.netPremiumAmount,
                                                      .PremiumAmount = selectedEndorsement.premiumAmount, .agentDescription = selectedEndorsement.agentDescription})
        rgOROwnerEndorsements.DataSource = Nothing
        rgOROwnerEndorsements.DataSource = ORownerEndorsemetns
    End Sub

    Private Sub btnAddOtherFees_Click(sender As Object, e As EventArgs) Handles btnAddOtherFees.Click
        ' Unlike the other add buttons, a missing or placeholder selection returns silently with
        ' no message.
        If uxOtherFees.SelectedItem Is Nothing OrElse uxOtherFees.Text.Contains("Please Select") Then Return
        Dim fee As Otherfee = uxOtherFees.SelectedItem.DataBoundItem
        If otherFees Is Nothing Then otherFees = New List(Of Otherfee)
        ' Fees are matched on otherFeeCode, while the message names the fee by its description.
        If otherFees.Any(Function(i) i.otherFeeCode = fee.otherFeeCode) Then
            MsgBox("Fee " & fee.description & " is already added")
            Return
        End If
        otherFees.Add(fee)
        uxCPLOtherFees.DataSource = Nothing
        uxCPLOtherFees.DataSource = otherFees
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click, rgORCancel.Click
        ' Both cancel buttons close without setting DialogResult, and the FormClosing check still
        ' applies.
        Close()
    End Sub

    Private Sub AdjustWidth_PopupOpened(sender As Object, e As EventArgs) Handles uxAvailableChecks.PopupOpened, uxEndorsements.PopupOpened, uxFormSelection.PopupOpened, uxOtherFees.PopupOpened
        ' One handler serves four dropdowns; the CType cast means only RadDropDownList controls
        ' can be attached to it.
        HelperFunctions.ResizeDropDownWindow(CType(sender, RadDropDownList))
    End Sub

    ''' <summary>An endorsement's premium edited in either column is the one the jacket is ordered with.</summary>
    Private Sub rgEndorsements_CellEndEdit(sender As Object, e As GridViewCellEventArgs) Handles rgEndorsements.CellEndEdit
        Dim endorsement = TryCast(e.Row.DataBoundItem, completeEndorsement)
        If endorsement Is Nothing Then Return
        ' Whichever premium column was edited is copied into the other, so entering 150 under
        ' value sets flatFee to 150 too; edits to other columns change nothing here.
        Select Case e.Column.FieldName
            Case "value"
                endorsement.flatFee = endorsement.value
            Case "flatFee"
                endorsement.value = endorsement.flatFee
        End Select
    End Sub

    ''' <summary>Remove takes the endorsement and its additional liability fields off the jacket.</summary>
    Private Sub rgEndorsements_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgEndorsements.CommandCellClick
        Dim endorsement = TryCast(e.Row.DataBoundItem, completeEndorsement)
        ' Only the Remove command column acts, and only on rows bound to a completeEndorsement.
        If e.Column.Name <> "Remove" OrElse endorsement Is Nothing Then Return
        completeEndorsements.Remove(endorsement)
        ' Additional liability rows are tied to an endorsement through parentEndo, so every row
        ' carrying the removed code goes with it.
        addtlLiablity.RemoveAll(Function(f) f.parentEndo = endorsement.endorsementCode)
        rgEndorsements.DataSource = Nothing
        rgEndorsements.DataSource = completeEndorsements
        ' The first child template shows the additional liability rows, so it is rebound
        ' separately from the master rows.
        rgEndorsements.MasterTemplate.Templates(0).DataSource = Nothing
        rgEndorsements.MasterTemplate.Templates(0).DataSource = addtlLiablity
    End Sub

    ''' <summary>Only a field's value is entered; a field filled from the file can't be changed.</summary>
    Private Sub rgFormFields_CellBeginEdit(sender As Object, e As GridViewCellCancelEventArgs) Handles rgFormFields.CellBeginEdit
        Dim field = TryCast(e.Row.DataBoundItem, Jackets.Formfield)
        ' Rows that aren't bound to a Formfield are blocked as well, so the single expression
        ' cancels every edit except a value on an editable field.
        e.Cancel = field Is Nothing OrElse e.Column.FieldName <> "fieldValue" OrElse Not field.allowEditAfterReported
    End Sub

    ''' <summary>The editor follows the field's data type; any other type gets a text editor.</summary>
    Private Sub rgFormFields_EditorRequired(sender As Object, e As EditorRequiredEventArgs) Handles rgFormFields.EditorRequired
        ' The field is read from the current row, not the event arguments; with no row or no
        ' Formfield, dataType is empty and the text editor is chosen.
        Dim field = TryCast(rgFormFields.CurrentRow?.DataBoundItem, Jackets.Formfield)
        Dim dataType As String = If(field?.dataType, String.Empty).ToLower
        ' The type is lowercased before matching, so "DateTime" picks the date editor and
        ' "Currency" the spin editor; date is tested first.
        If dataType.Contains("date") Then
            e.EditorType = GetType(RadDateTimeEditor)
        ElseIf dataType.Contains("currency") OrElse dataType.Contains("decimal") OrElse dataType.Contains("number") Then
            e.EditorType = GetType(GridSpinEditor)
        Else
            e.EditorType = GetType(RadTextBoxEditor)
        End If
    End Sub

    Private Sub rgFormFields_CellEditorInitialized(sender As Object, e As GridViewCellEventArgs) Handles rgFormFields.CellEditorInitialized
        Dim spin = TryCast(e.ActiveEditor, GridSpinEditor)
        ' Every spin editor chosen above for currency, decimal and number fields shows two
        ' decimals and thousands separators and caps input at 10,000,000.
        If spin IsNot Nothing Then
            spin.DecimalPlaces = 2
            spin.ThousandsSeparator = True
            spin.MaxValue = 10000000
        End If
    End Sub

    ''' <summary>
    ''' Orders the Fidelity jacket: the chosen form with its fields, the endorsements with their
    ''' additional liability, the other fees, amounts and check. The jacket that comes back is filed
    ''' with the file's documents and listed with its orders, and the form closes.
    ''' </summary>
    Private Sub btnSubmit_Click(sender As Object, e As EventArgs) Handles btnSubmit.Click
        If afterFormSelected Is Nothing OrElse String.IsNullOrEmpty(uxFormSelection.SelectedValue) Then
            MsgBox("Please select a Jacket Form", MsgBoxStyle.Critical, Text)
            Return
        End If
        ' Only required fields are checked, and a field whose value is Nothing or an empty string
        ' blocks the order.
        If afterFormSelected.formFields.Any(Function(f) f.required AndAlso String.IsNullOrEmpty(f.fieldValue)) Then
            MsgBox("Please make sure all required fields are populated", MsgBoxStyle.Critical, Text)
            Return
        End If
        Dim form As Form = uxFormSelection.SelectedItem.DataBoundItem
        ' The file number in args(1) is trimmed for the lookup; the record may come back Nothing,
        ' which is why the address members below are read with ?.
        Dim prop = New PropertyDAL(args(2), dbEngine).GetRecord(args(1).Trim(), 1)
        Dim endorsements As New List(Of Jackets.Endorsement)
        For Each ce In If(completeEndorsements, New List(Of completeEndorsement))
            ' Each endorsement is given its own additional liability rows by parentEndo before
            ' conversion; a checked flat remit box picks setAsFlatRemitEndorsement for all,
            ' otherwise flatFeeApplicable picks setAsEndorsement and its absence
            ' setAsFlatEndorsement.
            ce.AddtlLiability = addtlLiablity.Where(Function(f) f.parentEndo = ce.endorsementCode).ToList
            endorsements.Add(If(ckFlatRemit.Checked, ce.setAsFlatRemitEndorsement, If(ce.flatFeeApplicable, ce.setAsEndorsement, ce.setAsFlatEndorsement)))
        Next
        ' Dates go out as MM/dd/yyyy, and an other fee's gross premium is its value when numeric,
        ' so "25.50" sends 25.5, while a non-numeric value sends flatFee.
        Dim policy As New Jackets.Policy With {.effectiveDate = uxEffectiveDate.Value.ToString("MM/dd/yyyy"), .endorsements = endorsements, .flatRemit = ckFlatRemit.Checked,
            .form = New createJacketForm With {.code = form.formCode, .formName = form.formName, .description = form.formName,
                                               .fields = afterFormSelected.formFields.Select(Function(f) f.ToField).ToArray},
            .grossPremium = uxGrossPremium.Value, .netPremium = uxNetAmount.Value, .policyAmount = uxLiabilityAmount.Value, .policyType = form.policyTypeCode,
            .otherFees = If(otherFees, New List(Of Otherfee)).Select(Function(f) New createJacketOtherfee With {.code = f.otherFeeCode,
                .effectiveDate = uxEffectiveDate.Value.ToString("MM/dd/yyyy"), .grossPremium = If(IsNumeric(f.value), CDbl(f.value), f.flatFee)}).ToList}
        ' The request carries a single policy, and the file number is sent both untrimmed as
        ' fileno and trimmed as fileNumber.
        Dim request As New FidelityCreateJacket With {.user_token = userToken, .emailAddress = creds.userName, .ClientID = clientId, .ccMasterID = ccMasterId, .fileno = args(1),
            .requestData = New JacketAgentCreateJacket With {.agentNumber = agent.agentNumber, .checkAmount = txtCheckAmount.Value, .checkNumber = txtCheckNumber.Text,
                .fileNumber = args(1).Trim, .formEffectiveDate = uxEffectiveDate.Value.ToString("MM/dd/yyyy"), .jacketType = jacketType, .proForma = ckProForma.Checked,
                .propertyType = propertyTYpe, .selectAgentName = NameForDocument, .policies = New List(Of Jackets.Policy) From {policy},
                .propertyAddress = New Jackets.Propertyaddress With {.address1 = prop?.PROPSTREET, .city = prop?.PROPCITY, .county = prop?.PROPCOUNTY,
                                                             .state = HelperFunctions.StateNameToInitials(prop?.PROPSTATE), .zip = prop?.PROPZIP}}}
        Dim response As CreateJacketRequsetResponse = Nothing
        Using New WaitCursor
            ' The request is serialized, posted and the reply deserialized on the UI thread; the
            ' Using block restores the cursor even if the call throws.
            response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of CreateJacketRequsetResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/CreateJacket", Newtonsoft.Json.JsonConvert.SerializeObject(request)))
        End Using
        ' On a Nothing or failed response the form stays open and nothing is uploaded or recorded,
        ' so the user can correct and resubmit.
        If response Is Nothing OrElse Not response.success Then
            MsgBox(If(response?.ErrorMessage, "The jacket could not be ordered."), MsgBoxStyle.Critical, Text)
            Return
        End If
        ' Only the first returned policy is used; with none, a new RequestPolicy is used so its
        ' members can still be read below.
        Dim ordered As RequestPolicy = If(response.policies?.FirstOrDefault, New RequestPolicy)
        ' The upload comes first because the document ID it returns is stored with the jacket
        ' record.
        Dim docId = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, "Jacket_" & ValidFileName(ordered.policyNumber) & ".pdf", "PolicyJacket", Convert.ToBase64String(response.content), docsInCloud)
        Using client As New TelteNexClient
            ' When the response gives no policy type, the form name is recorded in its place.
            client.InsertIntoTblCPLJacketWithCheckNumber("PolicyJacket", ccMasterId, clientId, docId, partner, creds.userName, ordered.policyNumber,
                                                        If(ordered.policyType, form.formName), response.jacketId, String.Empty, form.formName, txtCheckNumber.Text)
        End Using
        ' DialogResult is set to OK only on this success path, before Close.
        DialogResult = DialogResult.OK
        Close()
    End Sub

    ''' <summary>
    ''' Orders the Old Republic jackets of the policy type with the endorsements, taxes and fees
    ''' listed for each side. Each jacket that comes back is filed with the file's documents and
    ''' listed with its orders, and the form closes.
    ''' </summary>
    Private Sub rgORGetJacket_Click(sender As Object, e As EventArgs) Handles rgORGetJacket.Click
        ' The lists go as they stand, so a side with nothing added is sent as Nothing; the email
        ' falls back to the signed-in user name.
        Dim request As New OldRepublicJacketRequest With {.policyType = ORPolicyType, .loanPolicy = ORLoanPolicy, .ownerPolicy = OROwnerPolicy,
            .loanEndos = ORloanEndorsemetns, .ownerEndos = ORownerEndorsemetns, .loanfeesandTaxes = ORloanTaxesandfees, .ownerfeesandTaxes = ORownerTaxesandfees,
            .emailAddress = If(emailAddress, creds.userName), .fileNo = args(1).Trim, .ccMasterID = ccMasterId, .ClientID = clientId}
        Dim response As OldRepublicJacketResponse = Nothing
        Using New WaitCursor
            response = Newtonsoft.Json.JsonConvert.DeserializeObject(Of OldRepublicJacketResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/CPLJacket/OldRepublic/OldRepublicGetJacket", Newtonsoft.Json.JsonConvert.SerializeObject(request)))
        End Using
        If response Is Nothing OrElse Not response.success Then
            MsgBox(If(response?.ErrorMessage, "The jacket could not be ordered."), MsgBoxStyle.Critical, Text)
            Return
        End If
        Using client As New TelteNexClient
            ' Each returned jacket is uploaded and then recorded through the one client; a Nothing
            ' jacket list skips the loop yet still closes the form with OK.
            For Each jacket In If(response.jackets, New List(Of jacketsResp))
                Dim docId = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, jacket.documentname, "Jacket", jacket.docBase64, docsInCloud)
                client.InsertIntoTblCPLJacketWithSuffixAndName("PolicyJacket", ccMasterId, clientId, docId, partner, creds.userName, jacket.policynumber,
                                                              jacket.policytype.ToString, jacket.policyPK.ToString, jacket.productSuffix, jacket.productPrefix)
            Next
        End Using
        ' As with the Fidelity order, OK is set only after every jacket has been filed.
        DialogResult = DialogResult.OK
        Close()
    End Sub
End Class
