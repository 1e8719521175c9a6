Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports welteTix.ccLink
Imports welteTix.Jackets
Imports welteTix.OldRepublic

Partial Public Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub uxLoanAddEndo_Click(sender As Object, eargs As EventArgs) Handles uxLoanAddEndo.Click
        ' Both the placeholder text and an empty selection count as nothing chosen.
        If uxLoanEndorsements.Text.Contains("Please Select") OrElse uxLoanEndorsements.SelectedItem Is Nothing Then
            MsgBox("Please select an Endorsement Type")
            Return
        End If

        If ORloanEndorsemetns Is Nothing Then
            ORloanEndorsemetns = New List(Of Endorsements)
        End If

        Dim selectedEndorsement As WSEndorsementType = uxLoanEndorsements.SelectedItem.DataBoundItem

        ' Endorsements are unique by code only, so the same code cannot be added twice whatever
        ' its amounts.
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
        tmpendo.EndorsementCode = selectedEndorsement.endorsementCode
        tmpendo.NetPremiumAmount = selectedEndorsement.netPremiumAmount
        tmpendo.PremiumAmount = selectedEndorsement.premiumAmount
        tmpendo.agentDescription = selectedEndorsement.agentDescription
        'add it to the list
        ORloanEndorsemetns.Add(tmpendo)
        'rebind the grid
        rgORLoanEndorsements.DataSource = Nothing
        ' Clearing DataSource first makes the grid rebind to the same list instance, which raises
        ' no change notifications of its own.
        rgORLoanEndorsements.DataSource = ORloanEndorsemetns
    End Sub

    Private Sub uxOwnerAddTaxesandFees_Click(sender As Object, e As EventArgs) Handles uxOwnerAddTaxesandFees.Click
        If uxOwnerTaxesAndFees.Text.Contains("Please Select") OrElse uxOwnerTaxesAndFees.SelectedItem Is Nothing Then
            MsgBox("Please select an Fees and Tax Type")
            Return
        End If

        If ORownerTaxesandfees Is Nothing Then
            ORownerTaxesandfees = New List(Of wsFeesAndTaxes)
        End If

        Dim selectedFeeOrTax As wsFeesAndTaxes = uxOwnerTaxesAndFees.SelectedItem.DataBoundItem

        ' Owner and loan lists are checked separately, so one FeeID may appear in both.
        If ORownerTaxesandfees.Where(Function(i) i.FeeID = selectedFeeOrTax.FeeID).ToList().Count > 0 Then
            MsgBox("Fee ID " & selectedFeeOrTax.FeeID & " is already added")
            Return
        End If
        ' Unlike endorsements, the dropdown item itself is stored rather than a new object built
        ' from it.
        ORownerTaxesandfees.Add(selectedFeeOrTax)
        'rebind the grid
        rgOROwnerTaxesAndFees.DataSource = Nothing
        rgOROwnerTaxesAndFees.DataSource = ORownerTaxesandfees
    End Sub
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
        ' Closing is refused silently while the worker runs, so the user must close again once it
        ' finishes.
        If _oldRepublicLoadThread.IsBusy Then
            'less than ideal way to not let the user close the form while the thread is still running
            e.Cancel = True
        End If
    End Sub

    Private Sub uxPriorLiabilityAmount_ValueChanged(sender As Object, e As EventArgs) Handles uxPriorLiabilityAmount.ValueChanged
        ' Nothing happens until a jacket form has been selected and its fields loaded.
        If afterFormSelected Is Nothing OrElse afterFormSelected.formFields Is Nothing Then Return
        ' If no field has this exact key, the entered amount is not stored anywhere.
        Dim ffld As Jackets.Formfield = afterFormSelected.formFields.Where(Function(i) i.key = "Reissue_PriorPolicyLiabilityAmount").FirstOrDefault
        If ffld IsNot Nothing Then
            ' CStr uses the current culture, so 1234.5 becomes "1234,5" where the comma is the
            ' decimal separator.
            ffld.fieldValue = CStr(uxPriorLiabilityAmount.Value)
            rgFormFields.DataSource = Nothing
            ' Sorting on the Boolean descending puts required fields first, keeping their original
            ' order within each group.
            rgFormFields.DataSource = afterFormSelected.formFields.OrderByDescending(Function(i) i.required). _
            ToList
        End If
    End Sub
End Class
