Partial Friend Class frmUWMaintenance
    Inherits Telerik.WinControls.UI.RadForm

#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim UwNameColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorsePctColumn As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim endorseUWOwnerPolicyColumn As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim endorseAmountColumn As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim endorseRemitOnColumn As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim endorsePrefixColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseIDColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseUWId As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseUWState As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseUWStateArea As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseUWType As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseDocFullName1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim endorseDocName As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseDocClass As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseDocSuffix As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim endorseDocExists1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUWMaintenance))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkMakeRemittanceCheckToUW = New Telerik.WinControls.UI.RadCheckBox()
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileAddUnderwriter = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileDeleteUnderwriter = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFilePrintSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFilePrintPremiumCalculationsTable = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFilePrintRemittanceCalculations = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileDeleteSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFileDeleteRateTable = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileExitSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEdit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditRemittance = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditEndorsements = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditInventory = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelp = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpContents = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpIndex = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpSearch = New Telerik.WinControls.UI.RadMenuItem()
        Me.lblEmailAddr = New Telerik.WinControls.UI.RadLabel()
        Me.cmbUWStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.cmbUWStateAreas = New Telerik.WinControls.UI.RadDropDownList()
        Me.fraUnderwriters = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblState = New Telerik.WinControls.UI.RadLabel()
        Me.txtEmailAddr = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.cmdNew = New Telerik.WinControls.UI.RadButton()
        Me.cmdCancelAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.cmdOKAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdBrowseDocsPath = New Telerik.WinControls.UI.RadButton()
        Me.txtUWDocsPath = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWFax = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWPhone2 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWPhone1 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWAddr1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWAgentNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWZIP = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWAddr2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddArea = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtUWCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.lstUWNames = New Telerik.WinControls.UI.RadListView()
        Me.cboAddState = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboUWStateAddress = New Telerik.WinControls.UI.RadDropDownList()
        Me.fraAreasOfOperation = New Telerik.WinControls.UI.RadGroupBox()
        Me.lstUWStateAreas = New Telerik.WinControls.UI.RadListView()
        Me.fraStatesOfOperation = New Telerik.WinControls.UI.RadGroupBox()
        Me.lstUWStates = New Telerik.WinControls.UI.RadListView()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.ssTab = New Telerik.WinControls.UI.RadPageView()
        Me.rpvRemittance = New Telerik.WinControls.UI.RadPageViewPage()
        Me._fraUWInfo_0 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblRemittanceRateFileMsg = New Telerik.WinControls.UI.RadTextBox()
        Me.lblPremiumRateFileMsg = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdImportRates = New Telerik.WinControls.UI.RadButton()
        Me.txtSIAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtEndEach3 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtEndEach2 = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtEndPercent = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtEndRemit = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtOwnerPremRemit = New Telerik.WinControls.UI.RadSpinEditor()
        Me.txtPremRemit = New Telerik.WinControls.UI.RadSpinEditor()
        Me.Label6 = New Telerik.WinControls.UI.RadLabel()
        Me.Label5 = New Telerik.WinControls.UI.RadLabel()
        Me.Label4 = New Telerik.WinControls.UI.RadLabel()
        Me.Label3 = New Telerik.WinControls.UI.RadLabel()
        Me.Label2 = New Telerik.WinControls.UI.RadLabel()
        Me.Label1 = New Telerik.WinControls.UI.RadLabel()
        Me.chkUseSplitRates = New Telerik.WinControls.UI.RadCheckBox()
        Me.fraRemittanceOptions = New Telerik.WinControls.UI.RadGroupBox()
        Me._optRemitCalcOptions_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optRemitCalcOptions_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optRemitCalcOptions_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.chkEnforceBatchIDs = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblRemittanceRateFileCaption = New Telerik.WinControls.UI.RadLabel()
        Me.lblPremiumRateFileCaption = New Telerik.WinControls.UI.RadLabel()
        Me.lblEndorsementsAt = New Telerik.WinControls.UI.RadLabel()
        Me.rpvEndorsements = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.cmdSelectCopyFromEndorsements = New Telerik.WinControls.UI.RadButton()
        Me.EndorseGrid = New Telerik.WinControls.UI.RadGridView()
        Me.rpvInventory = New Telerik.WinControls.UI.RadPageViewPage()
        Me._fraUWInfo_2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtNextOwnerPolicyNumber = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.Label11 = New Telerik.WinControls.UI.RadLabel()
        Me.txtNextLoanPolicyNumber = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.Label8 = New Telerik.WinControls.UI.RadLabel()
        Me.txtNextCommitmentNumber = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.Label7 = New Telerik.WinControls.UI.RadLabel()
        Me.chkEnforceLoanPolicyNumberRanges = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkCommitmentAutoNumbering = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkEnforceOwnerPolicyNumberRanges = New Telerik.WinControls.UI.RadCheckBox()
        Me.cmdApply = New Telerik.WinControls.UI.RadButton()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        CType(Me.chkMakeRemittanceCheckToUW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmailAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUWStates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbUWStateAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraUnderwriters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraUnderwriters.SuspendLayout()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmailAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancelAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmdCancelAdd.SuspendLayout()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOKAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdBrowseDocsPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWDocsPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWPhone2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWPhone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWAddr1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWAgentNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWZIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWAddr2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddArea, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUWCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstUWNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAddState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboUWStateAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraAreasOfOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraAreasOfOperation.SuspendLayout()
        CType(Me.lstUWStateAreas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraStatesOfOperation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraStatesOfOperation.SuspendLayout()
        CType(Me.lstUWStates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssTab.SuspendLayout()
        Me.rpvRemittance.SuspendLayout()
        CType(Me._fraUWInfo_0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._fraUWInfo_0.SuspendLayout()
        CType(Me.lblRemittanceRateFileMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPremiumRateFileMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdImportRates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSIAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndEach3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndEach2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerPremRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPremRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseSplitRates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraRemittanceOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRemittanceOptions.SuspendLayout()
        CType(Me._optRemitCalcOptions_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optRemitCalcOptions_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optRemitCalcOptions_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnforceBatchIDs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittanceRateFileCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPremiumRateFileCaption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndorsementsAt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rpvEndorsements.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSelectCopyFromEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndorseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EndorseGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rpvInventory.SuspendLayout()
        CType(Me._fraUWInfo_2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me._fraUWInfo_2.SuspendLayout()
        CType(Me.txtNextOwnerPolicyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextLoanPolicyNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNextCommitmentNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnforceLoanPolicyNumberRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCommitmentAutoNumbering, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkEnforceOwnerPolicyNumberRanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdApply, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkMakeRemittanceCheckToUW
        '
        Me.chkMakeRemittanceCheckToUW.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMakeRemittanceCheckToUW.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkMakeRemittanceCheckToUW.Location = New System.Drawing.Point(675, 228)
        Me.chkMakeRemittanceCheckToUW.Name = "chkMakeRemittanceCheckToUW"
        Me.chkMakeRemittanceCheckToUW.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkMakeRemittanceCheckToUW.Size = New System.Drawing.Size(181, 20)
        Me.chkMakeRemittanceCheckToUW.TabIndex = 21
        Me.chkMakeRemittanceCheckToUW.Text = "Payee for Remittance Check"
        Me.chkMakeRemittanceCheckToUW.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        Me.ToolTip1.SetToolTip(Me.chkMakeRemittanceCheckToUW, "Not checked means use Settlement Agent as Payee")
        '
        'MainMenu1
        '
        Me.MainMenu1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile, Me.mnuEdit, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(945, 22)
        Me.MainMenu1.TabIndex = 64
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFileAddUnderwriter, Me.mnuFileDeleteUnderwriter, Me.mnuFilePrintSep, Me.mnuFilePrintPremiumCalculationsTable, Me.mnuFilePrintRemittanceCalculations, Me.mnuFileDeleteSep, Me.mnuFileDeleteRateTable, Me.mnuFileExitSep, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuFileAddUnderwriter
        '
        Me.mnuFileAddUnderwriter.Name = "mnuFileAddUnderwriter"
        Me.mnuFileAddUnderwriter.Text = "Add Underwriter"
        '
        'mnuFileDeleteUnderwriter
        '
        Me.mnuFileDeleteUnderwriter.Name = "mnuFileDeleteUnderwriter"
        Me.mnuFileDeleteUnderwriter.Text = "Delete"
        '
        'mnuFilePrintSep
        '
        Me.mnuFilePrintSep.Name = "mnuFilePrintSep"
        Me.mnuFilePrintSep.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFilePrintPremiumCalculationsTable
        '
        Me.mnuFilePrintPremiumCalculationsTable.Name = "mnuFilePrintPremiumCalculationsTable"
        Me.mnuFilePrintPremiumCalculationsTable.Text = "Print Premium Calculations Table"
        '
        'mnuFilePrintRemittanceCalculations
        '
        Me.mnuFilePrintRemittanceCalculations.Name = "mnuFilePrintRemittanceCalculations"
        Me.mnuFilePrintRemittanceCalculations.Text = "Print &Remittance Calculations"
        '
        'mnuFileDeleteSep
        '
        Me.mnuFileDeleteSep.Name = "mnuFileDeleteSep"
        Me.mnuFileDeleteSep.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFileDeleteRateTable
        '
        Me.mnuFileDeleteRateTable.Name = "mnuFileDeleteRateTable"
        Me.mnuFileDeleteRateTable.Text = "Delete Rate Table"
        '
        'mnuFileExitSep
        '
        Me.mnuFileExitSep.Name = "mnuFileExitSep"
        Me.mnuFileExitSep.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuEditRemittance, Me.mnuEditEndorsements, Me.mnuEditInventory})
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Text = "&Edit"
        '
        'mnuEditRemittance
        '
        Me.mnuEditRemittance.Name = "mnuEditRemittance"
        Me.mnuEditRemittance.Text = "Remittance"
        '
        'mnuEditEndorsements
        '
        Me.mnuEditEndorsements.Name = "mnuEditEndorsements"
        Me.mnuEditEndorsements.Text = "Endorsements"
        '
        'mnuEditInventory
        '
        Me.mnuEditInventory.Name = "mnuEditInventory"
        Me.mnuEditInventory.Text = "Inventory"
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuHelpContents, Me.mnuHelpIndex, Me.mnuHelpSearch})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.Text = "Contents"
        '
        'mnuHelpIndex
        '
        Me.mnuHelpIndex.Name = "mnuHelpIndex"
        Me.mnuHelpIndex.Text = "Index"
        '
        'mnuHelpSearch
        '
        Me.mnuHelpSearch.Name = "mnuHelpSearch"
        Me.mnuHelpSearch.Text = "Search for Help on ..."
        '
        'lblEmailAddr
        '
        Me.lblEmailAddr.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblEmailAddr.Location = New System.Drawing.Point(406, 283)
        Me.lblEmailAddr.Name = "lblEmailAddr"
        Me.lblEmailAddr.Size = New System.Drawing.Size(90, 20)
        Me.lblEmailAddr.TabIndex = 81
        Me.lblEmailAddr.Text = "Email Address:"
        '
        'cmbUWStates
        '
        Me.cmbUWStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cmbUWStates.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUWStates.Location = New System.Drawing.Point(-2, 612)
        Me.cmbUWStates.Name = "cmbUWStates"
        Me.cmbUWStates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbUWStates.Size = New System.Drawing.Size(99, 20)
        Me.cmbUWStates.TabIndex = 62
        Me.cmbUWStates.Visible = False
        '
        'cmbUWStateAreas
        '
        Me.cmbUWStateAreas.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cmbUWStateAreas.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbUWStateAreas.Location = New System.Drawing.Point(-2, 642)
        Me.cmbUWStateAreas.Name = "cmbUWStateAreas"
        Me.cmbUWStateAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbUWStateAreas.Size = New System.Drawing.Size(99, 20)
        Me.cmbUWStateAreas.TabIndex = 61
        Me.cmbUWStateAreas.Visible = False
        '
        'fraUnderwriters
        '
        Me.fraUnderwriters.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraUnderwriters.Controls.Add(Me.lblState)
        Me.fraUnderwriters.Controls.Add(Me.txtEmailAddr)
        Me.fraUnderwriters.Controls.Add(Me.cmdNew)
        Me.fraUnderwriters.Controls.Add(Me.cmdCancelAdd)
        Me.fraUnderwriters.Controls.Add(Me.cmdDelete)
        Me.fraUnderwriters.Controls.Add(Me.cmdOKAdd)
        Me.fraUnderwriters.Controls.Add(Me.cmdBrowseDocsPath)
        Me.fraUnderwriters.Controls.Add(Me.txtUWDocsPath)
        Me.fraUnderwriters.Controls.Add(Me.lblEmailAddr)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel13)
        Me.fraUnderwriters.Controls.Add(Me.txtUWFax)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel12)
        Me.fraUnderwriters.Controls.Add(Me.txtUWPhone2)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel11)
        Me.fraUnderwriters.Controls.Add(Me.txtUWPhone1)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel10)
        Me.fraUnderwriters.Controls.Add(Me.txtUWAddr1)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel8)
        Me.fraUnderwriters.Controls.Add(Me.txtUWAgentNumber)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel7)
        Me.fraUnderwriters.Controls.Add(Me.txtUWZIP)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel6)
        Me.fraUnderwriters.Controls.Add(Me.txtUWCity)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel5)
        Me.fraUnderwriters.Controls.Add(Me.txtUWAddr2)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel4)
        Me.fraUnderwriters.Controls.Add(Me.txtAddArea)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel3)
        Me.fraUnderwriters.Controls.Add(Me.txtUWName)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel2)
        Me.fraUnderwriters.Controls.Add(Me.txtUWCode)
        Me.fraUnderwriters.Controls.Add(Me.RadLabel1)
        Me.fraUnderwriters.Controls.Add(Me.lstUWNames)
        Me.fraUnderwriters.Controls.Add(Me.chkMakeRemittanceCheckToUW)
        Me.fraUnderwriters.Controls.Add(Me.cboAddState)
        Me.fraUnderwriters.Controls.Add(Me.cboUWStateAddress)
        Me.fraUnderwriters.Controls.Add(Me.fraAreasOfOperation)
        Me.fraUnderwriters.Controls.Add(Me.fraStatesOfOperation)
        Me.fraUnderwriters.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraUnderwriters.HeaderText = "&Underwriters:"
        Me.fraUnderwriters.Location = New System.Drawing.Point(0, 30)
        Me.fraUnderwriters.Name = "fraUnderwriters"
        Me.fraUnderwriters.Padding = New System.Windows.Forms.Padding(0)
        Me.fraUnderwriters.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraUnderwriters.Size = New System.Drawing.Size(944, 307)
        Me.fraUnderwriters.TabIndex = 0
        Me.fraUnderwriters.TabStop = False
        Me.fraUnderwriters.Text = "&Underwriters:"
        '
        'lblState
        '
        Me.lblState.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblState.Location = New System.Drawing.Point(423, 88)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(39, 20)
        Me.lblState.TabIndex = 101
        Me.lblState.Text = "State:"
        '
        'txtEmailAddr
        '
        Me.txtEmailAddr.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtEmailAddr.Location = New System.Drawing.Point(491, 280)
        Me.txtEmailAddr.MaskType = Telerik.WinControls.UI.MaskType.EMail
        Me.txtEmailAddr.Name = "txtEmailAddr"
        Me.txtEmailAddr.Size = New System.Drawing.Size(414, 22)
        Me.txtEmailAddr.TabIndex = 100
        Me.txtEmailAddr.TabStop = False
        '
        'cmdNew
        '
        Me.cmdNew.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdNew.Location = New System.Drawing.Point(589, 18)
        Me.cmdNew.Name = "cmdNew"
        Me.cmdNew.Size = New System.Drawing.Size(80, 30)
        Me.cmdNew.TabIndex = 6
        Me.cmdNew.Text = "&New"
        '
        'cmdCancelAdd
        '
        Me.cmdCancelAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdCancelAdd.Location = New System.Drawing.Point(683, 19)
        Me.cmdCancelAdd.Name = "cmdCancelAdd"
        Me.cmdCancelAdd.Size = New System.Drawing.Size(80, 30)
        Me.cmdCancelAdd.TabIndex = 47
        Me.cmdCancelAdd.Text = "&Cancel"
        Me.cmdCancelAdd.Visible = False
        '
        'cmdDelete
        '
        Me.cmdDelete.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdDelete.Location = New System.Drawing.Point(683, 19)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(80, 30)
        Me.cmdDelete.TabIndex = 8
        Me.cmdDelete.Text = "&Remove"
        '
        'cmdOKAdd
        '
        Me.cmdOKAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOKAdd.Location = New System.Drawing.Point(590, 19)
        Me.cmdOKAdd.Name = "cmdOKAdd"
        Me.cmdOKAdd.Size = New System.Drawing.Size(80, 30)
        Me.cmdOKAdd.TabIndex = 42
        Me.cmdOKAdd.Text = "&Ok"
        Me.cmdOKAdd.Visible = False
        '
        'cmdBrowseDocsPath
        '
        Me.cmdBrowseDocsPath.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.cmdBrowseDocsPath.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.cmdBrowseDocsPath.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdBrowseDocsPath.Location = New System.Drawing.Point(905, 254)
        Me.cmdBrowseDocsPath.Name = "cmdBrowseDocsPath"
        Me.cmdBrowseDocsPath.Size = New System.Drawing.Size(32, 24)
        Me.cmdBrowseDocsPath.TabIndex = 99
        Me.cmdBrowseDocsPath.Text = "btnBrowseFile"
        Me.cmdBrowseDocsPath.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CType(Me.cmdBrowseDocsPath.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        CType(Me.cmdBrowseDocsPath.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.cmdBrowseDocsPath.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        CType(Me.cmdBrowseDocsPath.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "btnBrowseFile"
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).ImageLayout = System.Windows.Forms.ImageLayout.None
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).ImageScaling = Telerik.WinControls.Enumerations.ImageScaling.SizeToFit
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).AutoSize = False
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).MinSize = New System.Drawing.Size(0, 0)
        CType(Me.cmdBrowseDocsPath.GetChildAt(0).GetChildAt(1).GetChildAt(0), Telerik.WinControls.Primitives.ImagePrimitive).MaxSize = New System.Drawing.Size(50, 50)
        '
        'txtUWDocsPath
        '
        Me.txtUWDocsPath.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWDocsPath.Location = New System.Drawing.Point(456, 254)
        Me.txtUWDocsPath.Name = "txtUWDocsPath"
        Me.txtUWDocsPath.Size = New System.Drawing.Size(449, 22)
        Me.txtUWDocsPath.TabIndex = 22
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel13.Location = New System.Drawing.Point(386, 256)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(67, 20)
        Me.RadLabel13.TabIndex = 97
        Me.RadLabel13.Text = "Docs Path:"
        '
        'txtUWFax
        '
        Me.txtUWFax.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWFax.Location = New System.Drawing.Point(806, 194)
        Me.txtUWFax.Mask = "(###) ###-####"
        Me.txtUWFax.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtUWFax.Name = "txtUWFax"
        Me.txtUWFax.Size = New System.Drawing.Size(118, 22)
        Me.txtUWFax.TabIndex = 19
        Me.txtUWFax.TabStop = False
        Me.txtUWFax.Text = "(___) ___-____"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel12.Location = New System.Drawing.Point(770, 198)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(29, 20)
        Me.RadLabel12.TabIndex = 95
        Me.RadLabel12.Text = "Fax:"
        '
        'txtUWPhone2
        '
        Me.txtUWPhone2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWPhone2.Location = New System.Drawing.Point(637, 196)
        Me.txtUWPhone2.Mask = "(###) ###-####"
        Me.txtUWPhone2.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtUWPhone2.Name = "txtUWPhone2"
        Me.txtUWPhone2.Size = New System.Drawing.Size(127, 22)
        Me.txtUWPhone2.TabIndex = 18
        Me.txtUWPhone2.TabStop = False
        Me.txtUWPhone2.Text = "(___) ___-____"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel11.Location = New System.Drawing.Point(589, 198)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(46, 20)
        Me.RadLabel11.TabIndex = 93
        Me.RadLabel11.Text = "Phone:"
        '
        'txtUWPhone1
        '
        Me.txtUWPhone1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWPhone1.Location = New System.Drawing.Point(456, 196)
        Me.txtUWPhone1.Mask = "(###) ###-####"
        Me.txtUWPhone1.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtUWPhone1.Name = "txtUWPhone1"
        Me.txtUWPhone1.Size = New System.Drawing.Size(127, 22)
        Me.txtUWPhone1.TabIndex = 17
        Me.txtUWPhone1.TabStop = False
        Me.txtUWPhone1.Text = "(___) ___-____"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel10.Location = New System.Drawing.Point(408, 198)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(46, 20)
        Me.RadLabel10.TabIndex = 91
        Me.RadLabel10.Text = "Phone:"
        '
        'txtUWAddr1
        '
        Me.txtUWAddr1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWAddr1.Location = New System.Drawing.Point(455, 112)
        Me.txtUWAddr1.Name = "txtUWAddr1"
        Me.txtUWAddr1.Size = New System.Drawing.Size(469, 22)
        Me.txtUWAddr1.TabIndex = 12
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel8.Location = New System.Drawing.Point(385, 113)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(66, 20)
        Me.RadLabel8.TabIndex = 89
        Me.RadLabel8.Text = "Address 1:"
        '
        'txtUWAgentNumber
        '
        Me.txtUWAgentNumber.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWAgentNumber.Location = New System.Drawing.Point(456, 226)
        Me.txtUWAgentNumber.Name = "txtUWAgentNumber"
        Me.txtUWAgentNumber.Size = New System.Drawing.Size(213, 22)
        Me.txtUWAgentNumber.TabIndex = 20
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel7.Location = New System.Drawing.Point(388, 229)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(65, 20)
        Me.RadLabel7.TabIndex = 87
        Me.RadLabel7.Text = "Agent No:"
        '
        'txtUWZIP
        '
        Me.txtUWZIP.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWZIP.Location = New System.Drawing.Point(837, 169)
        Me.txtUWZIP.Mask = "#####-####"
        Me.txtUWZIP.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtUWZIP.Name = "txtUWZIP"
        Me.txtUWZIP.Size = New System.Drawing.Size(87, 22)
        Me.txtUWZIP.TabIndex = 16
        Me.txtUWZIP.TabStop = False
        Me.txtUWZIP.Text = "_____-____"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel6.Location = New System.Drawing.Point(808, 170)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(28, 20)
        Me.RadLabel6.TabIndex = 85
        Me.RadLabel6.Text = "ZIP:"
        '
        'txtUWCity
        '
        Me.txtUWCity.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWCity.Location = New System.Drawing.Point(455, 168)
        Me.txtUWCity.Name = "txtUWCity"
        Me.txtUWCity.Size = New System.Drawing.Size(184, 22)
        Me.txtUWCity.TabIndex = 14
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel5.Location = New System.Drawing.Point(422, 169)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(32, 20)
        Me.RadLabel5.TabIndex = 83
        Me.RadLabel5.Text = "City:"
        '
        'txtUWAddr2
        '
        Me.txtUWAddr2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWAddr2.Location = New System.Drawing.Point(455, 140)
        Me.txtUWAddr2.Name = "txtUWAddr2"
        Me.txtUWAddr2.Size = New System.Drawing.Size(469, 22)
        Me.txtUWAddr2.TabIndex = 13
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel4.Location = New System.Drawing.Point(386, 141)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(66, 20)
        Me.RadLabel4.TabIndex = 81
        Me.RadLabel4.Text = "Address 2:"
        '
        'txtAddArea
        '
        Me.txtAddArea.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtAddArea.Location = New System.Drawing.Point(715, 85)
        Me.txtAddArea.Name = "txtAddArea"
        Me.txtAddArea.Size = New System.Drawing.Size(209, 22)
        Me.txtAddArea.TabIndex = 11
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel3.Location = New System.Drawing.Point(668, 89)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(36, 20)
        Me.RadLabel3.TabIndex = 79
        Me.RadLabel3.Text = "Area:"
        '
        'txtUWName
        '
        Me.txtUWName.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWName.Location = New System.Drawing.Point(457, 54)
        Me.txtUWName.Name = "txtUWName"
        Me.txtUWName.Size = New System.Drawing.Size(466, 22)
        Me.txtUWName.TabIndex = 9
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel2.Location = New System.Drawing.Point(407, 55)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(44, 20)
        Me.RadLabel2.TabIndex = 77
        Me.RadLabel2.Text = "Name:"
        '
        'txtUWCode
        '
        Me.txtUWCode.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtUWCode.Location = New System.Drawing.Point(458, 25)
        Me.txtUWCode.Name = "txtUWCode"
        Me.txtUWCode.Size = New System.Drawing.Size(105, 22)
        Me.txtUWCode.TabIndex = 7
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel1.Location = New System.Drawing.Point(382, 26)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(73, 20)
        Me.RadLabel1.TabIndex = 75
        Me.RadLabel1.Text = "Nick Name:"
        '
        'lstUWNames
        '
        Me.lstUWNames.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUWNames.Location = New System.Drawing.Point(8, 25)
        Me.lstUWNames.Name = "lstUWNames"
        Me.lstUWNames.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUWNames.SelectLastAddedItem = False
        Me.lstUWNames.Size = New System.Drawing.Size(374, 132)
        Me.lstUWNames.TabIndex = 1
        '
        'cboAddState
        '
        Me.cboAddState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboAddState.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.cboAddState.Location = New System.Drawing.Point(472, 84)
        Me.cboAddState.Name = "cboAddState"
        Me.cboAddState.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboAddState.Size = New System.Drawing.Size(177, 22)
        Me.cboAddState.TabIndex = 10
        '
        'cboUWStateAddress
        '
        Me.cboUWStateAddress.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboUWStateAddress.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.cboUWStateAddress.Location = New System.Drawing.Point(645, 168)
        Me.cboUWStateAddress.Name = "cboUWStateAddress"
        Me.cboUWStateAddress.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cboUWStateAddress.Size = New System.Drawing.Size(157, 22)
        Me.cboUWStateAddress.TabIndex = 15
        '
        'fraAreasOfOperation
        '
        Me.fraAreasOfOperation.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraAreasOfOperation.Controls.Add(Me.lstUWStateAreas)
        Me.fraAreasOfOperation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraAreasOfOperation.HeaderText = "Areas / Coun&ties"
        Me.fraAreasOfOperation.Location = New System.Drawing.Point(188, 180)
        Me.fraAreasOfOperation.Name = "fraAreasOfOperation"
        Me.fraAreasOfOperation.Padding = New System.Windows.Forms.Padding(0)
        Me.fraAreasOfOperation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraAreasOfOperation.Size = New System.Drawing.Size(194, 112)
        Me.fraAreasOfOperation.TabIndex = 4
        Me.fraAreasOfOperation.TabStop = False
        Me.fraAreasOfOperation.Text = "Areas / Coun&ties"
        '
        'lstUWStateAreas
        '
        Me.lstUWStateAreas.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUWStateAreas.Location = New System.Drawing.Point(5, 23)
        Me.lstUWStateAreas.Name = "lstUWStateAreas"
        Me.lstUWStateAreas.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUWStateAreas.Size = New System.Drawing.Size(184, 86)
        Me.lstUWStateAreas.TabIndex = 5
        '
        'fraStatesOfOperation
        '
        Me.fraStatesOfOperation.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraStatesOfOperation.Controls.Add(Me.lstUWStates)
        Me.fraStatesOfOperation.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraStatesOfOperation.HeaderText = "&States"
        Me.fraStatesOfOperation.Location = New System.Drawing.Point(5, 180)
        Me.fraStatesOfOperation.Name = "fraStatesOfOperation"
        Me.fraStatesOfOperation.Padding = New System.Windows.Forms.Padding(0)
        Me.fraStatesOfOperation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraStatesOfOperation.Size = New System.Drawing.Size(184, 112)
        Me.fraStatesOfOperation.TabIndex = 2
        Me.fraStatesOfOperation.TabStop = False
        Me.fraStatesOfOperation.Text = "&States"
        '
        'lstUWStates
        '
        Me.lstUWStates.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstUWStates.Location = New System.Drawing.Point(5, 23)
        Me.lstUWStates.Name = "lstUWStates"
        Me.lstUWStates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstUWStates.Size = New System.Drawing.Size(174, 86)
        Me.lstUWStates.TabIndex = 3
        '
        'ssTab
        '
        Me.ssTab.Controls.Add(Me.rpvRemittance)
        Me.ssTab.Controls.Add(Me.rpvEndorsements)
        Me.ssTab.Controls.Add(Me.rpvInventory)
        Me.ssTab.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.ssTab.Location = New System.Drawing.Point(0, 340)
        Me.ssTab.Name = "ssTab"
        Me.ssTab.SelectedPage = Me.rpvRemittance
        Me.ssTab.Size = New System.Drawing.Size(945, 349)
        Me.ssTab.TabIndex = 65
        CType(Me.ssTab.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        '
        'rpvRemittance
        '
        Me.rpvRemittance.Controls.Add(Me._fraUWInfo_0)
        Me.rpvRemittance.ItemSize = New System.Drawing.SizeF(87.0!, 32.0!)
        Me.rpvRemittance.Location = New System.Drawing.Point(10, 41)
        Me.rpvRemittance.Name = "rpvRemittance"
        Me.rpvRemittance.Size = New System.Drawing.Size(924, 297)
        Me.rpvRemittance.Text = "Remittance"
        '
        '_fraUWInfo_0
        '
        Me._fraUWInfo_0.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._fraUWInfo_0.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._fraUWInfo_0.Controls.Add(Me.lblRemittanceRateFileMsg)
        Me._fraUWInfo_0.Controls.Add(Me.lblPremiumRateFileMsg)
        Me._fraUWInfo_0.Controls.Add(Me.cmdImportRates)
        Me._fraUWInfo_0.Controls.Add(Me.txtSIAmount)
        Me._fraUWInfo_0.Controls.Add(Me.txtEndEach3)
        Me._fraUWInfo_0.Controls.Add(Me.txtEndEach2)
        Me._fraUWInfo_0.Controls.Add(Me.txtEndPercent)
        Me._fraUWInfo_0.Controls.Add(Me.txtEndRemit)
        Me._fraUWInfo_0.Controls.Add(Me.txtOwnerPremRemit)
        Me._fraUWInfo_0.Controls.Add(Me.txtPremRemit)
        Me._fraUWInfo_0.Controls.Add(Me.Label6)
        Me._fraUWInfo_0.Controls.Add(Me.Label5)
        Me._fraUWInfo_0.Controls.Add(Me.Label4)
        Me._fraUWInfo_0.Controls.Add(Me.Label3)
        Me._fraUWInfo_0.Controls.Add(Me.Label2)
        Me._fraUWInfo_0.Controls.Add(Me.Label1)
        Me._fraUWInfo_0.Controls.Add(Me.chkUseSplitRates)
        Me._fraUWInfo_0.Controls.Add(Me.fraRemittanceOptions)
        Me._fraUWInfo_0.Controls.Add(Me.chkEnforceBatchIDs)
        Me._fraUWInfo_0.Controls.Add(Me.lblRemittanceRateFileCaption)
        Me._fraUWInfo_0.Controls.Add(Me.lblPremiumRateFileCaption)
        Me._fraUWInfo_0.Controls.Add(Me.lblEndorsementsAt)
        Me._fraUWInfo_0.Dock = System.Windows.Forms.DockStyle.Fill
        Me._fraUWInfo_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraUWInfo_0.HeaderText = ""
        Me._fraUWInfo_0.Location = New System.Drawing.Point(0, 0)
        Me._fraUWInfo_0.Name = "_fraUWInfo_0"
        Me._fraUWInfo_0.Padding = New System.Windows.Forms.Padding(0)
        Me._fraUWInfo_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraUWInfo_0.Size = New System.Drawing.Size(924, 297)
        Me._fraUWInfo_0.TabIndex = 69
        Me._fraUWInfo_0.TabStop = False
        '
        'lblRemittanceRateFileMsg
        '
        Me.lblRemittanceRateFileMsg.Enabled = False
        Me.lblRemittanceRateFileMsg.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblRemittanceRateFileMsg.Location = New System.Drawing.Point(355, 142)
        Me.lblRemittanceRateFileMsg.Multiline = True
        Me.lblRemittanceRateFileMsg.Name = "lblRemittanceRateFileMsg"
        Me.lblRemittanceRateFileMsg.RootElement.StretchVertically = True
        Me.lblRemittanceRateFileMsg.Size = New System.Drawing.Size(557, 48)
        Me.lblRemittanceRateFileMsg.TabIndex = 91
        '
        'lblPremiumRateFileMsg
        '
        Me.lblPremiumRateFileMsg.Enabled = False
        Me.lblPremiumRateFileMsg.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblPremiumRateFileMsg.Location = New System.Drawing.Point(355, 69)
        Me.lblPremiumRateFileMsg.Multiline = True
        Me.lblPremiumRateFileMsg.Name = "lblPremiumRateFileMsg"
        Me.lblPremiumRateFileMsg.RootElement.StretchVertically = True
        Me.lblPremiumRateFileMsg.Size = New System.Drawing.Size(557, 48)
        Me.lblPremiumRateFileMsg.TabIndex = 90
        '
        'cmdImportRates
        '
        Me.cmdImportRates.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdImportRates.Location = New System.Drawing.Point(743, 15)
        Me.cmdImportRates.Name = "cmdImportRates"
        Me.cmdImportRates.Size = New System.Drawing.Size(143, 30)
        Me.cmdImportRates.TabIndex = 64
        Me.cmdImportRates.Text = "Update Rate Ta&ble"
        '
        'txtSIAmount
        '
        Me.txtSIAmount.DecimalPlaces = 2
        Me.txtSIAmount.EnableNullValueInput = True
        Me.txtSIAmount.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtSIAmount.Location = New System.Drawing.Point(483, 17)
        Me.txtSIAmount.Maximum = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtSIAmount.Name = "txtSIAmount"
        Me.txtSIAmount.NullableValue = Nothing
        Me.txtSIAmount.Size = New System.Drawing.Size(116, 22)
        Me.txtSIAmount.TabIndex = 35
        Me.txtSIAmount.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSIAmount.ThousandsSeparator = True
        '
        'txtEndEach3
        '
        Me.txtEndEach3.DecimalPlaces = 2
        Me.txtEndEach3.EnableNullValueInput = True
        Me.txtEndEach3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtEndEach3.Location = New System.Drawing.Point(246, 152)
        Me.txtEndEach3.Name = "txtEndEach3"
        Me.txtEndEach3.NullableValue = Nothing
        Me.txtEndEach3.Size = New System.Drawing.Size(72, 22)
        Me.txtEndEach3.TabIndex = 30
        Me.txtEndEach3.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtEndEach3.ThousandsSeparator = True
        '
        'txtEndEach2
        '
        Me.txtEndEach2.EnableNullValueInput = True
        Me.txtEndEach2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtEndEach2.Location = New System.Drawing.Point(247, 124)
        Me.txtEndEach2.Name = "txtEndEach2"
        Me.txtEndEach2.NullableValue = Nothing
        Me.txtEndEach2.Size = New System.Drawing.Size(72, 22)
        Me.txtEndEach2.TabIndex = 29
        Me.txtEndEach2.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndPercent
        '
        Me.txtEndPercent.EnableNullValueInput = True
        Me.txtEndPercent.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtEndPercent.Location = New System.Drawing.Point(263, 98)
        Me.txtEndPercent.Name = "txtEndPercent"
        Me.txtEndPercent.NullableValue = Nothing
        Me.txtEndPercent.Size = New System.Drawing.Size(54, 22)
        Me.txtEndPercent.TabIndex = 28
        Me.txtEndPercent.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtEndRemit
        '
        Me.txtEndRemit.EnableNullValueInput = True
        Me.txtEndRemit.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtEndRemit.Location = New System.Drawing.Point(184, 71)
        Me.txtEndRemit.Name = "txtEndRemit"
        Me.txtEndRemit.NullableValue = Nothing
        Me.txtEndRemit.Size = New System.Drawing.Size(134, 22)
        Me.txtEndRemit.TabIndex = 27
        Me.txtEndRemit.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOwnerPremRemit
        '
        Me.txtOwnerPremRemit.EnableNullValueInput = True
        Me.txtOwnerPremRemit.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtOwnerPremRemit.Location = New System.Drawing.Point(185, 44)
        Me.txtOwnerPremRemit.Name = "txtOwnerPremRemit"
        Me.txtOwnerPremRemit.NullableValue = Nothing
        Me.txtOwnerPremRemit.Size = New System.Drawing.Size(134, 22)
        Me.txtOwnerPremRemit.TabIndex = 26
        Me.txtOwnerPremRemit.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPremRemit
        '
        Me.txtPremRemit.EnableNullValueInput = True
        Me.txtPremRemit.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtPremRemit.Location = New System.Drawing.Point(184, 18)
        Me.txtPremRemit.Name = "txtPremRemit"
        Me.txtPremRemit.NullableValue = Nothing
        Me.txtPremRemit.Size = New System.Drawing.Size(134, 22)
        Me.txtPremRemit.TabIndex = 25
        Me.txtPremRemit.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label6.Location = New System.Drawing.Point(319, 20)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(164, 20)
        Me.Label6.TabIndex = 89
        Me.Label6.Text = "Simultaneous Issue Charge:"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label5.Location = New System.Drawing.Point(133, 153)
        Me.Label5.Name = "Label5"
        Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label5.Size = New System.Drawing.Size(115, 20)
        Me.Label5.TabIndex = 87
        Me.Label5.Text = "Endorsements @ $"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label4.Location = New System.Drawing.Point(133, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.Label4.Size = New System.Drawing.Size(115, 20)
        Me.Label4.TabIndex = 85
        Me.Label4.Text = "Endorsements @ $"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label3.Location = New System.Drawing.Point(29, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(154, 20)
        Me.Label3.TabIndex = 82
        Me.Label3.Text = "Endorsement Remittance:"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label2.Location = New System.Drawing.Point(31, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(153, 20)
        Me.Label2.TabIndex = 80
        Me.Label2.Text = "Owner Policy Remittance:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label1.Location = New System.Drawing.Point(41, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(143, 20)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Loan Policy Remittance:"
        '
        'chkUseSplitRates
        '
        Me.chkUseSplitRates.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkUseSplitRates.Location = New System.Drawing.Point(603, 18)
        Me.chkUseSplitRates.Name = "chkUseSplitRates"
        Me.chkUseSplitRates.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkUseSplitRates.Size = New System.Drawing.Size(106, 20)
        Me.chkUseSplitRates.TabIndex = 36
        Me.chkUseSplitRates.Text = "Use Split Rates"
        '
        'fraRemittanceOptions
        '
        Me.fraRemittanceOptions.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraRemittanceOptions.Controls.Add(Me._optRemitCalcOptions_2)
        Me.fraRemittanceOptions.Controls.Add(Me._optRemitCalcOptions_1)
        Me.fraRemittanceOptions.Controls.Add(Me._optRemitCalcOptions_0)
        Me.fraRemittanceOptions.Enabled = False
        Me.fraRemittanceOptions.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.fraRemittanceOptions.HeaderText = "Calculation Options"
        Me.fraRemittanceOptions.Location = New System.Drawing.Point(8, 196)
        Me.fraRemittanceOptions.Name = "fraRemittanceOptions"
        Me.fraRemittanceOptions.Padding = New System.Windows.Forms.Padding(0)
        Me.fraRemittanceOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraRemittanceOptions.Size = New System.Drawing.Size(346, 99)
        Me.fraRemittanceOptions.TabIndex = 77
        Me.fraRemittanceOptions.TabStop = False
        Me.fraRemittanceOptions.Text = "Calculation Options"
        '
        '_optRemitCalcOptions_2
        '
        Me._optRemitCalcOptions_2.BackColor = System.Drawing.Color.Transparent
        Me._optRemitCalcOptions_2.Enabled = False
        Me._optRemitCalcOptions_2.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me._optRemitCalcOptions_2.Location = New System.Drawing.Point(5, 73)
        Me._optRemitCalcOptions_2.Name = "_optRemitCalcOptions_2"
        Me._optRemitCalcOptions_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRemitCalcOptions_2.Size = New System.Drawing.Size(218, 20)
        Me._optRemitCalcOptions_2.TabIndex = 34
        Me._optRemitCalcOptions_2.Tag = "2"
        Me._optRemitCalcOptions_2.Text = "Use Risk Premiums X Remittance %"
        '
        '_optRemitCalcOptions_1
        '
        Me._optRemitCalcOptions_1.BackColor = System.Drawing.Color.Transparent
        Me._optRemitCalcOptions_1.Enabled = False
        Me._optRemitCalcOptions_1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me._optRemitCalcOptions_1.Location = New System.Drawing.Point(5, 48)
        Me._optRemitCalcOptions_1.Name = "_optRemitCalcOptions_1"
        Me._optRemitCalcOptions_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRemitCalcOptions_1.Size = New System.Drawing.Size(335, 20)
        Me._optRemitCalcOptions_1.TabIndex = 33
        Me._optRemitCalcOptions_1.Tag = "1"
        Me._optRemitCalcOptions_1.Text = "Use Premium Calculator but Loan Risk Premium times %"
        '
        '_optRemitCalcOptions_0
        '
        Me._optRemitCalcOptions_0.BackColor = System.Drawing.Color.Transparent
        Me._optRemitCalcOptions_0.Enabled = False
        Me._optRemitCalcOptions_0.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me._optRemitCalcOptions_0.Location = New System.Drawing.Point(5, 23)
        Me._optRemitCalcOptions_0.Name = "_optRemitCalcOptions_0"
        Me._optRemitCalcOptions_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRemitCalcOptions_0.Size = New System.Drawing.Size(264, 20)
        Me._optRemitCalcOptions_0.TabIndex = 32
        Me._optRemitCalcOptions_0.Tag = "0"
        Me._optRemitCalcOptions_0.Text = "Use Premium Calculator Remittance Results"
        '
        'chkEnforceBatchIDs
        '
        Me.chkEnforceBatchIDs.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkEnforceBatchIDs.Location = New System.Drawing.Point(44, 173)
        Me.chkEnforceBatchIDs.Name = "chkEnforceBatchIDs"
        Me.chkEnforceBatchIDs.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnforceBatchIDs.Size = New System.Drawing.Size(116, 20)
        Me.chkEnforceBatchIDs.TabIndex = 31
        Me.chkEnforceBatchIDs.Text = "Enforce Batch ID"
        '
        'lblRemittanceRateFileCaption
        '
        Me.lblRemittanceRateFileCaption.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblRemittanceRateFileCaption.Location = New System.Drawing.Point(357, 119)
        Me.lblRemittanceRateFileCaption.Name = "lblRemittanceRateFileCaption"
        Me.lblRemittanceRateFileCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRemittanceRateFileCaption.Size = New System.Drawing.Size(109, 20)
        Me.lblRemittanceRateFileCaption.TabIndex = 75
        Me.lblRemittanceRateFileCaption.Text = "Remittance Table:"
        '
        'lblPremiumRateFileCaption
        '
        Me.lblPremiumRateFileCaption.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblPremiumRateFileCaption.Location = New System.Drawing.Point(357, 48)
        Me.lblPremiumRateFileCaption.Name = "lblPremiumRateFileCaption"
        Me.lblPremiumRateFileCaption.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPremiumRateFileCaption.Size = New System.Drawing.Size(101, 20)
        Me.lblPremiumRateFileCaption.TabIndex = 74
        Me.lblPremiumRateFileCaption.Text = "Premiums Table:"
        '
        'lblEndorsementsAt
        '
        Me.lblEndorsementsAt.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblEndorsementsAt.Location = New System.Drawing.Point(158, 100)
        Me.lblEndorsementsAt.Name = "lblEndorsementsAt"
        Me.lblEndorsementsAt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEndorsementsAt.Size = New System.Drawing.Size(172, 20)
        Me.lblEndorsementsAt.TabIndex = 68
        Me.lblEndorsementsAt.Text = "Endorsements @                %"
        '
        'rpvEndorsements
        '
        Me.rpvEndorsements.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rpvEndorsements.Controls.Add(Me.RadLabel9)
        Me.rpvEndorsements.Controls.Add(Me.cmdSelectCopyFromEndorsements)
        Me.rpvEndorsements.Controls.Add(Me.EndorseGrid)
        Me.rpvEndorsements.ItemSize = New System.Drawing.SizeF(105.0!, 32.0!)
        Me.rpvEndorsements.Location = New System.Drawing.Point(10, 41)
        Me.rpvEndorsements.Name = "rpvEndorsements"
        Me.rpvEndorsements.Size = New System.Drawing.Size(924, 297)
        Me.rpvEndorsements.Text = "Endorsements"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(183, 256)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(564, 39)
        Me.RadLabel9.TabIndex = 69
        Me.RadLabel9.Text = "Check ""OP"" if endorsement is to the Owners Policy and premium is based upon percen" &
    "tage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "   of Owners Policy only.  Negative ""Remit On"" are %'s."
        '
        'cmdSelectCopyFromEndorsements
        '
        Me.cmdSelectCopyFromEndorsements.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdSelectCopyFromEndorsements.Location = New System.Drawing.Point(0, 252)
        Me.cmdSelectCopyFromEndorsements.Name = "cmdSelectCopyFromEndorsements"
        Me.cmdSelectCopyFromEndorsements.Size = New System.Drawing.Size(148, 45)
        Me.cmdSelectCopyFromEndorsements.TabIndex = 68
        Me.cmdSelectCopyFromEndorsements.Text = "Copy from ..."
        '
        'EndorseGrid
        '
        Me.EndorseGrid.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.EndorseGrid.Location = New System.Drawing.Point(-3, 4)
        '
        'EndorseGrid.MasterTemplate
        '
        Me.EndorseGrid.MasterTemplate.AllowColumnChooser = False
        Me.EndorseGrid.MasterTemplate.AllowColumnReorder = False
        Me.EndorseGrid.MasterTemplate.AllowColumnResize = False
        UwNameColumn.FieldName = "NAME"
        UwNameColumn.HeaderText = "Description"
        UwNameColumn.Name = "endorseName"
        UwNameColumn.Width = 200
        endorsePctColumn.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.None
        endorsePctColumn.FieldName = "PERCENT"
        endorsePctColumn.HeaderText = "% Pol"
        endorsePctColumn.Name = "endorsePct"
        endorsePctColumn.Width = 80
        endorseUWOwnerPolicyColumn.FieldName = "endorseUWOwnerPolicy"
        endorseUWOwnerPolicyColumn.HeaderText = "OP"
        endorseUWOwnerPolicyColumn.Name = "endorseUWOwnerPolicy"
        endorseAmountColumn.FieldName = "AMOUNT"
        endorseAmountColumn.HeaderText = "Charge"
        endorseAmountColumn.Name = "endorseAmount"
        endorseAmountColumn.Width = 80
        endorseRemitOnColumn.ExcelExportType = Telerik.WinControls.UI.Export.DisplayFormatType.None
        endorseRemitOnColumn.FieldName = "REMITON"
        endorseRemitOnColumn.HeaderText = "Remit On"
        endorseRemitOnColumn.Name = "endorseRemitOn"
        endorseRemitOnColumn.Width = 60
        endorsePrefixColumn.FieldName = "PREFIX"
        endorsePrefixColumn.HeaderText = "Prefix"
        endorsePrefixColumn.Name = "endorsePrefix"
        endorsePrefixColumn.Width = 70
        endorseIDColumn.FieldName = "ID"
        endorseIDColumn.HeaderText = "ID"
        endorseIDColumn.IsVisible = False
        endorseIDColumn.Name = "endorseID"
        endorseIDColumn.VisibleInColumnChooser = False
        endorseUWId.FieldName = "UWCODE"
        endorseUWId.HeaderText = "UWCode"
        endorseUWId.IsVisible = False
        endorseUWId.Name = "endorseUWId"
        endorseUWState.FieldName = "STATE"
        endorseUWState.HeaderText = "State"
        endorseUWState.IsVisible = False
        endorseUWState.Name = "endorseUWState"
        endorseUWStateArea.FieldName = "AREA"
        endorseUWStateArea.HeaderText = "Area"
        endorseUWStateArea.IsVisible = False
        endorseUWStateArea.Name = "endorseUWStateArea"
        endorseUWType.FieldName = "TYPE"
        endorseUWType.HeaderText = "Type"
        endorseUWType.IsVisible = False
        endorseUWType.Name = "endorseUWType"
        endorseDocFullName1.FieldName = "endorseDocFullName"
        endorseDocFullName1.HeaderText = "Document"
        endorseDocFullName1.Name = "endorseDocFullName"
        endorseDocFullName1.Width = 340
        endorseDocName.FieldName = "DOCNAME"
        endorseDocName.HeaderText = "shortDocName"
        endorseDocName.IsVisible = False
        endorseDocName.Name = "endorseDocName"
        endorseDocClass.FieldName = "DOCCLASS"
        endorseDocClass.HeaderText = "DocClass"
        endorseDocClass.IsVisible = False
        endorseDocClass.Name = "endorseDocClass"
        endorseDocSuffix.FieldName = "DOCSUFFIX"
        endorseDocSuffix.HeaderText = "DocSuffix"
        endorseDocSuffix.IsVisible = False
        endorseDocSuffix.Name = "endorseDocSuffix"
        endorseDocExists1.FieldName = "endorseDocExists"
        endorseDocExists1.HeaderText = ""
        endorseDocExists1.Name = "column1"
        endorseDocExists1.Width = 30
        Me.EndorseGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {UwNameColumn, endorsePctColumn, endorseUWOwnerPolicyColumn, endorseAmountColumn, endorseRemitOnColumn, endorsePrefixColumn, endorseIDColumn, endorseUWId, endorseUWState, endorseUWStateArea, endorseUWType, endorseDocFullName1, endorseDocName, endorseDocClass, endorseDocSuffix, endorseDocExists1})
        Me.EndorseGrid.MasterTemplate.EnableGrouping = False
        Me.EndorseGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.EndorseGrid.Name = "EndorseGrid"
        Me.EndorseGrid.Size = New System.Drawing.Size(930, 245)
        Me.EndorseGrid.TabIndex = 67
        Me.EndorseGrid.ThemeName = "ControlDefault"
        '
        'rpvInventory
        '
        Me.rpvInventory.Controls.Add(Me._fraUWInfo_2)
        Me.rpvInventory.ItemSize = New System.Drawing.SizeF(76.0!, 32.0!)
        Me.rpvInventory.Location = New System.Drawing.Point(10, 41)
        Me.rpvInventory.Name = "rpvInventory"
        Me.rpvInventory.Size = New System.Drawing.Size(924, 297)
        Me.rpvInventory.Text = "Inventory"
        '
        '_fraUWInfo_2
        '
        Me._fraUWInfo_2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._fraUWInfo_2.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me._fraUWInfo_2.Controls.Add(Me.txtNextOwnerPolicyNumber)
        Me._fraUWInfo_2.Controls.Add(Me.Label11)
        Me._fraUWInfo_2.Controls.Add(Me.txtNextLoanPolicyNumber)
        Me._fraUWInfo_2.Controls.Add(Me.Label8)
        Me._fraUWInfo_2.Controls.Add(Me.txtNextCommitmentNumber)
        Me._fraUWInfo_2.Controls.Add(Me.Label7)
        Me._fraUWInfo_2.Controls.Add(Me.chkEnforceLoanPolicyNumberRanges)
        Me._fraUWInfo_2.Controls.Add(Me.chkCommitmentAutoNumbering)
        Me._fraUWInfo_2.Controls.Add(Me.chkEnforceOwnerPolicyNumberRanges)
        Me._fraUWInfo_2.Dock = System.Windows.Forms.DockStyle.Fill
        Me._fraUWInfo_2.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._fraUWInfo_2.HeaderText = ""
        Me._fraUWInfo_2.Location = New System.Drawing.Point(0, 0)
        Me._fraUWInfo_2.Name = "_fraUWInfo_2"
        Me._fraUWInfo_2.Padding = New System.Windows.Forms.Padding(0)
        Me._fraUWInfo_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._fraUWInfo_2.RootElement.ControlBounds = New System.Drawing.Rectangle(0, 0, 200, 100)
        Me._fraUWInfo_2.Size = New System.Drawing.Size(924, 297)
        Me._fraUWInfo_2.TabIndex = 68
        Me._fraUWInfo_2.TabStop = False
        '
        'txtNextOwnerPolicyNumber
        '
        Me.txtNextOwnerPolicyNumber.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtNextOwnerPolicyNumber.Location = New System.Drawing.Point(189, 151)
        Me.txtNextOwnerPolicyNumber.Mask = "&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&"
        Me.txtNextOwnerPolicyNumber.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtNextOwnerPolicyNumber.Name = "txtNextOwnerPolicyNumber"
        Me.txtNextOwnerPolicyNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNextOwnerPolicyNumber.Size = New System.Drawing.Size(156, 22)
        Me.txtNextOwnerPolicyNumber.TabIndex = 67
        Me.txtNextOwnerPolicyNumber.TabStop = False
        Me.txtNextOwnerPolicyNumber.Text = "                                        "
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label11.Location = New System.Drawing.Point(51, 151)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(136, 20)
        Me.Label11.TabIndex = 66
        Me.Label11.Text = "Owner Policy Number:"
        '
        'txtNextLoanPolicyNumber
        '
        Me.txtNextLoanPolicyNumber.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtNextLoanPolicyNumber.Location = New System.Drawing.Point(188, 93)
        Me.txtNextLoanPolicyNumber.Mask = "&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&&"
        Me.txtNextLoanPolicyNumber.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtNextLoanPolicyNumber.Name = "txtNextLoanPolicyNumber"
        Me.txtNextLoanPolicyNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNextLoanPolicyNumber.Size = New System.Drawing.Size(156, 22)
        Me.txtNextLoanPolicyNumber.TabIndex = 58
        Me.txtNextLoanPolicyNumber.TabStop = False
        Me.txtNextLoanPolicyNumber.Text = "                                        "
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label8.Location = New System.Drawing.Point(58, 94)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(126, 20)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "Loan Policy Number:"
        '
        'txtNextCommitmentNumber
        '
        Me.txtNextCommitmentNumber.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.txtNextCommitmentNumber.Location = New System.Drawing.Point(186, 37)
        Me.txtNextCommitmentNumber.Mask = "&&&&&&&&&&&&&&&&&&&&"
        Me.txtNextCommitmentNumber.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtNextCommitmentNumber.Name = "txtNextCommitmentNumber"
        Me.txtNextCommitmentNumber.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtNextCommitmentNumber.Size = New System.Drawing.Size(156, 22)
        Me.txtNextCommitmentNumber.TabIndex = 56
        Me.txtNextCommitmentNumber.TabStop = False
        Me.txtNextCommitmentNumber.Text = "                    "
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.Label7.Location = New System.Drawing.Point(19, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(167, 20)
        Me.Label7.TabIndex = 55
        Me.Label7.Text = "Next Commitment Number:"
        '
        'chkEnforceLoanPolicyNumberRanges
        '
        Me.chkEnforceLoanPolicyNumberRanges.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkEnforceLoanPolicyNumberRanges.Location = New System.Drawing.Point(5, 70)
        Me.chkEnforceLoanPolicyNumberRanges.Name = "chkEnforceLoanPolicyNumberRanges"
        Me.chkEnforceLoanPolicyNumberRanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnforceLoanPolicyNumberRanges.Size = New System.Drawing.Size(240, 20)
        Me.chkEnforceLoanPolicyNumberRanges.TabIndex = 41
        Me.chkEnforceLoanPolicyNumberRanges.Text = "Enforce Loan Policy Number Checking"
        '
        'chkCommitmentAutoNumbering
        '
        Me.chkCommitmentAutoNumbering.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkCommitmentAutoNumbering.Location = New System.Drawing.Point(5, 15)
        Me.chkCommitmentAutoNumbering.Name = "chkCommitmentAutoNumbering"
        Me.chkCommitmentAutoNumbering.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkCommitmentAutoNumbering.Size = New System.Drawing.Size(216, 20)
        Me.chkCommitmentAutoNumbering.TabIndex = 39
        Me.chkCommitmentAutoNumbering.Text = "Automatic Commitment Numbers"
        '
        'chkEnforceOwnerPolicyNumberRanges
        '
        Me.chkEnforceOwnerPolicyNumberRanges.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.chkEnforceOwnerPolicyNumberRanges.Location = New System.Drawing.Point(5, 128)
        Me.chkEnforceOwnerPolicyNumberRanges.Name = "chkEnforceOwnerPolicyNumberRanges"
        Me.chkEnforceOwnerPolicyNumberRanges.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkEnforceOwnerPolicyNumberRanges.Size = New System.Drawing.Size(250, 20)
        Me.chkEnforceOwnerPolicyNumberRanges.TabIndex = 48
        Me.chkEnforceOwnerPolicyNumberRanges.Text = "Enforce Owner Policy Number Checking"
        '
        'cmdApply
        '
        Me.cmdApply.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdApply.Location = New System.Drawing.Point(829, 695)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(88, 30)
        Me.cmdApply.TabIndex = 68
        Me.cmdApply.Text = "&Apply"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdClose.Location = New System.Drawing.Point(737, 695)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(85, 30)
        Me.cmdClose.TabIndex = 67
        Me.cmdClose.Text = "&Close"
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold)
        Me.cmdOk.Location = New System.Drawing.Point(651, 695)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(79, 30)
        Me.cmdOk.TabIndex = 66
        Me.cmdOk.Text = "&Ok"
        '
        'frmUWMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(945, 728)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.ssTab)
        Me.Controls.Add(Me.cmbUWStates)
        Me.Controls.Add(Me.cmbUWStateAreas)
        Me.Controls.Add(Me.fraUnderwriters)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(20, 78)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUWMaintenance"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Underwriter Add, Change and Delete"
        CType(Me.chkMakeRemittanceCheckToUW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmailAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUWStates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbUWStateAreas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraUnderwriters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraUnderwriters.ResumeLayout(False)
        Me.fraUnderwriters.PerformLayout()
        CType(Me.lblState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmailAddr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancelAdd, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmdCancelAdd.ResumeLayout(False)
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOKAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdBrowseDocsPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWDocsPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWPhone2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWPhone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWAddr1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWAgentNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWZIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWAddr2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddArea, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUWCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstUWNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAddState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboUWStateAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraAreasOfOperation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraAreasOfOperation.ResumeLayout(False)
        CType(Me.lstUWStateAreas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraStatesOfOperation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraStatesOfOperation.ResumeLayout(False)
        CType(Me.lstUWStates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssTab.ResumeLayout(False)
        Me.rpvRemittance.ResumeLayout(False)
        CType(Me._fraUWInfo_0, System.ComponentModel.ISupportInitialize).EndInit()
        Me._fraUWInfo_0.ResumeLayout(False)
        Me._fraUWInfo_0.PerformLayout()
        CType(Me.lblRemittanceRateFileMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPremiumRateFileMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdImportRates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSIAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndEach3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndEach2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerPremRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPremRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseSplitRates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraRemittanceOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRemittanceOptions.ResumeLayout(False)
        Me.fraRemittanceOptions.PerformLayout()
        CType(Me._optRemitCalcOptions_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optRemitCalcOptions_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optRemitCalcOptions_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnforceBatchIDs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittanceRateFileCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPremiumRateFileCaption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndorsementsAt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rpvEndorsements.ResumeLayout(False)
        Me.rpvEndorsements.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSelectCopyFromEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndorseGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EndorseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rpvInventory.ResumeLayout(False)
        CType(Me._fraUWInfo_2, System.ComponentModel.ISupportInitialize).EndInit()
        Me._fraUWInfo_2.ResumeLayout(False)
        Me._fraUWInfo_2.PerformLayout()
        CType(Me.txtNextOwnerPolicyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextLoanPolicyNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNextCommitmentNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnforceLoanPolicyNumberRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCommitmentAutoNumbering, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkEnforceOwnerPolicyNumberRanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdApply, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region

End Class
