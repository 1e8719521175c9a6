<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuFilePrint As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadDropDownMenu
    Friend WithEvents mnuEdit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditGrossIncome As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditMiscellaneousNotes As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditRecordedInstruments As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditPolicies As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditEndorsements As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditSatisfactions As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuHelp As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuHelpContents As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnu As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuFilePrintWorkSheet As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem2 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuFilePrintPremiumRates As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuFilePrintRemittanceCalculations As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem3 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenu2 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem2 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEditClearAll As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem3 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuItem4 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuHelpSearch As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem4 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents mnuHelpDisclaimer As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboUnderwriterArea As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboUnderwriterState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboUnderwriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtOwnersAmount As NumericTextControl
    Friend WithEvents txtOwnersNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents fraMortgagePolicy As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtMortgageAmount As NumericTextControl
    Friend WithEvents txtMortgageNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboRateCode As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblEffectiveDates As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtReissueAmount As NumericTextControl
    Friend WithEvents txtReissueAge As NumericTextControl
    Friend WithEvents txtNewHomeDiscount As NumericTextControl
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox8 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtOwnersAmount2 As NumericTextControl
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox9 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtLeaseholdAmount As NumericTextControl
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents fraSubstitution As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSubstitutionAmount As NumericTextControl
    Friend WithEvents txtSubstitutionAge As NumericTextControl
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox11 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtExtensionDiscount As NumericTextControl
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox12 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblRemittanceFound As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEndorsementsRemitRate As NumericTextControl
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOwnerPremiumsRemitRate As NumericTextControl
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPremiumsRemitRate As NumericTextControl
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox13 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents optReportStyle1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optReportStyle0 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optReportStyle2 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents txtPremiumFileNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOwnersPremium As NumericTextControl
    Friend WithEvents txtTotalOwnersRemit As NumericTextControl
    Friend WithEvents txtTotalLoanRemit As NumericTextControl
    Friend WithEvents txtMortgagePremium As NumericTextControl
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTotalPolicyRemit As NumericTextControl
    Friend WithEvents txtPolicySubTotalPremium As NumericTextControl
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEndorsementsRemit As NumericTextControl
    Friend WithEvents txtEndorsementsPremium As NumericTextControl
    Friend WithEvents RadLabel27 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTotalRemit As NumericTextControl
    Friend WithEvents txtTotalPremiums As NumericTextControl
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnSend As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadCalculatorDropDown1 As Telerik.WinControls.UI.RadCalculatorDropDown
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents pnlEndorsements As Telerik.WinControls.UI.RadPanel
    Friend WithEvents txtEndPercent As NumericTextControl
    Friend WithEvents txtEndNum1 As NumericTextControl
    Friend WithEvents txtEndNum2 As NumericTextControl
    Friend WithEvents RadLabel32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEndNum3 As NumericTextControl
    Friend WithEvents txtEndEach3 As NumericTextControl
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEndEach2 As NumericTextControl
    Friend WithEvents RadLabel33 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents pnlEndoList As System.Windows.Forms.Panel
    Friend WithEvents lstEndorsements As Telerik.WinControls.UI.RadListView
    Friend WithEvents txtEndo As NumericTextControl
    Friend WithEvents txtNewHomeDiscountCoverage As NumericTextControl
    Friend WithEvents txtExtensionIncrease As NumericTextControl
    Friend WithEvents lblNetAmount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblRemitPercent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents lblStatus1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents lblStatus2 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents lblStatus3 As Telerik.WinControls.UI.RadLabelElement

    Private isPageLoading As Boolean
    Private premiumFileFound As Boolean = False
    Private typeEstateCode As Short
    Private cOwnersPremium2ndMtgSimul As Decimal
    Private cPreviousMortgageCoverage As Decimal
    Private cOwnRiskPrem As Decimal
    Private cLenRiskPrem As Decimal
End Class
