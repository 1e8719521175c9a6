' Recalculates owner's and mortgage policy premiums, endorsement charges and remittance amounts on
' the form, and manages which amount fields are editable. Changes to the underwriter, rate code or
' reissue age reset or unlock input fields and then call CalculatePremium unless isPageLoading is
' set. CalculatePremium treats any read-only amount box as zero, so the fields that
' cboRateCode_SelectedIndexChanged unlocks decide which amounts enter the calculation. It passes
' those amounts to PremiumCalc.PremiumCalculator and writes premiums, endorsements, remits, remit
' percent and net amount into the result controls. The handlers share state through
' typeEstateCode, isPageLoading and FileInfo.Instance.
Partial Public Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub cboUnderwriter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboUnderwriter.SelectedIndexChanged

        ' A new underwriter invalidates the previous remit rates and endorsement charges, so they
        ' are zeroed before the state and area lists are rebuilt.
        txtPremiumsRemitRate.Text = 0
        txtOwnerPremiumsRemitRate.Text = 0
        txtEndorsementsRemitRate.Text = 0
        txtEndPercent.Text = 0
        txtEndEach2.Text = 0
        txtEndEach3.Text = 0

        cboUnderwriterState.DataSource = Nothing
        cboUnderwriterArea.DataSource = Nothing

        ' With no underwriter, the state and area lists stay empty and disabled, and no premium is
        ' recalculated.
        If cboUnderwriter.SelectedItem Is Nothing Then
            'Underwriter not selected...
            cboUnderwriterState.Enabled = False
            cboUnderwriterArea.Enabled = False
            Exit Sub
        End If

        'Get Underwriter States...
        cboUnderwriterState.DataSource = New _
            CALMENO.BLL.UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecordByCode(cboUnderwriter.SelectedValue) _
                .Where(Function(i) i.UWSTUSE <> "").[Select](Function(i) i.UWSTUSE).Distinct.ToList


        ' The state list holds each distinct non-blank UWSTUSE value from the selected
        ' underwriter's code records. Duplicates collapse, so three records for one state give one
        ' entry.
        If cboUnderwriterState.Items.Count > 0 Then
            'Underwriter States found...
            cboUnderwriterState.Enabled = True
            ' This branch does not itself call GetDefaultCharges or CalculatePremium; that happens
            ' here only when the underwriter has no states.
            cboUnderwriterState.SelectedIndex = 0

        Else
            'Underwriter states not found...
            Dim newName As New Telerik.WinControls.UI.RadListDataItem With {
                .Text = "",
                .Value = ""
            }
            ' The data sources are cleared before blank items are added, so each combo shows a
            ' single empty entry instead of stale bound rows.
            cboUnderwriterState.DataSource = Nothing
            cboUnderwriterArea.DataSource = Nothing
            cboUnderwriterState.Items.Add("")
            cboUnderwriterArea.Items.Add("")
            cboUnderwriterState.Enabled = False
            cboUnderwriterArea.Enabled = False
            Call GetDefaultCharges()

            ' Default charges are still loaded during page load, but the premium is recalculated
            ' only after loading has finished.
            If Not isPageLoading Then Call CalculatePremium()
        End If

    End Sub

    ''' <summary>
    ''' Reads the editable amounts, runs the rate calculator, and fills every result box. Later
    ''' steps read values back from the text boxes, such as the mortgage premium and total premiums,
    ''' so overrides written to those boxes flow into the remittance figures.
    ''' </summary>
    Private Sub CalculatePremium()
        Dim ownersPremium, mortgagePremium, ownersRiskPremium, lenderRiskPremium As Decimal
        Dim reissuePremium, substitutionPolicyPremium, newHomeDiscount, newHomeDiscountCoverage, tmpAmount As Decimal
        Dim reissueAge As Short
        Dim reissuePremiumBeforeTaxes, substitutionPremiumBeforeTaxes, substitutionPremium As Decimal
        Dim substitutionAge As Short
        Dim extendPremium As Decimal
        Dim extendYrs As Short
        Dim totalPremium, endorsementsPremium, totalOwnerRemit, totalMortgageRemit As Decimal
        Dim premiumRemitPercent, ownerRemitPercent, endorsementsRemitPercent As Single
        Dim nErrNbr As Short
        Dim sMsg As String = CStr(0)
        Dim j As Short
        Dim mortgageExcessPolicyPremium As Decimal
        Dim remitPercent As Double = 0
        mortgageExcessPolicyPremium = 0
        ownersRiskPremium = 0
        lenderRiskPremium = 0
        reissuePremium = 0
        substitutionPremium = 0
        extendPremium = 0
        premiumRemitPercent = 0
        ownerRemitPercent = 0
        endorsementsRemitPercent = 0
        reissueAge = 0
        substitutionAge = 0
        extendYrs = 0
        totalPremium = 0
        totalOwnerRemit = 0
        totalMortgageRemit = 0
        remitPercent = 0
        ' Results are reset first, so every early exit below leaves blank result controls instead
        ' of figures from the previous calculation.
        Call InitializeResultControls()

        ' When the rate file is missing, only the status message is shown and nothing else is
        ' computed.
        If Not premiumFileFound Then
            lblStatus1.Text = "Rate File '" & premiumRateFileName & "' not found..."
            Exit Sub
        End If

        Call GetPremiumRateFile()

        ' A date literal with only a time equals the default Date value, so an unset effective
        ' date is reported as not specified.
        If FileInfo.Instance.premCalc.EffectiveFromDate = #12:00:00 AM# Then
            lblEffectiveDates.Text = "Rate Effective Dates not specified..."
        Else
            If FileInfo.Instance.premCalc.EffectiveThruDate = #12:00:00 AM# Then
                lblEffectiveDates.Text = "Rates Effective " & FileInfo.Instance.premCalc.EffectiveFromDate.ToString("MMMM d, yyyy")
            Else
                lblEffectiveDates.Text = "Rates Effective " & FileInfo.Instance.premCalc.EffectiveFromDate.ToString("MMMM d, yyyy") & " thru " & FileInfo.Instance.premCalc.EffectiveThruDate.ToString("MMMM d, yyyy")
            End If
        End If
        lblStatus1.Text = premiumRateFileHeader

        ' A rate code of zero or less skips the whole calculation and leaves the initialized
        ' results.
        If typeEstateCode > 0 Then
            ' - Look at Estate Type Code -
            ownersPremium = 0
            mortgagePremium = 0

            ' Read-only fields count as zero, so the rate code's field layout decides which
            ' amounts reach the calculator.
            If Not txtOwnersAmount.ReadOnly Then
                ownersRiskPremium = txtOwnersAmount.DecimalValue
            Else
                ownersRiskPremium = 0
            End If

            If Not txtMortgageAmount.ReadOnly Then
                lenderRiskPremium = txtMortgageAmount.DecimalValue
            Else
                lenderRiskPremium = 0
            End If

            If Not txtNewHomeDiscountCoverage.ReadOnly Then
                newHomeDiscountCoverage = txtNewHomeDiscountCoverage.DecimalValue
            Else
                newHomeDiscountCoverage = 0
            End If

            If Not txtNewHomeDiscount.ReadOnly Then
                newHomeDiscount = txtNewHomeDiscount.DecimalValue
            Else
                newHomeDiscount = 0
            End If

            ' Some rate codes take the lender amount from other fields. Code 5 uses the leasehold
            ' amount, code 6 uses the second owner's amount, and code 13 uses the owner's amount
            ' even when that box is read-only.
            Select Case typeEstateCode
                Case 5 : lenderRiskPremium = txtLeaseholdAmount.DecimalValue 'Loan value used in Leasehold Policy calculation
                Case 6 : lenderRiskPremium = txtOwnersAmount2.DecimalValue 'Fee value used in Combo Policy calculation 
                Case 13 : ownersRiskPremium = txtOwnersAmount.DecimalValue
            End Select
            reissuePremium = 0
            substitutionPolicyPremium = 0
            reissuePremiumBeforeTaxes = 0
            substitutionPremiumBeforeTaxes = 0
            ' The value -1 marks that no pre-reissue premium was computed. It is replaced only
            ' when reissue is enabled and a positive owner's or lender's amount exists.
            FileInfo.Instance.premCalcData.sumPolicyPremiumBeforeReissue = -1 'initialize amount
            If Not txtReissueAmount.ReadOnly Then
                tmpAmount = 0
                reissueAge = 0

                ' This first pass runs with a zero reissue amount and age, so the premium obtained
                ' is the one before any reissue credit.
                Call PremiumCalc.PremiumCalculator(ownersPremium, mortgagePremium, ownersRiskPremium, lenderRiskPremium, typeEstateCode,
                                      newHomeDiscount, reissuePremium, substitutionPolicyPremium, tmpAmount, reissueAge,
                                      reissuePremiumBeforeTaxes, substitutionPremiumBeforeTaxes, substitutionPremium, substitutionAge,
                                      extendPremium, extendYrs, mortgageExcessPolicyPremium, nErrNbr)

                ' The single-line Else If stores the owner's premium when an owner's amount
                ' exists; otherwise it stores the mortgage premium when a lender amount exists.
                If ownersRiskPremium > 0 Then FileInfo.Instance.premCalcData.sumPolicyPremiumBeforeReissue = ownersPremium Else If lenderRiskPremium > 0 Then FileInfo.Instance.premCalcData.sumPolicyPremiumBeforeReissue = mortgagePremium
                tmpAmount = txtReissueAmount.DecimalValue
                reissueAge = txtReissueAge.IntValue
            Else
                tmpAmount = 0
                reissueAge = 0
            End If

            ' substitutionPremium carries the substitution amount entered on screen into the
            ' calculator, together with its age.
            If Not txtSubstitutionAmount.ReadOnly Then
                substitutionPremium = txtSubstitutionAmount.DecimalValue
                substitutionAge = txtSubstitutionAge.IntValue
            Else
                substitutionPremium = 0
                substitutionAge = 0
            End If

            If Not txtExtensionIncrease.ReadOnly Then
                extendPremium = txtExtensionIncrease.DecimalValue
                extendYrs = txtExtensionDiscount.IntValue
            Else
                extendPremium = 0
                extendYrs = 0
            End If

            ' The main pass includes reissue, substitution and extension inputs. It fills
            ' ownersPremium, mortgagePremium, mortgageExcessPolicyPremium and nErrNbr.
            Call PremiumCalc.PremiumCalculator(ownersPremium, mortgagePremium, ownersRiskPremium, lenderRiskPremium, typeEstateCode,
                                  newHomeDiscount, reissuePremium, substitutionPolicyPremium, tmpAmount, reissueAge,
                                  reissuePremiumBeforeTaxes, substitutionPremiumBeforeTaxes, substitutionPremium, substitutionAge,
                                  extendPremium, extendYrs, mortgageExcessPolicyPremium, nErrNbr)

            ' Passing a single space overwrites the second status label, so an error message left
            ' by an earlier run is cleared.
            Call StatusBarDisplay(premiumRateFileHeader, " ")

            If nErrNbr = 0 Then

                ' For code 13, the owner's premium is shown in red. The subtotal check below adds
                ' it only when the background is white, but cOwnersPremium2ndMtgSimul adds it back
                ' to the endorsement base. For example, with a mortgage premium of 500 and an
                ' owner's premium of 800, the subtotal is 500 and the endorsement base is 1300.
                If typeEstateCode = 13 Then
                    cOwnersPremium2ndMtgSimul = ownersPremium
                    txtOwnersPremium.BackColor = Drawing.Color.Red
                    txtOwnersPremium.Text = ownersPremium
                    cOwnRiskPrem = ownersPremium
                Else
                    cOwnersPremium2ndMtgSimul = 0
                    txtOwnersPremium.BackColor = Drawing.Color.White
                    txtOwnersPremium.Text = ownersPremium
                    cOwnRiskPrem = ownersPremium
                End If
                txtMortgagePremium.Text = mortgagePremium
                cLenRiskPrem = txtMortgagePremium.DecimalValue
                'Note: Text prompt only works if Lender policy exists...
                If ccApp.SIAmount > 0 AndAlso ((typeEstateCode = EstateType.RefinanceOwnersAgreement Or typeEstateCode = EstateTypeCodes.OwnersTitlePolicyWSubsequentMortgage) AndAlso (FileInfo.Instance.entTILenders.PREMIUM = 0)) Then
                    txtMortgagePremium.Text = ccApp.SIAmount + mortgageExcessPolicyPremium
                ElseIf ((typeEstateCode = EstateType.RefinanceOwnersAgreement Or typeEstateCode = EstateTypeCodes.OwnersTitlePolicyWSubsequentMortgage) AndAlso (FileInfo.Instance.entTILenders.PREMIUM > 0) AndAlso (cPreviousMortgageCoverage = txtMortgageAmount.DecimalValue)) Then
                    If mortgageExcessPolicyPremium > 0 Then
                        If FileInfo.Instance.entTILenders.PREMIUM <> ccApp.SIAmount + mortgageExcessPolicyPremium Then
                            txtMortgagePremium.Text = ccApp.SIAmount + mortgageExcessPolicyPremium
                        Else
                            txtMortgagePremium.Text = FileInfo.Instance.entTILenders.PREMIUM
                        End If
                    Else
                        txtMortgagePremium.Text = FileInfo.Instance.entTILenders.PREMIUM
                    End If
                End If

                ' The mortgage premium is re-read from the box, so any override above is used in
                ' the totals and remittances.
                mortgagePremium = txtMortgagePremium.DecimalValue
                totalPremium = txtMortgagePremium.DecimalValue

                If txtOwnersPremium.BackColor = Color.White Then totalPremium += txtOwnersPremium.DecimalValue
                txtPolicySubTotalPremium.Text = totalPremium

                ' The percentage endorsement is the base times the percent. For example, (1000 +
                ' 0) × 10 × 0.01 = 100.
                endorsementsPremium = (totalPremium + cOwnersPremium2ndMtgSimul) * (txtEndPercent.IntValue * 0.01)

                'Calculate endorsement premiums if endorsement charges are automatically entered in setlCHRGS dbf file...
                With FileInfo.Instance.premCalcData
                    ' When endorsement charges come from the settlement charges, the 1-based
                    ' charge array is summed into txtEndEach3, replacing whatever was typed there.
                    If .bEndorsementPremiumsFromSetlChrgs AndAlso .nEndorsementItems > 0 Then
                        .endorsementsPremium = 0.0
                        For j = 1 To .nEndorsementItems
                            .endorsementsPremium += .cEndorsementCharges(j)
                        Next
                        txtEndEach3.Text = .endorsementsPremium
                    End If
                    .mortgageExcessPolicyPremium = mortgageExcessPolicyPremium
                End With

                ' With the endorsement list panel showing, its single total is used. Otherwise
                ' three lines are summed. For example, 100×1 + 25×2 + 0×0 = 150.
                If pnlEndoList.Visible Then
                    txtEndorsementsPremium.Text = 1 * txtEndo.DecimalValue
                Else
                    txtEndorsementsPremium.Text = (endorsementsPremium * txtEndNum1.DecimalValue) + (txtEndEach2.DecimalValue * txtEndNum2.DecimalValue) + (txtEndEach3.DecimalValue * txtEndNum3.DecimalValue)
                End If

                txtTotalPremiums.Text = totalPremium + txtEndorsementsPremium.DecimalValue
                'Determine if percents entered on screen or to use contract split from the UW Codes...
                premiumRemitPercent = txtPremiumsRemitRate.DecimalValue * 0.01
                ownerRemitPercent = txtOwnerPremiumsRemitRate.DecimalValue * 0.01
                endorsementsRemitPercent = txtEndorsementsRemitRate.DecimalValue * 0.01

                ' Remittance comes from one of three sources: the contract split, the
                ' underwriter's remittance file, or the percents on screen.
                If Not FileInfo.Instance.premCalcData.bUseContractSplit Then

                    If FileInfo.Instance.UWRemittanceRates.bREMFileExists Then
                        'Need to get percents from remit file if exists...
                        Call RemittanceCalculator.CalculateRemittance(ownersRiskPremium, lenderRiskPremium, totalOwnerRemit, totalMortgageRemit, ownersPremium, mortgagePremium,
                            newHomeDiscountCoverage, newHomeDiscount, typeEstateCode,
                            tmpAmount, substitutionPremium, substitutionAge,
                            FileInfo.Instance.UWRemittanceRates.sFileName, nErrNbr)

                        ' On success, a positive REMITOPT replaces the loan remit with the
                        ' mortgage premium times the file's loan remit percent. On failure, the
                        ' screen percents are used instead.
                        If nErrNbr = 0 Then
                            If FileInfo.Instance.entUWCode.REMITOPT > 0 Then totalMortgageRemit = mortgagePremium * (FileInfo.Instance.UWRemittanceRates.dLoanRemitPercent * 0.01)
                            txtTotalOwnersRemit.Text = totalOwnerRemit
                            txtTotalLoanRemit.Text = totalMortgageRemit
                            txtTotalPolicyRemit.Text = totalOwnerRemit + totalMortgageRemit
                        Else
                            txtTotalOwnersRemit.Text = CSng(ownersPremium) * ownerRemitPercent
                            txtTotalLoanRemit.Text = CSng(mortgagePremium) * premiumRemitPercent
                            txtTotalPolicyRemit.Text = txtTotalOwnersRemit.DecimalValue + txtTotalLoanRemit.DecimalValue
                        End If
                    Else
                        ' With no remittance file, code 13 gets a zero owner's remit. Every other
                        ' code uses the owner's premium times the owner's rate.
                        If typeEstateCode = 13 Then
                            'As of 4/10/2024, if Simultaneous Issue & Substituion Policy, zero out the Owners Remit...
                            txtTotalOwnersRemit.Text = 0
                        Else
                            txtTotalOwnersRemit.Text = CSng(ownersPremium) * ownerRemitPercent
                        End If
                        txtTotalLoanRemit.Text = CSng(mortgagePremium) * premiumRemitPercent
                        txtTotalPolicyRemit.Text = txtTotalOwnersRemit.DecimalValue + txtTotalLoanRemit.DecimalValue
                    End If
                Else
                    ' The contract split overrides the screen rates, including the endorsement
                    ' rate used below. Its policy remit is the whole subtotal times the premium
                    ' split, not the sum of the owner's and loan remits.
                    premiumRemitPercent = FileInfo.Instance.premCalcData.contractSplitPremium * 0.01
                    ownerRemitPercent = FileInfo.Instance.premCalcData.contractSplitOwnerPremium * 0.01
                    endorsementsRemitPercent = FileInfo.Instance.premCalcData.contractSplitEndorsement * 0.01

                    txtTotalOwnersRemit.Text = CSng(ownersPremium) * ownerRemitPercent
                    txtTotalLoanRemit.Text = CSng(mortgagePremium) * premiumRemitPercent

                    txtTotalPolicyRemit.Text = CSng(totalPremium) * premiumRemitPercent
                End If

                ' Every remittance path ends here. The endorsement remit is added to the policy
                ' remit to form the total remit.
                txtEndorsementsRemit.Text = CSng(txtEndorsementsPremium.DecimalValue) * endorsementsRemitPercent
                txtTotalRemit.Text = txtTotalPolicyRemit.DecimalValue + txtEndorsementsRemit.DecimalValue
                ' This guard prevents division by zero. For example, a remit of 256 on premiums of
                ' 1000 gives 0.256, and 25.6005 formats as "25.6%".
                If txtTotalPremiums.DecimalValue > 0 Then
                    remitPercent = txtTotalRemit.DecimalValue / txtTotalPremiums.DecimalValue
                    lblRemitPercent.Text = ((remitPercent * 100) + 0.0005).ToString("###.#") & "%"
                    ' The remit ratio is saved for later use only when no new-home discount was
                    ' applied.
                    If txtNewHomeDiscount.DecimalValue = 0 Then FileInfo.Instance.remitCalc.FlaRemitPctBeforeFirstOccupantDiscount = remitPercent
                Else
                    lblRemitPercent.Text = String.Empty
                End If
            Else
                ' A nonzero calculator error code is turned into a message shown in the second
                ' status label, and the result boxes stay initialized.
                sMsg = PremiumCalculator.PremCalcErrorMessages(nErrNbr)
                Call StatusBarDisplay(premiumRateFileHeader, sMsg)
            End If

            ' The net amount is blank when either the total premiums or the total remit is zero.
            If txtTotalPremiums.DecimalValue = 0 Or txtTotalRemit.DecimalValue = 0 Then
                lblNetAmount.Text = String.Empty
            Else
                lblNetAmount.Text = (txtTotalPremiums.DecimalValue - txtTotalRemit.DecimalValue).ToString("N")
            End If
        End If
    End Sub

    ''' <summary>
    ''' A null or empty argument leaves its label unchanged, so callers can update one label without
    ''' clearing the others.
    ''' </summary>
    Private Sub StatusBarDisplay(S1 As String, Optional S2 As String = "", Optional S3 As String = "")
        If Not String.IsNullOrEmpty(S1) Then lblStatus1.Text = S1
        If Not String.IsNullOrEmpty(S2) Then lblStatus2.Text = S2
        If Not String.IsNullOrEmpty(S3) Then lblStatus3.Text = S3
    End Sub

    ''' <summary>
    ''' All six amount and number fields are locked first, so the rate-code handler unlocks only the
    ''' fields the new code uses.
    ''' </summary>
    Private Sub DisableInputControls()
        On Error Resume Next

        txtOwnersNumber.ReadOnly = True
        txtOwnersAmount.ReadOnly = True
        txtMortgageNumber.ReadOnly = True
        txtMortgageAmount.ReadOnly = True
        txtOwnersAmount2.ReadOnly = True
        txtLeaseholdAmount.ReadOnly = True
    End Sub

    Private Sub cboRateCode_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboRateCode.SelectedIndexChanged
        'Amounts would be needed for:
        ' Mortgage Number
        ' Mortgage Amount to be Insured
        ' Prior Mortgage Policy Amount to be Insured:
        ' Excess Coverage Amount

        fraMortgagePolicy.Text = "Mortgage Policy"
        ' With no rate code, only the mortgage frame caption is reset. The field locks and
        ' typeEstateCode keep their previous state.
        If cboRateCode.SelectedItem Is Nothing Then Exit Sub

        On Error Resume Next

        ' Captions and locks are reset before the new code is applied, so labels and fields left
        ' over from the previous rate code don't carry into this one.
        Call DisableInputControls()
        fraSubstitution.Text = "Substitution:"

        ' typeEstateCode is shared state and is read by CalculatePremium to pick overrides and
        ' display rules.
        typeEstateCode = CShort(cboRateCode.SelectedValue)

        'Block below selects which fields to disable or enable for the Rate Code selection!
        Select Case typeEstateCode
            Case EstateType.OwnersTitlePolicy, EstateTypeCodes.OwnersTitlePolicyWNewHomeDiscount
                'Mortgage Policy Amount to be Insured...
                txtMortgageNumber.ReadOnly = True
                txtMortgageAmount.ReadOnly = False
            ' For cash sales, the mortgage fields stay locked, so CalculatePremium sees a lender
            ' amount of zero.
            Case EstateTypeCodes.CashSale, EstateTypeCodes.CashSaleWNewHomeDiscount
                txtOwnersNumber.ReadOnly = False
                txtOwnersAmount.ReadOnly = False
            Case EstateTypeCodes.LeaseHoldPolicy
                'Owners/Mortgage
                txtOwnersNumber.ReadOnly = False
                txtOwnersAmount.ReadOnly = False
                'Rent Amount...
                txtLeaseholdAmount.ReadOnly = False
            Case EstateTypeCodes.ComboPolicy
                'Owners/Mortgage
                txtOwnersNumber.ReadOnly = False
                txtOwnersAmount.ReadOnly = False
                'Fee Amount...
                txtOwnersAmount2.ReadOnly = False
            Case EstateType.RefinanceOwnersAgreement
                'Owners/Mortgage
                txtOwnersNumber.ReadOnly = False
                txtOwnersAmount.ReadOnly = False
                'Mortgage Policy Number and Amount...
                txtMortgageNumber.ReadOnly = True
                txtMortgageAmount.ReadOnly = False
            Case EstateType.CommericalOwnersTitlePolicy, EstateTypeCodes.PostClosingLoanPolicy, EstateTypeCodes.StandbyLoanPolicy, EstateTypeCodes.DirectLoanPolicy
                'No Substitution Policy for these Rate Codes...
                'Mortgage Policy Number and Amount...
                txtMortgageNumber.ReadOnly = True
                txtMortgageAmount.ReadOnly = False
            Case EstateTypeCodes.RefinanceLoanPolicy
                txtMortgageNumber.ReadOnly = True
                txtMortgageAmount.ReadOnly = False
                fraSubstitution.Text = "Prior Loan Policy:"
            Case EstateType.OwnersTitlePolicyWSubsequentMortgage
                'Owners/Mortgage
                fraMortgagePolicy.Text = "Second Mortgage Policy:"
                txtOwnersNumber.ReadOnly = False
                txtOwnersAmount.ReadOnly = False
                'Mortgage Policy Number and Amount...
                txtMortgageNumber.ReadOnly = True
                txtMortgageAmount.ReadOnly = False
        End Select

        ' During form loading the layout is set, but the calculation is left until loading
        ' completes.
        If isPageLoading Then Exit Sub

        Call CalculatePremium()

    End Sub

    Private Sub txtReissueAge_TextChanged(sender As Object, e As EventArgs) Handles txtReissueAge.TextChanged
        With FileInfo.Instance.premCalc
            ' A reissue age beyond the allowed maximum zeroes and locks the reissue amount, so no
            ' reissue credit is applied. For example, with a maximum of 10, an age of 12 locks the
            ' field at 0.
            If txtReissueAge.DecimalValue > .MaxYearsOwnersReissue Then
                txtReissueAmount.Text = 0 : txtReissueAmount.Enabled = False : txtReissueAmount.ReadOnly = True
            Else
                txtReissueAmount.Enabled = True : txtReissueAmount.ReadOnly = False
            End If
        End With
        If isPageLoading Then Exit Sub
        Call CalculatePremium()
    End Sub
End Class
