Partial Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFilePrint = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadDropDownMenu()
        Me.mnuEdit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditGrossIncome = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditMiscellaneousNotes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditRecordedInstruments = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditPolicies = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditEndorsements = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditSatisfactions = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelp = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpContents = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnu = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFilePrintWorkSheet = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem2 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFilePrintPremiumRates = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFilePrintRemittanceCalculations = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem3 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditClearAll = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem4 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpSearch = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem4 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuHelpDisclaimer = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenu2 = New Telerik.WinControls.UI.RadMenu()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboUnderwriterArea = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.cboUnderwriterState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cboUnderwriter = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboRateCode = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.lblEffectiveDates = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtOwnersNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.fraMortgagePolicy = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtMortgageNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.pnlEndorsements = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlEndoList = New System.Windows.Forms.Panel()
        Me.lstEndorsements = New Telerik.WinControls.UI.RadListView()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.fraSubstitution = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox11 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox12 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblRemittanceFound = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox13 = New Telerik.WinControls.UI.RadGroupBox()
        Me.optReportStyle1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optReportStyle0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optReportStyle2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtPremiumFileNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.btnSend = New Telerik.WinControls.UI.RadButton()
        Me.RadCalculatorDropDown1 = New Telerik.WinControls.UI.RadCalculatorDropDown()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.lblNetAmount = New Telerik.WinControls.UI.RadLabel()
        Me.lblRemitPercent = New Telerik.WinControls.UI.RadLabel()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.lblStatus1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblStatus2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.lblStatus3 = New Telerik.WinControls.UI.RadLabelElement()
        Me.txtTotalRemit = New NumericTextControl()
        Me.txtTotalPremiums = New NumericTextControl()
        Me.txtEndorsementsRemit = New NumericTextControl()
        Me.txtEndorsementsPremium = New NumericTextControl()
        Me.txtTotalPolicyRemit = New NumericTextControl()
        Me.txtPolicySubTotalPremium = New NumericTextControl()
        Me.txtTotalLoanRemit = New NumericTextControl()
        Me.txtMortgagePremium = New NumericTextControl()
        Me.txtTotalOwnersRemit = New NumericTextControl()
        Me.txtOwnersPremium = New NumericTextControl()
        Me.txtEndorsementsRemitRate = New NumericTextControl()
        Me.txtOwnerPremiumsRemitRate = New NumericTextControl()
        Me.txtPremiumsRemitRate = New NumericTextControl()
        Me.txtExtensionIncrease = New NumericTextControl()
        Me.txtExtensionDiscount = New NumericTextControl()
        Me.txtSubstitutionAmount = New NumericTextControl()
        Me.txtSubstitutionAge = New NumericTextControl()
        Me.txtLeaseholdAmount = New NumericTextControl()
        Me.txtOwnersAmount2 = New NumericTextControl()
        Me.txtEndPercent = New NumericTextControl()
        Me.txtEndNum1 = New NumericTextControl()
        Me.txtEndNum2 = New NumericTextControl()
        Me.txtEndNum3 = New NumericTextControl()
        Me.txtEndEach3 = New NumericTextControl()
        Me.txtEndEach2 = New NumericTextControl()
        Me.txtEndo = New NumericTextControl()
        Me.txtNewHomeDiscountCoverage = New NumericTextControl()
        Me.txtNewHomeDiscount = New NumericTextControl()
        Me.txtReissueAmount = New NumericTextControl()
        Me.txtReissueAge = New NumericTextControl()
        Me.txtMortgageAmount = New NumericTextControl()
        Me.txtOwnersAmount = New NumericTextControl()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.cboUnderwriterArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUnderwriterState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.cboRateCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEffectiveDates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.txtOwnersNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraMortgagePolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMortgagePolicy.SuspendLayout()
        CType(Me.txtMortgageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.pnlEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEndorsements.SuspendLayout()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlEndoList.SuspendLayout()
        CType(Me.lstEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox8.SuspendLayout()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox9.SuspendLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraSubstitution, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSubstitution.SuspendLayout()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox11.SuspendLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox12.SuspendLayout()
        CType(Me.lblRemittanceFound, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox13.SuspendLayout()
        CType(Me.optReportStyle1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optReportStyle0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optReportStyle2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPremiumFileNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCalculatorDropDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemitPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPremiums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndorsementsRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndorsementsPremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPolicyRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPolicySubTotalPremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalLoanRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgagePremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalOwnersRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnersPremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndorsementsRemitRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerPremiumsRemitRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPremiumsRemitRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtensionIncrease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExtensionDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubstitutionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubstitutionAge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLeaseholdAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnersAmount2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndNum1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndNum2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndNum3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndEach3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndEach2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewHomeDiscountCoverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNewHomeDiscount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReissueAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReissueAge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMortgageAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnersAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFilePrint, Me.RadMenuSeparatorItem1})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        Me.mnuFile.UseCompatibleTextRendering = False
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Text = "Print Worksheet"
        Me.mnuFilePrint.UseCompatibleTextRendering = False
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.RadMenuSeparatorItem1.UseCompatibleTextRendering = False
        '
        'RadMenu1
        '
        Me.RadMenu1.AnimationEnabled = False
        Me.RadMenu1.AnimationFrames = 4
        Me.RadMenu1.AnimationType = Telerik.WinControls.UI.PopupAnimationTypes.None
        Me.RadMenu1.AutoSize = True
        Me.RadMenu1.DropDownAnimationDirection = Telerik.WinControls.UI.RadDirection.Down
        Me.RadMenu1.DropShadow = True
        Me.RadMenu1.EasingType = Telerik.WinControls.RadEasingType.[Default]
        Me.RadMenu1.EnableAeroEffects = False
        Me.RadMenu1.FadeAnimationFrames = 10
        Me.RadMenu1.FadeAnimationSpeed = 10
        Me.RadMenu1.FadeAnimationType = Telerik.WinControls.UI.FadeAnimationType.FadeIn
        Me.RadMenu1.FitToScreenMode = CType((Telerik.WinControls.UI.FitToScreenModes.FitWidth Or Telerik.WinControls.UI.FitToScreenModes.FitHeight), Telerik.WinControls.UI.FitToScreenModes)
        Me.RadMenu1.HorizontalAlignmentCorrectionMode = Telerik.WinControls.UI.AlignmentCorrectionMode.SnapToOuterEdges
        Me.RadMenu1.HorizontalPopupAlignment = Telerik.WinControls.UI.HorizontalPopupAlignment.LeftToRight
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFilePrint, Me.RadMenuSeparatorItem1})
        Me.RadMenu1.LastShowDpiScaleFactor = New System.Drawing.SizeF(1!, 1!)
        Me.RadMenu1.Location = New System.Drawing.Point(34, 204)
        Me.RadMenu1.Maximum = New System.Drawing.Size(0, 0)
        Me.RadMenu1.Minimum = New System.Drawing.Size(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Opacity = 1.0!
        Me.RadMenu1.ProcessKeyboard = False
        Me.RadMenu1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadMenu1.RollOverItemSelection = True
        Me.RadMenu1.Size = New System.Drawing.Size(27, 2)
        Me.RadMenu1.TabIndex = 0
        Me.RadMenu1.ThemeName = "ControlDefault"
        Me.RadMenu1.VerticalAlignmentCorrectionMode = Telerik.WinControls.UI.AlignmentCorrectionMode.SnapToOuterEdges
        Me.RadMenu1.VerticalPopupAlignment = Telerik.WinControls.UI.VerticalPopupAlignment.TopToTop
        Me.RadMenu1.Visible = False
        '
        'mnuEdit
        '
        Me.mnuEdit.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuEditGrossIncome, Me.mnuEditMiscellaneousNotes, Me.mnuEditRecordedInstruments, Me.mnuEditPolicies, Me.mnuEditEndorsements, Me.mnuEditSatisfactions})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Text = "&Edit"
        Me.mnuEdit.UseCompatibleTextRendering = False
        '
        'mnuEditGrossIncome
        '
        Me.mnuEditGrossIncome.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditGrossIncome.Name = "mnuEditGrossIncome"
        Me.mnuEditGrossIncome.Text = "Gross Income"
        Me.mnuEditGrossIncome.UseCompatibleTextRendering = False
        '
        'mnuEditMiscellaneousNotes
        '
        Me.mnuEditMiscellaneousNotes.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditMiscellaneousNotes.Name = "mnuEditMiscellaneousNotes"
        Me.mnuEditMiscellaneousNotes.Text = "Miscellaneous Notes"
        Me.mnuEditMiscellaneousNotes.UseCompatibleTextRendering = False
        '
        'mnuEditRecordedInstruments
        '
        Me.mnuEditRecordedInstruments.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditRecordedInstruments.Name = "mnuEditRecordedInstruments"
        Me.mnuEditRecordedInstruments.Text = "Recorded Instruments"
        Me.mnuEditRecordedInstruments.UseCompatibleTextRendering = False
        '
        'mnuEditPolicies
        '
        Me.mnuEditPolicies.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditPolicies.Name = "mnuEditPolicies"
        Me.mnuEditPolicies.Text = "Policies"
        Me.mnuEditPolicies.UseCompatibleTextRendering = False
        '
        'mnuEditEndorsements
        '
        Me.mnuEditEndorsements.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditEndorsements.Name = "mnuEditEndorsements"
        Me.mnuEditEndorsements.Text = "Endorsements"
        Me.mnuEditEndorsements.UseCompatibleTextRendering = False
        '
        'mnuEditSatisfactions
        '
        Me.mnuEditSatisfactions.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.mnuEditSatisfactions.Name = "mnuEditSatisfactions"
        Me.mnuEditSatisfactions.Text = "Satisfactions"
        Me.mnuEditSatisfactions.UseCompatibleTextRendering = False
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuHelpContents})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        Me.mnuHelp.UseCompatibleTextRendering = False
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.Text = "Contents..."
        Me.mnuHelpContents.UseCompatibleTextRendering = False
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "RadMenuItem1"
        Me.RadMenuItem1.UseCompatibleTextRendering = False
        '
        'mnu
        '
        Me.mnu.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFilePrintWorkSheet, Me.RadMenuSeparatorItem2, Me.mnuFilePrintPremiumRates, Me.mnuFilePrintRemittanceCalculations, Me.RadMenuSeparatorItem3, Me.mnuFileExit})
        Me.mnu.Name = "mnu"
        Me.mnu.Text = "&File"
        '
        'mnuFilePrintWorkSheet
        '
        Me.mnuFilePrintWorkSheet.Name = "mnuFilePrintWorkSheet"
        Me.mnuFilePrintWorkSheet.Text = "Print Worksheet"
        '
        'RadMenuSeparatorItem2
        '
        Me.RadMenuSeparatorItem2.Name = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.Text = "RadMenuSeparatorItem2"
        Me.RadMenuSeparatorItem2.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFilePrintPremiumRates
        '
        Me.mnuFilePrintPremiumRates.Name = "mnuFilePrintPremiumRates"
        Me.mnuFilePrintPremiumRates.Text = "Print Remittance Calculatioons Table"
        '
        'mnuFilePrintRemittanceCalculations
        '
        Me.mnuFilePrintRemittanceCalculations.Name = "mnuFilePrintRemittanceCalculations"
        Me.mnuFilePrintRemittanceCalculations.Text = "Print Remittance Calculations"
        '
        'RadMenuSeparatorItem3
        '
        Me.RadMenuSeparatorItem3.Name = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.Text = "RadMenuSeparatorItem3"
        Me.RadMenuSeparatorItem3.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "Exit"
        '
        'RadMenuItem2
        '
        Me.RadMenuItem2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuEditClearAll})
        Me.RadMenuItem2.Name = "RadMenuItem2"
        Me.RadMenuItem2.Text = "&Edit"
        '
        'mnuEditClearAll
        '
        Me.mnuEditClearAll.Name = "mnuEditClearAll"
        Me.mnuEditClearAll.Text = "Clear All"
        '
        'RadMenuItem3
        '
        Me.RadMenuItem3.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem4, Me.mnuHelpSearch, Me.RadMenuSeparatorItem4, Me.mnuHelpDisclaimer})
        Me.RadMenuItem3.Name = "RadMenuItem3"
        Me.RadMenuItem3.Text = "&Help"
        '
        'RadMenuItem4
        '
        Me.RadMenuItem4.Name = "RadMenuItem4"
        Me.RadMenuItem4.Text = "Contents ..."
        '
        'mnuHelpSearch
        '
        Me.mnuHelpSearch.Name = "mnuHelpSearch"
        Me.mnuHelpSearch.Text = "Help.."
        '
        'RadMenuSeparatorItem4
        '
        Me.RadMenuSeparatorItem4.Name = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.Text = "RadMenuSeparatorItem4"
        Me.RadMenuSeparatorItem4.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuHelpDisclaimer
        '
        Me.mnuHelpDisclaimer.Name = "mnuHelpDisclaimer"
        Me.mnuHelpDisclaimer.Text = "Disclaimer"
        '
        'RadMenu2
        '
        Me.RadMenu2.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnu, Me.RadMenuItem2, Me.RadMenuItem3})
        Me.RadMenu2.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu2.Name = "RadMenu2"
        Me.RadMenu2.Size = New System.Drawing.Size(588, 20)
        Me.RadMenu2.TabIndex = 1
        Me.RadMenu2.Text = "RadMenu2"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.cboUnderwriterArea)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.cboUnderwriterState)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.cboUnderwriter)
        Me.RadGroupBox1.HeaderText = "Underwriter:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 27)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(280, 70)
        Me.RadGroupBox1.TabIndex = 2
        Me.RadGroupBox1.Text = "Underwriter:"
        '
        'cboUnderwriterArea
        '
        Me.cboUnderwriterArea.Location = New System.Drawing.Point(160, 43)
        Me.cboUnderwriterArea.Name = "cboUnderwriterArea"
        Me.cboUnderwriterArea.Size = New System.Drawing.Size(115, 20)
        Me.cboUnderwriterArea.TabIndex = 4
        Me.cboUnderwriterArea.Text = "RadDropDownList1"
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(127, 43)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(32, 18)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "Area:"
        '
        'cboUnderwriterState
        '
        Me.cboUnderwriterState.Location = New System.Drawing.Point(39, 41)
        Me.cboUnderwriterState.Name = "cboUnderwriterState"
        Me.cboUnderwriterState.Size = New System.Drawing.Size(82, 20)
        Me.cboUnderwriterState.TabIndex = 2
        Me.cboUnderwriterState.Text = "RadDropDownList1"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(6, 41)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "State:"
        '
        'cboUnderwriter
        '
        Me.cboUnderwriter.Location = New System.Drawing.Point(39, 14)
        Me.cboUnderwriter.Name = "cboUnderwriter"
        Me.cboUnderwriter.Size = New System.Drawing.Size(236, 20)
        Me.cboUnderwriter.TabIndex = 0
        Me.cboUnderwriter.Text = "RadDropDownList1"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.cboRateCode)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.lblEffectiveDates)
        Me.RadGroupBox2.HeaderText = ""
        Me.RadGroupBox2.Location = New System.Drawing.Point(283, 37)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(305, 60)
        Me.RadGroupBox2.TabIndex = 3
        '
        'cboRateCode
        '
        Me.cboRateCode.Location = New System.Drawing.Point(73, 34)
        Me.cboRateCode.Name = "cboRateCode"
        Me.cboRateCode.Size = New System.Drawing.Size(196, 20)
        Me.cboRateCode.TabIndex = 4
        Me.cboRateCode.Text = "RadDropDownList1"
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(7, 35)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel12.TabIndex = 3
        Me.RadLabel12.Text = "Policy Type:"
        '
        'lblEffectiveDates
        '
        Me.lblEffectiveDates.Location = New System.Drawing.Point(78, 4)
        Me.lblEffectiveDates.Name = "lblEffectiveDates"
        Me.lblEffectiveDates.Size = New System.Drawing.Size(89, 18)
        Me.lblEffectiveDates.TabIndex = 2
        Me.lblEffectiveDates.Text = "lblEffectiveDates"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.txtOwnersAmount)
        Me.RadGroupBox3.Controls.Add(Me.txtOwnersNumber)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox3.HeaderText = "Owners Policy:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 100)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(280, 51)
        Me.RadGroupBox3.TabIndex = 4
        Me.RadGroupBox3.Text = "Owners Policy:"
        '
        'txtOwnersNumber
        '
        Me.txtOwnersNumber.Location = New System.Drawing.Point(86, 25)
        Me.txtOwnersNumber.Name = "txtOwnersNumber"
        Me.txtOwnersNumber.Size = New System.Drawing.Size(104, 20)
        Me.txtOwnersNumber.TabIndex = 4
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(195, 10)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(56, 18)
        Me.RadLabel3.TabIndex = 3
        Me.RadLabel3.Text = "Coverage:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(6, 26)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(82, 18)
        Me.RadLabel4.TabIndex = 1
        Me.RadLabel4.Text = "Policy Number:"
        '
        'fraMortgagePolicy
        '
        Me.fraMortgagePolicy.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraMortgagePolicy.Controls.Add(Me.txtMortgageAmount)
        Me.fraMortgagePolicy.Controls.Add(Me.txtMortgageNumber)
        Me.fraMortgagePolicy.Controls.Add(Me.RadLabel5)
        Me.fraMortgagePolicy.Controls.Add(Me.RadLabel6)
        Me.fraMortgagePolicy.HeaderText = "Mortgage Policy:"
        Me.fraMortgagePolicy.Location = New System.Drawing.Point(0, 151)
        Me.fraMortgagePolicy.Name = "fraMortgagePolicy"
        Me.fraMortgagePolicy.Size = New System.Drawing.Size(280, 51)
        Me.fraMortgagePolicy.TabIndex = 5
        Me.fraMortgagePolicy.Text = "Mortgage Policy:"
        '
        'txtMortgageNumber
        '
        Me.txtMortgageNumber.Location = New System.Drawing.Point(86, 25)
        Me.txtMortgageNumber.Name = "txtMortgageNumber"
        Me.txtMortgageNumber.Size = New System.Drawing.Size(104, 20)
        Me.txtMortgageNumber.TabIndex = 4
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(195, 10)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(56, 18)
        Me.RadLabel5.TabIndex = 3
        Me.RadLabel5.Text = "Coverage:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(6, 26)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(82, 18)
        Me.RadLabel6.TabIndex = 1
        Me.RadLabel6.Text = "Policy Number:"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox5.Controls.Add(Me.txtReissueAmount)
        Me.RadGroupBox5.Controls.Add(Me.txtReissueAge)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox5.HeaderText = "Reissue:"
        Me.RadGroupBox5.Location = New System.Drawing.Point(0, 203)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(280, 51)
        Me.RadGroupBox5.TabIndex = 6
        Me.RadGroupBox5.Text = "Reissue:"
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(159, 26)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(20, 18)
        Me.RadLabel11.TabIndex = 4
        Me.RadLabel11.Text = "yrs"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(195, 10)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(56, 18)
        Me.RadLabel7.TabIndex = 3
        Me.RadLabel7.Text = "Coverage:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(6, 26)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(106, 18)
        Me.RadLabel8.TabIndex = 1
        Me.RadLabel8.Text = "Previous Policy Age:"
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.txtNewHomeDiscountCoverage)
        Me.RadGroupBox6.Controls.Add(Me.txtNewHomeDiscount)
        Me.RadGroupBox6.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox6.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox6.HeaderText = "First Occupant Discount:"
        Me.RadGroupBox6.Location = New System.Drawing.Point(0, 256)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(280, 51)
        Me.RadGroupBox6.TabIndex = 7
        Me.RadGroupBox6.Text = "First Occupant Discount:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(195, 10)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(53, 18)
        Me.RadLabel9.TabIndex = 3
        Me.RadLabel9.Text = "Discount:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(28, 25)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(56, 18)
        Me.RadLabel10.TabIndex = 1
        Me.RadLabel10.Text = "Coverage:"
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.pnlEndorsements)
        Me.RadGroupBox7.Controls.Add(Me.pnlEndoList)
        Me.RadGroupBox7.HeaderText = "Endorsements:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(286, 100)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(162, 112)
        Me.RadGroupBox7.TabIndex = 5
        Me.RadGroupBox7.Text = "Endorsements:"
        '
        'pnlEndorsements
        '
        Me.pnlEndorsements.Controls.Add(Me.txtEndPercent)
        Me.pnlEndorsements.Controls.Add(Me.txtEndNum1)
        Me.pnlEndorsements.Controls.Add(Me.txtEndNum2)
        Me.pnlEndorsements.Controls.Add(Me.RadLabel32)
        Me.pnlEndorsements.Controls.Add(Me.txtEndNum3)
        Me.pnlEndorsements.Controls.Add(Me.txtEndEach3)
        Me.pnlEndorsements.Controls.Add(Me.RadLabel30)
        Me.pnlEndorsements.Controls.Add(Me.RadLabel31)
        Me.pnlEndorsements.Controls.Add(Me.txtEndEach2)
        Me.pnlEndorsements.Controls.Add(Me.RadLabel33)
        Me.pnlEndorsements.Location = New System.Drawing.Point(6, 15)
        Me.pnlEndorsements.Name = "pnlEndorsements"
        Me.pnlEndorsements.Size = New System.Drawing.Size(154, 92)
        Me.pnlEndorsements.TabIndex = 8
        '
        'RadLabel32
        '
        Me.RadLabel32.Location = New System.Drawing.Point(48, 65)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(17, 18)
        Me.RadLabel32.TabIndex = 15
        Me.RadLabel32.Text = "@"
        '
        'RadLabel30
        '
        Me.RadLabel30.Location = New System.Drawing.Point(49, 6)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(17, 18)
        Me.RadLabel30.TabIndex = 11
        Me.RadLabel30.Text = "@"
        '
        'RadLabel31
        '
        Me.RadLabel31.Location = New System.Drawing.Point(48, 37)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(17, 18)
        Me.RadLabel31.TabIndex = 13
        Me.RadLabel31.Text = "@"
        '
        'RadLabel33
        '
        Me.RadLabel33.Location = New System.Drawing.Point(98, 1)
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Size = New System.Drawing.Size(51, 33)
        Me.RadLabel33.TabIndex = 16
        Me.RadLabel33.Text = "% of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Premium"
        '
        'pnlEndoList
        '
        Me.pnlEndoList.Controls.Add(Me.txtEndo)
        Me.pnlEndoList.Controls.Add(Me.lstEndorsements)
        Me.pnlEndoList.Location = New System.Drawing.Point(6, 12)
        Me.pnlEndoList.Name = "pnlEndoList"
        Me.pnlEndoList.Size = New System.Drawing.Size(152, 95)
        Me.pnlEndoList.TabIndex = 1
        '
        'lstEndorsements
        '
        Me.lstEndorsements.Location = New System.Drawing.Point(4, 21)
        Me.lstEndorsements.Name = "lstEndorsements"
        Me.lstEndorsements.Size = New System.Drawing.Size(145, 74)
        Me.lstEndorsements.TabIndex = 0
        Me.lstEndorsements.Text = "RadListView1"
        '
        'RadGroupBox8
        '
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.txtOwnersAmount2)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox8.HeaderText = "Second Owners:"
        Me.RadGroupBox8.Location = New System.Drawing.Point(448, 100)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(140, 50)
        Me.RadGroupBox8.TabIndex = 8
        Me.RadGroupBox8.Text = "Second Owners:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(3, 21)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(49, 18)
        Me.RadLabel13.TabIndex = 6
        Me.RadLabel13.Text = "Amount:"
        '
        'RadGroupBox9
        '
        Me.RadGroupBox9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox9.Controls.Add(Me.txtLeaseholdAmount)
        Me.RadGroupBox9.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox9.HeaderText = "Leasehold:"
        Me.RadGroupBox9.Location = New System.Drawing.Point(448, 152)
        Me.RadGroupBox9.Name = "RadGroupBox9"
        Me.RadGroupBox9.Size = New System.Drawing.Size(140, 50)
        Me.RadGroupBox9.TabIndex = 9
        Me.RadGroupBox9.Text = "Leasehold:"
        '
        'RadLabel14
        '
        Me.RadLabel14.Location = New System.Drawing.Point(3, 21)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(49, 18)
        Me.RadLabel14.TabIndex = 6
        Me.RadLabel14.Text = "Amount:"
        '
        'fraSubstitution
        '
        Me.fraSubstitution.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraSubstitution.Controls.Add(Me.RadLabel15)
        Me.fraSubstitution.Controls.Add(Me.txtSubstitutionAmount)
        Me.fraSubstitution.Controls.Add(Me.txtSubstitutionAge)
        Me.fraSubstitution.Controls.Add(Me.RadLabel16)
        Me.fraSubstitution.Controls.Add(Me.RadLabel17)
        Me.fraSubstitution.HeaderText = "Substitution:"
        Me.fraSubstitution.Location = New System.Drawing.Point(286, 211)
        Me.fraSubstitution.Name = "fraSubstitution"
        Me.fraSubstitution.Size = New System.Drawing.Size(302, 51)
        Me.fraSubstitution.TabIndex = 10
        Me.fraSubstitution.Text = "Substitution:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Location = New System.Drawing.Point(193, 26)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(20, 18)
        Me.RadLabel15.TabIndex = 4
        Me.RadLabel15.Text = "yrs"
        '
        'RadLabel16
        '
        Me.RadLabel16.Location = New System.Drawing.Point(217, 10)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(49, 18)
        Me.RadLabel16.TabIndex = 3
        Me.RadLabel16.Text = "Amount:"
        '
        'RadLabel17
        '
        Me.RadLabel17.Location = New System.Drawing.Point(6, 26)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(156, 18)
        Me.RadLabel17.TabIndex = 1
        Me.RadLabel17.Text = "Original Mortgage Policy Age:"
        '
        'RadGroupBox11
        '
        Me.RadGroupBox11.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox11.Controls.Add(Me.txtExtensionIncrease)
        Me.RadGroupBox11.Controls.Add(Me.txtExtensionDiscount)
        Me.RadGroupBox11.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox11.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox11.HeaderText = "Extension:"
        Me.RadGroupBox11.Location = New System.Drawing.Point(286, 262)
        Me.RadGroupBox11.Name = "RadGroupBox11"
        Me.RadGroupBox11.Size = New System.Drawing.Size(302, 51)
        Me.RadGroupBox11.TabIndex = 11
        Me.RadGroupBox11.Text = "Extension:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Location = New System.Drawing.Point(216, 10)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel18.TabIndex = 3
        Me.RadLabel18.Text = "Discount %:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Location = New System.Drawing.Point(15, 24)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(88, 18)
        Me.RadLabel19.TabIndex = 1
        Me.RadLabel19.Text = "Current Balance:"
        '
        'RadGroupBox12
        '
        Me.RadGroupBox12.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox12.Controls.Add(Me.lblRemittanceFound)
        Me.RadGroupBox12.Controls.Add(Me.txtEndorsementsRemitRate)
        Me.RadGroupBox12.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox12.Controls.Add(Me.txtOwnerPremiumsRemitRate)
        Me.RadGroupBox12.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox12.Controls.Add(Me.txtPremiumsRemitRate)
        Me.RadGroupBox12.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox12.HeaderText = "Contract Splits (UW%):"
        Me.RadGroupBox12.Location = New System.Drawing.Point(286, 313)
        Me.RadGroupBox12.Name = "RadGroupBox12"
        Me.RadGroupBox12.Size = New System.Drawing.Size(302, 57)
        Me.RadGroupBox12.TabIndex = 12
        Me.RadGroupBox12.Text = "Contract Splits (UW%):"
        '
        'lblRemittanceFound
        '
        Me.lblRemittanceFound.Location = New System.Drawing.Point(8, 34)
        Me.lblRemittanceFound.Name = "lblRemittanceFound"
        Me.lblRemittanceFound.Size = New System.Drawing.Size(64, 18)
        Me.lblRemittanceFound.TabIndex = 13
        Me.lblRemittanceFound.Text = "RadLabel23"
        '
        'RadLabel20
        '
        Me.RadLabel20.Location = New System.Drawing.Point(183, 16)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(79, 18)
        Me.RadLabel20.TabIndex = 11
        Me.RadLabel20.Text = "Endorsements:"
        '
        'RadLabel22
        '
        Me.RadLabel22.Location = New System.Drawing.Point(104, 16)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(42, 18)
        Me.RadLabel22.TabIndex = 9
        Me.RadLabel22.Text = "Owner:"
        '
        'RadLabel21
        '
        Me.RadLabel21.Location = New System.Drawing.Point(5, 16)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel21.TabIndex = 1
        Me.RadLabel21.Text = "Mortgage:"
        '
        'RadGroupBox13
        '
        Me.RadGroupBox13.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox13.Controls.Add(Me.optReportStyle1)
        Me.RadGroupBox13.Controls.Add(Me.optReportStyle0)
        Me.RadGroupBox13.Controls.Add(Me.optReportStyle2)
        Me.RadGroupBox13.HeaderText = "Print Options:"
        Me.RadGroupBox13.Location = New System.Drawing.Point(286, 369)
        Me.RadGroupBox13.Name = "RadGroupBox13"
        Me.RadGroupBox13.Size = New System.Drawing.Size(302, 57)
        Me.RadGroupBox13.TabIndex = 13
        Me.RadGroupBox13.Text = "Print Options:"
        '
        'optReportStyle1
        '
        Me.optReportStyle1.Location = New System.Drawing.Point(156, 34)
        Me.optReportStyle1.Name = "optReportStyle1"
        Me.optReportStyle1.Size = New System.Drawing.Size(125, 18)
        Me.optReportStyle1.TabIndex = 2
        Me.optReportStyle1.TabStop = False
        Me.optReportStyle1.Text = "Customer Worksheet"
        '
        'optReportStyle0
        '
        Me.optReportStyle0.Location = New System.Drawing.Point(156, 13)
        Me.optReportStyle0.Name = "optReportStyle0"
        Me.optReportStyle0.Size = New System.Drawing.Size(122, 18)
        Me.optReportStyle0.TabIndex = 1
        Me.optReportStyle0.TabStop = False
        Me.optReportStyle0.Text = "Standard Worksheet"
        '
        'optReportStyle2
        '
        Me.optReportStyle2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.optReportStyle2.Location = New System.Drawing.Point(6, 23)
        Me.optReportStyle2.Name = "optReportStyle2"
        Me.optReportStyle2.Size = New System.Drawing.Size(119, 18)
        Me.optReportStyle2.TabIndex = 0
        Me.optReportStyle2.Text = "Premium Disclosure"
        Me.optReportStyle2.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'txtPremiumFileNotes
        '
        Me.txtPremiumFileNotes.AutoSize = False
        Me.txtPremiumFileNotes.Location = New System.Drawing.Point(286, 429)
        Me.txtPremiumFileNotes.Multiline = True
        Me.txtPremiumFileNotes.Name = "txtPremiumFileNotes"
        Me.txtPremiumFileNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPremiumFileNotes.Size = New System.Drawing.Size(302, 52)
        Me.txtPremiumFileNotes.TabIndex = 14
        CType(Me.txtPremiumFileNotes.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).LeftColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        CType(Me.txtPremiumFileNotes.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).TopColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        CType(Me.txtPremiumFileNotes.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).RightColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        CType(Me.txtPremiumFileNotes.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).BottomColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel23.Location = New System.Drawing.Point(63, 317)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(164, 22)
        Me.RadLabel23.TabIndex = 15
        Me.RadLabel23.Text = "Premium and Remittance"
        '
        'RadLabel24
        '
        Me.RadLabel24.Location = New System.Drawing.Point(33, 341)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(46, 18)
        Me.RadLabel24.TabIndex = 16
        Me.RadLabel24.Text = "Owners:"
        '
        'RadLabel25
        '
        Me.RadLabel25.Location = New System.Drawing.Point(22, 365)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel25.TabIndex = 19
        Me.RadLabel25.Text = "Mortgage:"
        '
        'RadLabel26
        '
        Me.RadLabel26.Location = New System.Drawing.Point(23, 389)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(57, 18)
        Me.RadLabel26.TabIndex = 22
        Me.RadLabel26.Text = "Sub-Total:"
        '
        'RadLabel27
        '
        Me.RadLabel27.Location = New System.Drawing.Point(1, 413)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(79, 18)
        Me.RadLabel27.TabIndex = 25
        Me.RadLabel27.Text = "Endorsements:"
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 8.75!, System.Drawing.FontStyle.Bold)
        Me.RadLabel28.Location = New System.Drawing.Point(33, 437)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(39, 19)
        Me.RadLabel28.TabIndex = 28
        Me.RadLabel28.Text = "Total:"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnCancel.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCancel.ImageKey = "cancel.ico"
        Me.btnCancel.Location = New System.Drawing.Point(392, 493)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 28)
        Me.btnCancel.TabIndex = 31
        Me.btnCancel.Text = "&Print"
        Me.btnCancel.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'btnSend
        '
        Me.btnSend.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.btnSend.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSend.ImageKey = "submit.png"
        Me.btnSend.Location = New System.Drawing.Point(497, 493)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(80, 28)
        Me.btnSend.TabIndex = 32
        Me.btnSend.Text = "&OK"
        Me.btnSend.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        '
        'RadCalculatorDropDown1
        '
        Me.RadCalculatorDropDown1.Location = New System.Drawing.Point(17, 501)
        Me.RadCalculatorDropDown1.Name = "RadCalculatorDropDown1"
        Me.RadCalculatorDropDown1.Size = New System.Drawing.Size(125, 20)
        Me.RadCalculatorDropDown1.TabIndex = 33
        Me.RadCalculatorDropDown1.TabStop = False
        Me.RadCalculatorDropDown1.Text = "RadCalculatorDropDown1"
        Me.RadCalculatorDropDown1.Value = "0"
        '
        'RadLabel29
        '
        Me.RadLabel29.Location = New System.Drawing.Point(13, 484)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(59, 18)
        Me.RadLabel29.TabIndex = 34
        Me.RadLabel29.Text = "Calculator:"
        '
        'lblNetAmount
        '
        Me.lblNetAmount.Location = New System.Drawing.Point(184, 460)
        Me.lblNetAmount.Name = "lblNetAmount"
        Me.lblNetAmount.Size = New System.Drawing.Size(77, 18)
        Me.lblNetAmount.TabIndex = 35
        Me.lblNetAmount.Text = "lblNetAmount"
        '
        'lblRemitPercent
        '
        Me.lblRemitPercent.Location = New System.Drawing.Point(184, 484)
        Me.lblRemitPercent.Name = "lblRemitPercent"
        Me.lblRemitPercent.Size = New System.Drawing.Size(85, 18)
        Me.lblRemitPercent.TabIndex = 36
        Me.lblRemitPercent.Text = "lblRemitPercent"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.lblStatus1, Me.CommandBarSeparator1, Me.lblStatus2, Me.CommandBarSeparator2, Me.lblStatus3})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 526)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(588, 26)
        Me.RadStatusStrip1.TabIndex = 37
        Me.RadStatusStrip1.Text = "RadStatusStrip1"
        '
        'lblStatus1
        '
        Me.lblStatus1.Name = "lblStatus1"
        Me.RadStatusStrip1.SetSpring(Me.lblStatus1, False)
        Me.lblStatus1.Text = ""
        Me.lblStatus1.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'lblStatus2
        '
        Me.lblStatus2.Name = "lblStatus2"
        Me.RadStatusStrip1.SetSpring(Me.lblStatus2, False)
        Me.lblStatus2.Text = ""
        Me.lblStatus2.TextWrap = True
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'lblStatus3
        '
        Me.lblStatus3.Name = "lblStatus3"
        Me.RadStatusStrip1.SetSpring(Me.lblStatus3, False)
        Me.lblStatus3.Text = ""
        Me.lblStatus3.TextWrap = True
        '
        'txtTotalRemit
        '
        Me.txtTotalRemit.AllowDecimal = True
        Me.txtTotalRemit.AllowSeparator = True
        Me.txtTotalRemit.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtTotalRemit.IntMaxValue = 9223372036854775807L
        Me.txtTotalRemit.Location = New System.Drawing.Point(184, 436)
        Me.txtTotalRemit.Name = "txtTotalRemit"
        Me.txtTotalRemit.Precision = 2
        Me.txtTotalRemit.RightJustied = True
        Me.txtTotalRemit.ShowDecimalIfZero = True
        Me.txtTotalRemit.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalRemit.StringNumeral = Nothing
        Me.txtTotalRemit.TabIndex = 30
        Me.txtTotalRemit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalPremiums
        '
        Me.txtTotalPremiums.AllowDecimal = True
        Me.txtTotalPremiums.AllowSeparator = True
        Me.txtTotalPremiums.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtTotalPremiums.IntMaxValue = 9223372036854775807L
        Me.txtTotalPremiums.Location = New System.Drawing.Point(81, 436)
        Me.txtTotalPremiums.Name = "txtTotalPremiums"
        Me.txtTotalPremiums.Precision = 2
        Me.txtTotalPremiums.RightJustied = True
        Me.txtTotalPremiums.ShowDecimalIfZero = True
        Me.txtTotalPremiums.Size = New System.Drawing.Size(98, 20)
        Me.txtTotalPremiums.StringNumeral = Nothing
        Me.txtTotalPremiums.TabIndex = 29
        Me.txtTotalPremiums.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndorsementsRemit
        '
        Me.txtEndorsementsRemit.AllowDecimal = True
        Me.txtEndorsementsRemit.AllowSeparator = True
        Me.txtEndorsementsRemit.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndorsementsRemit.IntMaxValue = 9223372036854775807L
        Me.txtEndorsementsRemit.Location = New System.Drawing.Point(184, 412)
        Me.txtEndorsementsRemit.Name = "txtEndorsementsRemit"
        Me.txtEndorsementsRemit.Precision = 2
        Me.txtEndorsementsRemit.RightJustied = True
        Me.txtEndorsementsRemit.ShowDecimalIfZero = True
        Me.txtEndorsementsRemit.Size = New System.Drawing.Size(91, 20)
        Me.txtEndorsementsRemit.StringNumeral = Nothing
        Me.txtEndorsementsRemit.TabIndex = 27
        Me.txtEndorsementsRemit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndorsementsPremium
        '
        Me.txtEndorsementsPremium.AllowDecimal = True
        Me.txtEndorsementsPremium.AllowSeparator = True
        Me.txtEndorsementsPremium.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndorsementsPremium.IntMaxValue = 9223372036854775807L
        Me.txtEndorsementsPremium.Location = New System.Drawing.Point(81, 412)
        Me.txtEndorsementsPremium.Name = "txtEndorsementsPremium"
        Me.txtEndorsementsPremium.Precision = 2
        Me.txtEndorsementsPremium.RightJustied = True
        Me.txtEndorsementsPremium.ShowDecimalIfZero = True
        Me.txtEndorsementsPremium.Size = New System.Drawing.Size(98, 20)
        Me.txtEndorsementsPremium.StringNumeral = Nothing
        Me.txtEndorsementsPremium.TabIndex = 26
        Me.txtEndorsementsPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalPolicyRemit
        '
        Me.txtTotalPolicyRemit.AllowDecimal = True
        Me.txtTotalPolicyRemit.AllowSeparator = True
        Me.txtTotalPolicyRemit.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtTotalPolicyRemit.IntMaxValue = 9223372036854775807L
        Me.txtTotalPolicyRemit.Location = New System.Drawing.Point(184, 388)
        Me.txtTotalPolicyRemit.Name = "txtTotalPolicyRemit"
        Me.txtTotalPolicyRemit.Precision = 2
        Me.txtTotalPolicyRemit.RightJustied = True
        Me.txtTotalPolicyRemit.ShowDecimalIfZero = True
        Me.txtTotalPolicyRemit.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalPolicyRemit.StringNumeral = Nothing
        Me.txtTotalPolicyRemit.TabIndex = 24
        Me.txtTotalPolicyRemit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPolicySubTotalPremium
        '
        Me.txtPolicySubTotalPremium.AllowDecimal = True
        Me.txtPolicySubTotalPremium.AllowSeparator = True
        Me.txtPolicySubTotalPremium.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtPolicySubTotalPremium.IntMaxValue = 9223372036854775807L
        Me.txtPolicySubTotalPremium.Location = New System.Drawing.Point(81, 388)
        Me.txtPolicySubTotalPremium.Name = "txtPolicySubTotalPremium"
        Me.txtPolicySubTotalPremium.Precision = 2
        Me.txtPolicySubTotalPremium.RightJustied = True
        Me.txtPolicySubTotalPremium.ShowDecimalIfZero = True
        Me.txtPolicySubTotalPremium.Size = New System.Drawing.Size(98, 20)
        Me.txtPolicySubTotalPremium.StringNumeral = Nothing
        Me.txtPolicySubTotalPremium.TabIndex = 23
        Me.txtPolicySubTotalPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalLoanRemit
        '
        Me.txtTotalLoanRemit.AllowDecimal = True
        Me.txtTotalLoanRemit.AllowSeparator = True
        Me.txtTotalLoanRemit.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtTotalLoanRemit.IntMaxValue = 9223372036854775807L
        Me.txtTotalLoanRemit.Location = New System.Drawing.Point(184, 364)
        Me.txtTotalLoanRemit.Name = "txtTotalLoanRemit"
        Me.txtTotalLoanRemit.Precision = 2
        Me.txtTotalLoanRemit.RightJustied = True
        Me.txtTotalLoanRemit.ShowDecimalIfZero = True
        Me.txtTotalLoanRemit.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalLoanRemit.StringNumeral = Nothing
        Me.txtTotalLoanRemit.TabIndex = 21
        Me.txtTotalLoanRemit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMortgagePremium
        '
        Me.txtMortgagePremium.AllowDecimal = True
        Me.txtMortgagePremium.AllowSeparator = True
        Me.txtMortgagePremium.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtMortgagePremium.IntMaxValue = 9223372036854775807L
        Me.txtMortgagePremium.Location = New System.Drawing.Point(81, 364)
        Me.txtMortgagePremium.Name = "txtMortgagePremium"
        Me.txtMortgagePremium.Precision = 2
        Me.txtMortgagePremium.RightJustied = True
        Me.txtMortgagePremium.ShowDecimalIfZero = True
        Me.txtMortgagePremium.Size = New System.Drawing.Size(98, 20)
        Me.txtMortgagePremium.StringNumeral = Nothing
        Me.txtMortgagePremium.TabIndex = 20
        Me.txtMortgagePremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtTotalOwnersRemit
        '
        Me.txtTotalOwnersRemit.AllowDecimal = True
        Me.txtTotalOwnersRemit.AllowSeparator = True
        Me.txtTotalOwnersRemit.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtTotalOwnersRemit.IntMaxValue = 9223372036854775807L
        Me.txtTotalOwnersRemit.Location = New System.Drawing.Point(184, 340)
        Me.txtTotalOwnersRemit.Name = "txtTotalOwnersRemit"
        Me.txtTotalOwnersRemit.Precision = 2
        Me.txtTotalOwnersRemit.RightJustied = True
        Me.txtTotalOwnersRemit.ShowDecimalIfZero = True
        Me.txtTotalOwnersRemit.Size = New System.Drawing.Size(91, 20)
        Me.txtTotalOwnersRemit.StringNumeral = Nothing
        Me.txtTotalOwnersRemit.TabIndex = 18
        Me.txtTotalOwnersRemit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOwnersPremium
        '
        Me.txtOwnersPremium.AllowDecimal = True
        Me.txtOwnersPremium.AllowSeparator = True
        Me.txtOwnersPremium.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtOwnersPremium.IntMaxValue = 9223372036854775807L
        Me.txtOwnersPremium.Location = New System.Drawing.Point(81, 340)
        Me.txtOwnersPremium.Name = "txtOwnersPremium"
        Me.txtOwnersPremium.Precision = 2
        Me.txtOwnersPremium.RightJustied = True
        Me.txtOwnersPremium.ShowDecimalIfZero = True
        Me.txtOwnersPremium.Size = New System.Drawing.Size(98, 20)
        Me.txtOwnersPremium.StringNumeral = Nothing
        Me.txtOwnersPremium.TabIndex = 17
        Me.txtOwnersPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndorsementsRemitRate
        '
        Me.txtEndorsementsRemitRate.AllowDecimal = True
        Me.txtEndorsementsRemitRate.AllowSeparator = True
        Me.txtEndorsementsRemitRate.DecimalMaxValue = New Decimal(New Integer() {99999, 0, 0, 65536})
        Me.txtEndorsementsRemitRate.IntMaxValue = 100L
        Me.txtEndorsementsRemitRate.Location = New System.Drawing.Point(262, 15)
        Me.txtEndorsementsRemitRate.Name = "txtEndorsementsRemitRate"
        Me.txtEndorsementsRemitRate.Precision = 1
        Me.txtEndorsementsRemitRate.RightJustied = True
        Me.txtEndorsementsRemitRate.ShowDecimalIfZero = False
        Me.txtEndorsementsRemitRate.Size = New System.Drawing.Size(38, 20)
        Me.txtEndorsementsRemitRate.StringNumeral = Nothing
        Me.txtEndorsementsRemitRate.TabIndex = 12
        Me.txtEndorsementsRemitRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOwnerPremiumsRemitRate
        '
        Me.txtOwnerPremiumsRemitRate.AllowDecimal = True
        Me.txtOwnerPremiumsRemitRate.AllowSeparator = True
        Me.txtOwnerPremiumsRemitRate.DecimalMaxValue = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.txtOwnerPremiumsRemitRate.IntMaxValue = 100L
        Me.txtOwnerPremiumsRemitRate.Location = New System.Drawing.Point(143, 14)
        Me.txtOwnerPremiumsRemitRate.Name = "txtOwnerPremiumsRemitRate"
        Me.txtOwnerPremiumsRemitRate.Precision = 1
        Me.txtOwnerPremiumsRemitRate.RightJustied = True
        Me.txtOwnerPremiumsRemitRate.ShowDecimalIfZero = False
        Me.txtOwnerPremiumsRemitRate.Size = New System.Drawing.Size(38, 20)
        Me.txtOwnerPremiumsRemitRate.StringNumeral = Nothing
        Me.txtOwnerPremiumsRemitRate.TabIndex = 10
        Me.txtOwnerPremiumsRemitRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPremiumsRemitRate
        '
        Me.txtPremiumsRemitRate.AllowDecimal = True
        Me.txtPremiumsRemitRate.AllowSeparator = True
        Me.txtPremiumsRemitRate.DecimalMaxValue = New Decimal(New Integer() {9999, 0, 0, 65536})
        Me.txtPremiumsRemitRate.IntMaxValue = 100L
        Me.txtPremiumsRemitRate.Location = New System.Drawing.Point(65, 14)
        Me.txtPremiumsRemitRate.Name = "txtPremiumsRemitRate"
        Me.txtPremiumsRemitRate.Precision = 1
        Me.txtPremiumsRemitRate.RightJustied = True
        Me.txtPremiumsRemitRate.ShowDecimalIfZero = False
        Me.txtPremiumsRemitRate.Size = New System.Drawing.Size(38, 20)
        Me.txtPremiumsRemitRate.StringNumeral = Nothing
        Me.txtPremiumsRemitRate.TabIndex = 8
        Me.txtPremiumsRemitRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExtensionIncrease
        '
        Me.txtExtensionIncrease.AllowDecimal = True
        Me.txtExtensionIncrease.AllowSeparator = True
        Me.txtExtensionIncrease.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtExtensionIncrease.IntMaxValue = 9223372036854775807L
        Me.txtExtensionIncrease.Location = New System.Drawing.Point(100, 23)
        Me.txtExtensionIncrease.Name = "txtExtensionIncrease"
        Me.txtExtensionIncrease.Precision = 2
        Me.txtExtensionIncrease.RightJustied = True
        Me.txtExtensionIncrease.ShowDecimalIfZero = True
        Me.txtExtensionIncrease.Size = New System.Drawing.Size(110, 20)
        Me.txtExtensionIncrease.StringNumeral = Nothing
        Me.txtExtensionIncrease.TabIndex = 9
        Me.txtExtensionIncrease.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtExtensionDiscount
        '
        Me.txtExtensionDiscount.AllowDecimal = False
        Me.txtExtensionDiscount.AllowSeparator = False
        Me.txtExtensionDiscount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtExtensionDiscount.IntMaxValue = 100L
        Me.txtExtensionDiscount.Location = New System.Drawing.Point(216, 25)
        Me.txtExtensionDiscount.Name = "txtExtensionDiscount"
        Me.txtExtensionDiscount.Precision = 2
        Me.txtExtensionDiscount.RightJustied = True
        Me.txtExtensionDiscount.ShowDecimalIfZero = True
        Me.txtExtensionDiscount.Size = New System.Drawing.Size(80, 20)
        Me.txtExtensionDiscount.StringNumeral = Nothing
        Me.txtExtensionDiscount.TabIndex = 7
        Me.txtExtensionDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubstitutionAmount
        '
        Me.txtSubstitutionAmount.AllowDecimal = True
        Me.txtSubstitutionAmount.AllowSeparator = True
        Me.txtSubstitutionAmount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtSubstitutionAmount.IntMaxValue = 9223372036854775807L
        Me.txtSubstitutionAmount.Location = New System.Drawing.Point(217, 26)
        Me.txtSubstitutionAmount.Name = "txtSubstitutionAmount"
        Me.txtSubstitutionAmount.Precision = 2
        Me.txtSubstitutionAmount.RightJustied = True
        Me.txtSubstitutionAmount.ShowDecimalIfZero = True
        Me.txtSubstitutionAmount.Size = New System.Drawing.Size(80, 20)
        Me.txtSubstitutionAmount.StringNumeral = Nothing
        Me.txtSubstitutionAmount.TabIndex = 7
        Me.txtSubstitutionAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubstitutionAge
        '
        Me.txtSubstitutionAge.AllowDecimal = False
        Me.txtSubstitutionAge.AllowSeparator = False
        Me.txtSubstitutionAge.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtSubstitutionAge.IntMaxValue = 999L
        Me.txtSubstitutionAge.Location = New System.Drawing.Point(162, 25)
        Me.txtSubstitutionAge.Name = "txtSubstitutionAge"
        Me.txtSubstitutionAge.Precision = 2
        Me.txtSubstitutionAge.RightJustied = True
        Me.txtSubstitutionAge.ShowDecimalIfZero = True
        Me.txtSubstitutionAge.Size = New System.Drawing.Size(31, 20)
        Me.txtSubstitutionAge.StringNumeral = Nothing
        Me.txtSubstitutionAge.TabIndex = 6
        Me.txtSubstitutionAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeaseholdAmount
        '
        Me.txtLeaseholdAmount.AllowDecimal = True
        Me.txtLeaseholdAmount.AllowSeparator = True
        Me.txtLeaseholdAmount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtLeaseholdAmount.IntMaxValue = 9223372036854775807L
        Me.txtLeaseholdAmount.Location = New System.Drawing.Point(52, 20)
        Me.txtLeaseholdAmount.Name = "txtLeaseholdAmount"
        Me.txtLeaseholdAmount.Precision = 2
        Me.txtLeaseholdAmount.RightJustied = True
        Me.txtLeaseholdAmount.ShowDecimalIfZero = True
        Me.txtLeaseholdAmount.Size = New System.Drawing.Size(78, 20)
        Me.txtLeaseholdAmount.StringNumeral = Nothing
        Me.txtLeaseholdAmount.TabIndex = 7
        Me.txtLeaseholdAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOwnersAmount2
        '
        Me.txtOwnersAmount2.AllowDecimal = True
        Me.txtOwnersAmount2.AllowSeparator = True
        Me.txtOwnersAmount2.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtOwnersAmount2.IntMaxValue = 9223372036854775807L
        Me.txtOwnersAmount2.Location = New System.Drawing.Point(52, 20)
        Me.txtOwnersAmount2.Name = "txtOwnersAmount2"
        Me.txtOwnersAmount2.Precision = 2
        Me.txtOwnersAmount2.RightJustied = True
        Me.txtOwnersAmount2.ShowDecimalIfZero = True
        Me.txtOwnersAmount2.Size = New System.Drawing.Size(78, 20)
        Me.txtOwnersAmount2.StringNumeral = Nothing
        Me.txtOwnersAmount2.TabIndex = 7
        Me.txtOwnersAmount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndPercent
        '
        Me.txtEndPercent.AllowDecimal = False
        Me.txtEndPercent.AllowSeparator = False
        Me.txtEndPercent.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndPercent.IntMaxValue = 999L
        Me.txtEndPercent.Location = New System.Drawing.Point(66, 5)
        Me.txtEndPercent.Name = "txtEndPercent"
        Me.txtEndPercent.Precision = 2
        Me.txtEndPercent.RightJustied = True
        Me.txtEndPercent.ShowDecimalIfZero = True
        Me.txtEndPercent.Size = New System.Drawing.Size(34, 20)
        Me.txtEndPercent.StringNumeral = Nothing
        Me.txtEndPercent.TabIndex = 10
        Me.txtEndPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndNum1
        '
        Me.txtEndNum1.AllowDecimal = False
        Me.txtEndNum1.AllowSeparator = False
        Me.txtEndNum1.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndNum1.IntMaxValue = 999L
        Me.txtEndNum1.Location = New System.Drawing.Point(4, 5)
        Me.txtEndNum1.Name = "txtEndNum1"
        Me.txtEndNum1.Precision = 2
        Me.txtEndNum1.RightJustied = True
        Me.txtEndNum1.ShowDecimalIfZero = True
        Me.txtEndNum1.Size = New System.Drawing.Size(43, 20)
        Me.txtEndNum1.StringNumeral = Nothing
        Me.txtEndNum1.TabIndex = 7
        Me.txtEndNum1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndNum2
        '
        Me.txtEndNum2.AllowDecimal = False
        Me.txtEndNum2.AllowSeparator = False
        Me.txtEndNum2.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndNum2.IntMaxValue = 999L
        Me.txtEndNum2.Location = New System.Drawing.Point(4, 36)
        Me.txtEndNum2.Name = "txtEndNum2"
        Me.txtEndNum2.Precision = 2
        Me.txtEndNum2.RightJustied = True
        Me.txtEndNum2.ShowDecimalIfZero = True
        Me.txtEndNum2.Size = New System.Drawing.Size(43, 20)
        Me.txtEndNum2.StringNumeral = Nothing
        Me.txtEndNum2.TabIndex = 8
        Me.txtEndNum2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndNum3
        '
        Me.txtEndNum3.AllowDecimal = False
        Me.txtEndNum3.AllowSeparator = False
        Me.txtEndNum3.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndNum3.IntMaxValue = 999L
        Me.txtEndNum3.Location = New System.Drawing.Point(4, 64)
        Me.txtEndNum3.Name = "txtEndNum3"
        Me.txtEndNum3.Precision = 2
        Me.txtEndNum3.RightJustied = True
        Me.txtEndNum3.ShowDecimalIfZero = True
        Me.txtEndNum3.Size = New System.Drawing.Size(43, 20)
        Me.txtEndNum3.StringNumeral = Nothing
        Me.txtEndNum3.TabIndex = 9
        Me.txtEndNum3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndEach3
        '
        Me.txtEndEach3.AllowDecimal = False
        Me.txtEndEach3.AllowSeparator = False
        Me.txtEndEach3.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndEach3.IntMaxValue = 999L
        Me.txtEndEach3.Location = New System.Drawing.Point(67, 64)
        Me.txtEndEach3.Name = "txtEndEach3"
        Me.txtEndEach3.Precision = 2
        Me.txtEndEach3.RightJustied = True
        Me.txtEndEach3.ShowDecimalIfZero = True
        Me.txtEndEach3.Size = New System.Drawing.Size(76, 20)
        Me.txtEndEach3.StringNumeral = Nothing
        Me.txtEndEach3.TabIndex = 14
        Me.txtEndEach3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndEach2
        '
        Me.txtEndEach2.AllowDecimal = False
        Me.txtEndEach2.AllowSeparator = False
        Me.txtEndEach2.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndEach2.IntMaxValue = 999L
        Me.txtEndEach2.Location = New System.Drawing.Point(67, 36)
        Me.txtEndEach2.Name = "txtEndEach2"
        Me.txtEndEach2.Precision = 2
        Me.txtEndEach2.RightJustied = True
        Me.txtEndEach2.ShowDecimalIfZero = True
        Me.txtEndEach2.Size = New System.Drawing.Size(76, 20)
        Me.txtEndEach2.StringNumeral = Nothing
        Me.txtEndEach2.TabIndex = 12
        Me.txtEndEach2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndo
        '
        Me.txtEndo.AllowDecimal = True
        Me.txtEndo.AllowSeparator = True
        Me.txtEndo.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtEndo.IntMaxValue = 9223372036854775807L
        Me.txtEndo.Location = New System.Drawing.Point(5, 0)
        Me.txtEndo.Name = "txtEndo"
        Me.txtEndo.Precision = 2
        Me.txtEndo.RightJustied = True
        Me.txtEndo.ShowDecimalIfZero = True
        Me.txtEndo.Size = New System.Drawing.Size(99, 20)
        Me.txtEndo.StringNumeral = Nothing
        Me.txtEndo.TabIndex = 8
        Me.txtEndo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewHomeDiscountCoverage
        '
        Me.txtNewHomeDiscountCoverage.AllowDecimal = True
        Me.txtNewHomeDiscountCoverage.AllowSeparator = True
        Me.txtNewHomeDiscountCoverage.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtNewHomeDiscountCoverage.IntMaxValue = 9223372036854775807L
        Me.txtNewHomeDiscountCoverage.Location = New System.Drawing.Point(86, 24)
        Me.txtNewHomeDiscountCoverage.Name = "txtNewHomeDiscountCoverage"
        Me.txtNewHomeDiscountCoverage.Precision = 2
        Me.txtNewHomeDiscountCoverage.RightJustied = True
        Me.txtNewHomeDiscountCoverage.ShowDecimalIfZero = True
        Me.txtNewHomeDiscountCoverage.Size = New System.Drawing.Size(93, 20)
        Me.txtNewHomeDiscountCoverage.StringNumeral = Nothing
        Me.txtNewHomeDiscountCoverage.TabIndex = 8
        Me.txtNewHomeDiscountCoverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtNewHomeDiscount
        '
        Me.txtNewHomeDiscount.AllowDecimal = True
        Me.txtNewHomeDiscount.AllowSeparator = True
        Me.txtNewHomeDiscount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtNewHomeDiscount.IntMaxValue = 9223372036854775807L
        Me.txtNewHomeDiscount.Location = New System.Drawing.Point(195, 25)
        Me.txtNewHomeDiscount.Name = "txtNewHomeDiscount"
        Me.txtNewHomeDiscount.Precision = 2
        Me.txtNewHomeDiscount.RightJustied = True
        Me.txtNewHomeDiscount.ShowDecimalIfZero = True
        Me.txtNewHomeDiscount.Size = New System.Drawing.Size(80, 20)
        Me.txtNewHomeDiscount.StringNumeral = Nothing
        Me.txtNewHomeDiscount.TabIndex = 7
        Me.txtNewHomeDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReissueAmount
        '
        Me.txtReissueAmount.AllowDecimal = True
        Me.txtReissueAmount.AllowSeparator = True
        Me.txtReissueAmount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtReissueAmount.IntMaxValue = 9223372036854775807L
        Me.txtReissueAmount.Location = New System.Drawing.Point(195, 26)
        Me.txtReissueAmount.Name = "txtReissueAmount"
        Me.txtReissueAmount.Precision = 2
        Me.txtReissueAmount.RightJustied = True
        Me.txtReissueAmount.ShowDecimalIfZero = True
        Me.txtReissueAmount.Size = New System.Drawing.Size(80, 20)
        Me.txtReissueAmount.StringNumeral = Nothing
        Me.txtReissueAmount.TabIndex = 7
        Me.txtReissueAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReissueAge
        '
        Me.txtReissueAge.AllowDecimal = False
        Me.txtReissueAge.AllowSeparator = False
        Me.txtReissueAge.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtReissueAge.IntMaxValue = 999L
        Me.txtReissueAge.Location = New System.Drawing.Point(117, 25)
        Me.txtReissueAge.Name = "txtReissueAge"
        Me.txtReissueAge.Precision = 2
        Me.txtReissueAge.RightJustied = True
        Me.txtReissueAge.ShowDecimalIfZero = True
        Me.txtReissueAge.Size = New System.Drawing.Size(31, 20)
        Me.txtReissueAge.StringNumeral = Nothing
        Me.txtReissueAge.TabIndex = 6
        Me.txtReissueAge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtMortgageAmount
        '
        Me.txtMortgageAmount.AllowDecimal = True
        Me.txtMortgageAmount.AllowSeparator = True
        Me.txtMortgageAmount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtMortgageAmount.IntMaxValue = 9223372036854775807L
        Me.txtMortgageAmount.Location = New System.Drawing.Point(195, 26)
        Me.txtMortgageAmount.Name = "txtMortgageAmount"
        Me.txtMortgageAmount.Precision = 2
        Me.txtMortgageAmount.RightJustied = True
        Me.txtMortgageAmount.ShowDecimalIfZero = True
        Me.txtMortgageAmount.Size = New System.Drawing.Size(80, 20)
        Me.txtMortgageAmount.StringNumeral = Nothing
        Me.txtMortgageAmount.TabIndex = 5
        Me.txtMortgageAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOwnersAmount
        '
        Me.txtOwnersAmount.AllowDecimal = True
        Me.txtOwnersAmount.AllowSeparator = True
        Me.txtOwnersAmount.DecimalMaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtOwnersAmount.IntMaxValue = 9223372036854775807L
        Me.txtOwnersAmount.Location = New System.Drawing.Point(195, 26)
        Me.txtOwnersAmount.Name = "txtOwnersAmount"
        Me.txtOwnersAmount.Precision = 2
        Me.txtOwnersAmount.RightJustied = True
        Me.txtOwnersAmount.ShowDecimalIfZero = True
        Me.txtOwnersAmount.Size = New System.Drawing.Size(80, 20)
        Me.txtOwnersAmount.StringNumeral = Nothing
        Me.txtOwnersAmount.TabIndex = 5
        Me.txtOwnersAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'PremCalc
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(588, 552)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.lblRemitPercent)
        Me.Controls.Add(Me.lblNetAmount)
        Me.Controls.Add(Me.RadLabel29)
        Me.Controls.Add(Me.RadCalculatorDropDown1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.txtTotalRemit)
        Me.Controls.Add(Me.txtTotalPremiums)
        Me.Controls.Add(Me.RadLabel28)
        Me.Controls.Add(Me.txtEndorsementsRemit)
        Me.Controls.Add(Me.txtEndorsementsPremium)
        Me.Controls.Add(Me.RadLabel27)
        Me.Controls.Add(Me.txtTotalPolicyRemit)
        Me.Controls.Add(Me.txtPolicySubTotalPremium)
        Me.Controls.Add(Me.RadLabel26)
        Me.Controls.Add(Me.txtTotalLoanRemit)
        Me.Controls.Add(Me.txtMortgagePremium)
        Me.Controls.Add(Me.RadLabel25)
        Me.Controls.Add(Me.txtTotalOwnersRemit)
        Me.Controls.Add(Me.txtOwnersPremium)
        Me.Controls.Add(Me.RadLabel24)
        Me.Controls.Add(Me.RadLabel23)
        Me.Controls.Add(Me.txtPremiumFileNotes)
        Me.Controls.Add(Me.RadGroupBox13)
        Me.Controls.Add(Me.RadGroupBox12)
        Me.Controls.Add(Me.RadGroupBox11)
        Me.Controls.Add(Me.fraSubstitution)
        Me.Controls.Add(Me.RadGroupBox9)
        Me.Controls.Add(Me.RadGroupBox8)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.RadGroupBox6)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.fraMortgagePolicy)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadMenu2)
        Me.Controls.Add(Me.RadMenu1)
        Me.Name = "PremCalc"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "PremCalc"
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadMenu2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.cboUnderwriterArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUnderwriterState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.cboRateCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEffectiveDates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.txtOwnersNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraMortgagePolicy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMortgagePolicy.ResumeLayout(False)
        Me.fraMortgagePolicy.PerformLayout()
        CType(Me.txtMortgageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        Me.RadGroupBox6.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.pnlEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEndorsements.ResumeLayout(False)
        Me.pnlEndorsements.PerformLayout()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlEndoList.ResumeLayout(False)
        Me.pnlEndoList.PerformLayout()
        CType(Me.lstEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox8.ResumeLayout(False)
        Me.RadGroupBox8.PerformLayout()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox9.ResumeLayout(False)
        Me.RadGroupBox9.PerformLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraSubstitution, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSubstitution.ResumeLayout(False)
        Me.fraSubstitution.PerformLayout()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox11.ResumeLayout(False)
        Me.RadGroupBox11.PerformLayout()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox12, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox12.ResumeLayout(False)
        Me.RadGroupBox12.PerformLayout()
        CType(Me.lblRemittanceFound, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox13, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox13.ResumeLayout(False)
        Me.RadGroupBox13.PerformLayout()
        CType(Me.optReportStyle1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optReportStyle0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optReportStyle2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPremiumFileNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCalculatorDropDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemitPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPremiums, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndorsementsRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndorsementsPremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPolicyRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPolicySubTotalPremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalLoanRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgagePremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalOwnersRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnersPremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndorsementsRemitRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerPremiumsRemitRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPremiumsRemitRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtensionIncrease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExtensionDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubstitutionAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubstitutionAge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLeaseholdAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnersAmount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndNum1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndNum2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndNum3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndEach3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndEach2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewHomeDiscountCoverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNewHomeDiscount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReissueAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReissueAge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMortgageAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnersAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
