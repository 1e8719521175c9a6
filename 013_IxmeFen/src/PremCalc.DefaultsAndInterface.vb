' Loads underwriter and rate-code choices into the form's combo boxes and fills the
' remittance-rate boxes from the selected underwriter, state and area. It also copies values both
' ways between the shared FileInfo.Instance.premCalcData record and the input and result controls.
' A change of state reloads the area list; picking an area runs GetDefaultCharges and then
' CalculatePremium, unless isPageLoading is set. GetDefaultCharges writes
' FileInfo.Instance.UWRemittanceRates and, when stored settings are not in use,
' FileInfo.Instance.entUWCode. UsingPremCalcInterface then reads entUWCode to pick the
' underwriter.
Imports CALMENO.DAL.EDMX
Imports System.Linq
Imports CALMENO.DAL.EDMX.Models
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Data
Imports Newtonsoft.Json
Partial Public Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub LoadUWCodes()
        ' Loads every underwriter record so both combo boxes can be built from one list.
        Dim uwCodes = New CALMENO.BLL.UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecord(True)


        ' Only names equal to the empty string are replaced with the code, so such underwriters
        ' still show readable text in the list; names made of spaces are left as they are.
        uwCodes.Where(Function(i) i.UWNAME = String.Empty).ToList.ForEach(Sub(i) i.UWNAME = i.MUWCODE)

        cboUnderwriter.DisplayMember = "Item1"
        cboUnderwriter.ValueMember = "Item2"
        ' Item1 (the name) is shown and Item2 (the code) is the value. Distinct compares tuples by
        ' both parts, so repeated name/code pairs collapse to one entry. A code listed under two
        ' different names stays twice.
        cboUnderwriter.DataSource = uwCodes.Select(Function(i) New Tuple(Of String, String)(i.UWNAME, i.MUWCODE)) _
                                            .Distinct.ToList

        ' The rate-code tuples are the other way round: Item2 is shown and Item1 is the numeric
        ' code that UsingPremCalcInterface compares with 1, 3, 7 and 13.
        cboRateCode.DisplayMember = "Item2"
        cboRateCode.ValueMember = "Item1"
        cboRateCode.DataSource = PremiumCalculator.GetRateCodes


        ' With an empty list the combo is left untouched, so no underwriter is selected.
        If cboUnderwriter.Items.Count > 0 Then
            cboUnderwriter.Enabled = True
            cboUnderwriter.SelectedIndex = 0
        End If

    End Sub

    Public Sub GetDefaultCharges()

        ' A missing selection becomes an empty string, so the lookups below always get a string.
        Dim selectedState As String = If(cboUnderwriterState.SelectedValue Is Nothing, "", cboUnderwriterState.SelectedValue)
        Dim selectedArea As String = If(cboUnderwriterArea.SelectedValue Is Nothing, "", cboUnderwriterArea.SelectedValue)
        Dim selectedUW As String = If(cboUnderwriter.SelectedValue Is Nothing, "", cboUnderwriter.SelectedValue)

        ' These rates are looked up from the ccMaster underwriter fields, not from the combo
        ' selections. Every text box filled below overwrites whatever the user had typed.
        FileInfo.Instance.UWRemittanceRates = UWCodes.GetUWRemittanceRates(FileInfo.Instance.ccMaster.UWCODE, FileInfo.Instance.ccMaster.UWSTUSE, FileInfo.Instance.ccMaster.UWAREA)

        ' When stored settings are in use, entUWCode keeps its earlier value. The REMITOPT check
        ' at the end of this method reads it, so it must already be set.
        If (FileInfo.Instance.premCalcData.useSettings = False) Then
            FileInfo.Instance.entUWCode = New CALMENO.BLL.UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetRecord(selectedUW, selectedState, selectedArea)
        End If

        txtPremiumsRemitRate.Text = CStr(FileInfo.Instance.UWRemittanceRates.dLoanRemitPercent)
        txtOwnerPremiumsRemitRate.Text = CStr(FileInfo.Instance.UWRemittanceRates.dOwnerRemitPercent)
        txtEndorsementsRemitRate.Text = CStr(FileInfo.Instance.UWRemittanceRates.dEndorsementRemitPercent)
        txtEndPercent.Text = CStr(FileInfo.Instance.UWRemittanceRates.dEndorseEach1)
        txtEndEach2.Text = CStr(FileInfo.Instance.UWRemittanceRates.cEndorseEach2)
        txtEndEach3.Text = CStr(FileInfo.Instance.UWRemittanceRates.cEndorseEach3)

        ' The result is kept in the form field premiumFileFound. It is checked against the current
        ' combo selections, which may differ from the ccMaster values used for the rates.
        premiumFileFound = PremiumCalculator.PremiumFilesExist(selectedUW, selectedState, selectedArea)

        If premiumFileFound Then
            ' With a rate-table remittance file, the loan and owner rates are fixed and locked.
            ' The endorsement rate box stays editable on every path.
            If FileInfo.Instance.UWRemittanceRates.bREMFileExists Then
                txtPremiumsRemitRate.ReadOnly = True
                txtOwnerPremiumsRemitRate.ReadOnly = True
                lblRemittanceFound.Text = "Remittance computed using Rate Table..."
            Else
                txtPremiumsRemitRate.ReadOnly = False
                txtOwnerPremiumsRemitRate.ReadOnly = False
                lblRemittanceFound.Text = ""
            End If
            txtPremiumFileNotes.Text = PremiumCalculator.PremiumCalculationNotes

        Else
            txtPremiumsRemitRate.ReadOnly = False
            txtOwnerPremiumsRemitRate.ReadOnly = False
            lblRemittanceFound.Text = ""
            txtPremiumFileNotes.Text = String.Empty
        End If

        ' The notes box is hidden only when REMITOPT is 0 and there are no notes. For example,
        ' REMITOPT 1 with empty notes still shows the box with a red border.
        If (FileInfo.Instance.entUWCode.REMITOPT = 0) AndAlso (txtPremiumFileNotes.Text = String.Empty) Then
            txtPremiumFileNotes.Visible = False
        Else
            txtPremiumFileNotes.Visible = True
            txtPremiumFileNotes.TextBoxElement.Border.ForeColor = System.Drawing.Color.Red
        End If

    End Sub

    ''' <summary>
    ''' getSetData 0 copies premCalcData into the controls and recalculates; 1 copies the controls
    ''' back into premCalcData; any other value does nothing.
    ''' </summary>
    Private Sub UsingPremCalcInterface(ByVal getSetData As Short)
        Dim nTemp As Short
        Select Case getSetData

            '' Loads data from a PremiumCalculatorData file into to the interface controls.

            Case 0

                With FileInfo.Instance.premCalcData
                    If (.useSettings = True) Then
                        ' A blank stored underwriter resets each enabled combo to its first entry
                        ' instead of restoring a choice.
                        If Trim(.underwriterIDCode) = String.Empty Then
                            If cboUnderwriter.Enabled Then cboUnderwriter.SelectedIndex = 0
                            If cboUnderwriterState.Enabled Then cboUnderwriterState.SelectedIndex = 0
                            If cboUnderwriterArea.Enabled Then cboUnderwriterArea.SelectedIndex = 0
                        Else

                            '' load UW state area
                            UWCodes.GetUWNameStateArea(.underwriterIDCode, .underwriterIDState, .underwriterIDArea)
                            ' Runs before the combos are set below, so the premium-file check uses
                            ' whatever is selected at this moment.
                            GetDefaultCharges()

                            ' The underwriter comes from entUWCode.MUWCODE rather than straight
                            ' from underwriterIDCode.
                            cboUnderwriter.SelectedValue = FileInfo.Instance.entUWCode.MUWCODE
                            ' An empty stored state or area leaves that combo's current selection
                            ' in place.
                            If .underwriterIDState = String.Empty Then
                            Else
                                cboUnderwriterState.SelectedValue = .underwriterIDState
                            End If

                            If .underwriterIDArea = String.Empty Then
                            Else
                                cboUnderwriterArea.SelectedValue = .underwriterIDArea
                            End If

                            ' All three combos are locked so a file loaded from settings keeps its
                            ' stored underwriter.
                            cboUnderwriter.Enabled = False
                            cboUnderwriterState.Enabled = False
                            cboUnderwriterArea.Enabled = False

                            ' The remittance type description goes on its own line after any notes
                            ' already shown.
                            If txtPremiumFileNotes.Text <> String.Empty Then
                                txtPremiumFileNotes.Text = txtPremiumFileNotes.Text & vbCrLf
                            End If

                            txtPremiumFileNotes.Text = txtPremiumFileNotes.Text & PremiumCalculator.UWRemittanceTypeDescription
                        End If

                    Else
                        ' Without stored settings, only the first underwriter is selected. Field
                        ' loading and recalculation are skipped.
                        If cboUnderwriter.Items.Count > 0 Then
                            cboUnderwriter.Enabled = True
                            cboUnderwriter.SelectedIndex = 0
                        End If
                        Exit Sub
                    End If

                    If Trim(.dataFileNumber) <> String.Empty Then Text = "Premium Calculation Worksheet - " & .dataFileNumber & "  " & .dataFileTrackingName


                    txtOwnersNumber.Text = .ownersPolicyNo
                    txtOwnersNumber.ReadOnly = True
                    ' Loading also resets cOwnersPremium2ndMtgSimul to 0. The amount and number
                    ' boxes become read-only, so these values come only from the data file.
                    txtOwnersAmount.Text = .ownersPolicyAmount : cOwnersPremium2ndMtgSimul = 0 : txtOwnersAmount.ReadOnly = True
                    txtMortgageNumber.Text = .mortgagePolicyNo : txtMortgageNumber.ReadOnly = True
                    txtMortgageAmount.Text = .mortgagePolicyAmount : txtMortgageAmount.ReadOnly = True
                    ' A stored code of zero or less is derived from the amounts. For example,
                    ' mortgage 100000 with owners 0 gives 1, owners 200000 alone gives 3, and both
                    ' above zero gives 7, because the last test overrides the other two.
                    nTemp = CShort(.policyTypeEstateCode)
                    If nTemp <= 0 Then
                        If .mortgagePolicyAmount > 0 Then nTemp = 1
                        If .ownersPolicyAmount > 0 Then nTemp = 3
                        If (.mortgagePolicyAmount > 0) And (.ownersPolicyAmount > 0) Then nTemp = 7
                    End If
                    ' The code is applied only when the rate combo is enabled; otherwise the
                    ' derived value is dropped.
                    If cboRateCode.Enabled Then cboRateCode.SelectedValue = nTemp

                    txtExtensionDiscount.Text = .extensionDiscount
                    txtExtensionIncrease.Text = .extensionIncrease
                    txtLeaseholdAmount.Text = .leaseholdAmount
                    txtNewHomeDiscount.Text = .newHomeDiscount
                    txtNewHomeDiscountCoverage.Text = .newHomeDiscountCoverage
                    txtReissueAge.Text = .reIssuePolicyAge
                    txtReissueAmount.Text = .reIssuePolicyAmount
                    txtOwnersAmount2.Text = .secondOwnersAmount
                    txtSubstitutionAge.Text = .substitutionPolicyAge
                    txtSubstitutionAmount.Text = .substitutionPolicyAmount
                    txtPremiumsRemitRate.Text = .contractSplitPremium
                    txtOwnerPremiumsRemitRate.Text = .contractSplitOwnerPremium
                    txtEndorsementsRemitRate.Text = .contractSplitEndorsement
                    ' The list is unbound first, so a file with no endorsement items shows an
                    ' empty list rather than the previous file's items.
                    lstEndorsements.DataSource = Nothing

                    ' Endorsements taken from settlement charges show the read-only list panel.
                    ' Otherwise the per-type count boxes are shown.
                    If .bEndorsementPremiumsFromSetlChrgs Then
                        DisplayEndorsementControls(False)
                        txtEndo.Text = .endorsementsPremium

                        txtEndorsementsPremium.Text = .endorsementsPremium

                        '' to populate the above list box.
                        If .nEndorsementItems > 0 Then
                            Dim endList As New List(Of String)
                            ' The endorsement arrays are read from index 1 through
                            ' nEndorsementItems; index 0 is never used.
                            For r As Short = 1 To .nEndorsementItems
                                Dim cAmt As Decimal = .cEndorsementCharges(r)
                                ' "N" formats with group separators and two decimals, so 1250.5
                                ' shows as "1,250.50" followed by the name in the current culture.
                                Dim sAmt As String = cAmt.ToString("N")

                                endList.Add(sAmt & " " & .sEndorsementNames(r))
                            Next r
                            lstEndorsements.DataSource = endList
                        End If

                    Else
                        DisplayEndorsementControls(True)
                        txtEndNum1.Text = .nEndorsementsType1
                        txtEndNum2.Text = .nEndorsementsType2
                        txtEndNum3.Text = .nEndorsementsType3
                    End If

                End With

                ' Records the loaded mortgage amount in cPreviousMortgageCoverage after the text
                ' box has been filled.
                cPreviousMortgageCoverage = txtMortgageAmount.DecimalValue

                ' During page load, the premium is left to be calculated later instead of here.
                If isPageLoading Then Exit Sub
                CalculatePremium()

            Case 1

                With FileInfo.Instance.premCalcData
                    ' Clears Cancel each time the controls are saved.
                    .Cancel = False
                    If cboRateCode.SelectedItem IsNot Nothing Then
                        ' SelectedItem.Value is the tuple's Item1 code and Text is its shown Item2
                        ' description.
                        .policyTypeEstateCode = cboRateCode.SelectedItem.Value
                        .policyTypeDescription = cboRateCode.SelectedItem.Text

                    Else
                        ' -1 marks that no rate code was chosen.
                        .policyTypeEstateCode = -1
                        .policyTypeDescription = String.Empty
                    End If
                    .rateFileHeader = PremiumCalc.premiumRateFileHeader

                    .ownersPolicyNo = txtOwnersNumber.Text
                    ' The owner amount is read through DecimalValue, like the other fields.
                    .ownersPolicyAmount = txtOwnersAmount.DecimalValue
                    If nTemp = 13 Then
                        .ownersPolicyPremium = 0
                    Else
                        .ownersPolicyPremium = txtOwnersPremium.DecimalValue
                    End If

                    ' For rate code 13, the owner premium saved is cOwnersPremium2ndMtgSimul,
                    ' which overrides the box value set just above.
                    If .policyTypeEstateCode = 13 Then .ownersPolicyPremium = cOwnersPremium2ndMtgSimul
                    .mortgagePolicyNo = txtMortgageNumber.Text
                    .mortgagePolicyAmount = txtMortgageAmount.DecimalValue
                    .mortgagePolicyPremium = txtMortgagePremium.DecimalValue
                    ' The promulgated mortgage premium is saved as the same value as the mortgage
                    ' premium.
                    .mortgagePolicyPremiumPromulgated = txtMortgagePremium.DecimalValue
                    ' Endorsement counts are zeroed when the premiums come from settlement
                    ' charges, because the count boxes are hidden then.
                    If .bEndorsementPremiumsFromSetlChrgs Then
                        .nEndorsementsType1 = 0
                        .nEndorsementsType2 = 0
                        .nEndorsementsType3 = 0
                    Else
                        .nEndorsementsType1 = txtEndNum1.DecimalValue
                        .nEndorsementsType2 = txtEndNum2.DecimalValue
                        .nEndorsementsType3 = txtEndNum3.DecimalValue

                    End If
                    ' The percent, the ages and the contract splits are read as integers; the
                    ' other fields are read as decimals.
                    .endorsementsType1Pct = txtEndPercent.IntValue
                    .endorsementsType2Amount = txtEndEach2.DecimalValue
                    .endorsementsType3Amount = txtEndEach3.DecimalValue
                    .reIssuePolicyAge = txtReissueAge.IntValue
                    .reIssuePolicyAmount = txtReissueAmount.DecimalValue
                    .newHomeDiscount = txtNewHomeDiscount.DecimalValue
                    .newHomeDiscountCoverage = txtNewHomeDiscountCoverage.DecimalValue
                    .secondOwnersAmount = txtOwnersAmount2.DecimalValue
                    .leaseholdAmount = txtLeaseholdAmount.DecimalValue
                    .substitutionPolicyAge = txtSubstitutionAge.IntValue
                    .substitutionPolicyAmount = txtSubstitutionAmount.DecimalValue
                    .extensionDiscount = txtExtensionDiscount.DecimalValue
                    .extensionIncrease = txtExtensionIncrease.DecimalValue


                    ' The premium and remittance totals saved here are whatever the result boxes
                    ' show, so they match the last calculation shown.
                    .endorsementsPremium = txtEndorsementsPremium.DecimalValue
                    .ownersRemittance = txtTotalOwnersRemit.DecimalValue
                    .loanRemittance = txtTotalLoanRemit.DecimalValue
                    .policyRemittance = txtTotalPolicyRemit.DecimalValue
                    .endorsementRemittance = txtEndorsementsRemit.DecimalValue
                    ' The remit-rate boxes are saved as integer contract split values.
                    .contractSplitPremium = txtPremiumsRemitRate.IntValue
                    .contractSplitOwnerPremium = txtOwnerPremiumsRemitRate.IntValue
                    .contractSplitEndorsement = txtEndorsementsRemitRate.IntValue

                    '' frmRateTables
                    .underwriterIDCode = String.Empty : If cboUnderwriter.SelectedValue IsNot Nothing Then .underwriterIDCode = cboUnderwriter.SelectedValue
                    ' Together with the code above, these are the values UsingPremCalcInterface(0)
                    ' restores the underwriter combos from.
                    .underwriterIDState = cboUnderwriterState.SelectedValue
                    .underwriterIDArea = cboUnderwriterArea.SelectedValue
                End With
        End Select
    End Sub

    ''' <summary>
    ''' True shows the endorsement count panel and hides the list panel; False does the reverse.
    ''' Exactly one panel is visible after each call.
    ''' </summary>
    Private Sub DisplayEndorsementControls(ByVal bState As Boolean)
        '' frmEndorse
        pnlEndorsements.Visible = If(bState = True, True, False)
        pnlEndoList.Visible = If(bState = True, False, True)
    End Sub

    ''' <summary>
    ''' Resets the input boxes it lists to zero, and the policy numbers to empty. The endorsement
    ''' type 3 count and the per-each amounts are not reset here.
    ''' </summary>
    Private Sub InitializeInputControls()
        '' load page control - input values
        txtOwnersNumber.Text = String.Empty
        txtMortgageNumber.Text = String.Empty
        txtOwnersAmount.Text = CStr(0)
        txtOwnersAmount2.Text = CStr(0)
        txtMortgageAmount.Text = CStr(0)
        txtNewHomeDiscountCoverage.Text = CStr(0)
        txtNewHomeDiscount.Text = CStr(0)
        txtLeaseholdAmount.Text = CStr(0)
        txtReissueAge.Text = CStr(0)
        txtReissueAmount.Text = CStr(0)
        txtSubstitutionAge.Text = CStr(0)
        txtSubstitutionAmount.Text = CStr(0)
        txtExtensionIncrease.Text = CStr(0)
        txtExtensionDiscount.Text = CStr(0)
        txtEndNum1.Text = CStr(0)
        txtEndNum2.Text = CStr(0)
        txtEndPercent.Text = CStr(0)


    End Sub

    ''' <summary>
    ''' Zeroes every result box and clears the remit percent label, so old totals are not shown
    ''' before the next calculation.
    ''' </summary>
    Private Sub InitializeResultControls()
        '' frmPremium
        txtOwnersPremium.Text = CStr(0)
        txtMortgagePremium.Text = CStr(0)
        txtPolicySubTotalPremium.Text = CStr(0)
        txtEndorsementsPremium.Text = CStr(0)
        txtTotalPremiums.Text = CStr(0)
        txtTotalOwnersRemit.Text = CStr(0)
        txtTotalLoanRemit.Text = CStr(0)
        txtTotalPolicyRemit.Text = CStr(0)
        txtEndorsementsRemit.Text = CStr(0)
        txtTotalRemit.Text = CStr(0)
        lblRemitPercent.Text = String.Empty

    End Sub

    ''' <summary>
    ''' Shows the fixed disclaimer text in an information message box titled with the form's
    ''' caption.
    ''' </summary>
    Private Sub mnuHelpDisclaimer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHelpDisclaimer.Click
        MsgBox("  The information provided in the attached Closers' Choice premium calculation table has been obtained from sources believed to be reliable.  Closers' Choice disclaims all responsibility for any and all mistakes, inaccuracies, errors and/or omissions in said information.  Closers' Choice further disclaims all liability for any loss or damage resulting from the use of said information." & vbCr & vbCr & "  Neither Closers' Choice, nor any of its employees, make any warranty, express or implied, including the warranties of merchantability and fitness for a particular purpose, or assume any legal liability or responsibility for the accuracy, completeness, or usefulness of any information.", MsgBoxStyle.Information, Me.Text)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
    End Sub

    ''' <summary>
    ''' Refreshes the default rates and then recalculates, but only when an area is actually
    ''' selected. The recalculation is skipped while the page loads.
    ''' </summary>
    Private Sub cboUnderwriterArea_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboUnderwriterArea.SelectedIndexChanged
        If (cboUnderwriterArea.SelectedItem IsNot Nothing) AndAlso ((cboUnderwriterArea.Items.Count > 0)) Then

            GetDefaultCharges()

            If isPageLoading = False Then CalculatePremium()
        End If

    End Sub

    Private Sub cboUnderwriterState_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles cboUnderwriterState.SelectedIndexChanged

        ' Nothing is reloaded when the state selection has been cleared.
        If cboUnderwriterState.SelectedItem Is Nothing Then Exit Sub

        ' From here on, a run-time error moves execution to the next statement instead of leaving
        ' the handler.
        On Error Resume Next

        ' The area list is unbound before it is reloaded for the new state.
        cboUnderwriterArea.DataSource = Nothing
        '' reload the Area state codes for the new state
        If cboUnderwriterState.SelectedItem Is Nothing Then
            cboUnderwriterArea.Enabled = False
        Else

            ' Areas are looked up for the currently selected underwriter and the newly selected
            ' state.
            cboUnderwriterArea.DataSource = New CALMENO.BLL.UWCodesBLL(dataPath.UnderwriterPath, dbEngine).GetUWAreas(cboUnderwriter.SelectedValue, CStr(cboUnderwriterState.SelectedValue))


            ' Selecting the first area sends the defaults and recalculation through the area
            ' handler. With no areas, they are done directly below.
            If cboUnderwriterArea.Items.Count > 0 Then
                cboUnderwriterArea.Enabled = True
                cboUnderwriterArea.SelectedIndex = 0
            Else
                cboUnderwriterArea.Enabled = False
                GetDefaultCharges()

                ' During page load, only the defaults are refreshed.
                If isPageLoading Then Exit Sub
                CalculatePremium()

            End If
        End If
    End Sub




End Class
