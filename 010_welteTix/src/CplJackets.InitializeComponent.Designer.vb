Partial Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewMaskBoxColumn1 As Telerik.WinControls.UI.GridViewMaskBoxColumn = New Telerik.WinControls.UI.GridViewMaskBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CplJackets))
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor3 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn4 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor4 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn5 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn9 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor5 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxPRIBETORGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPolicyTypesPRIBETOR = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPolicyTypesPRIBETORLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyTypesPRIBETOR = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBranchesPRIBETOR = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyTypesPRIBETORLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPRIBETOREndorsementGridView = New Telerik.WinControls.UI.RadGridView()
        Me.waitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement7 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrdersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.uxGetCplJacket = New Telerik.WinControls.UI.RadButton()
        Me.uxCommitmentRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCplRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxPendingCompletedGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPendingGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPendingGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxPendingWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxCompletedGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCompletedGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxCompletedWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement4 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGarbeTixGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsGarbeTixWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement5 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxCaticPolicyGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCoverageAmountCatic = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxPropertyTypesCaticDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCoverageTypesCaticDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPolicyTypesCaticDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFirstNationalGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCplPolicyTypesFirstNationalDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBranchesFirstNationalDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBranchesFirstNationalLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplPolicyTypesFirstNationalLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCaticCplGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCPLTypesCaticDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxWestcorGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.ckWCUseCPLAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxWCCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCplTypesWestcorDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCplTypesWestcorLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInvestorsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxInvestorCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInvestorUseCPL = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxCoverageAmountInvestors = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxProductSuffixInvestors = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxProductsInvestors = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxIssuingOffice = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSettlementProvider = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAlliantGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSellers = New Telerik.WinControls.UI.RadCheckedDropDownList()
        Me.uxSellersLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyersLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyers = New Telerik.WinControls.UI.RadCheckedDropDownList()
        Me.uxCPLJacketTypesAlliant = New Telerik.WinControls.UI.RadDropDownList()
        Me.rdLoading = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement6 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.lblCPLType = New Telerik.WinControls.UI.RadLabel()
        Me.ddlLenderClause = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblLenderClause = New Telerik.WinControls.UI.RadLabel()
        Me.uxSignatory = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.ckUseCPLAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.lblSignatory = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttorneys = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblAttorney = New Telerik.WinControls.UI.RadLabel()
        Me.uxOffices = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblOffice = New Telerik.WinControls.UI.RadLabel()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.s = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxJacketsPRIBETORGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadDropDownList3 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadDropDownList2 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxPRIBETORGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPRIBETORGroupBox.SuspendLayout()
        CType(Me.uxPolicyTypesPRIBETOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyTypesPRIBETORLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypesPRIBETOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchesPRIBETOR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypesPRIBETORLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPRIBETOREndorsementGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPRIBETOREndorsementGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPRIBETOREndorsementGridView.SuspendLayout()
        CType(Me.waitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGroupBox.SuspendLayout()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGridView.SuspendLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGridView.SuspendLayout()
        CType(Me.uxDocumentsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCommitmentRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPendingCompletedGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPendingCompletedGroupBox.SuspendLayout()
        CType(Me.uxPendingGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPendingGroupBox.SuspendLayout()
        CType(Me.uxPendingGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPendingGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPendingGridView.SuspendLayout()
        CType(Me.uxPendingWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompletedGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCompletedGroupBox.SuspendLayout()
        CType(Me.uxCompletedGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompletedGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCompletedGridView.SuspendLayout()
        CType(Me.uxCompletedWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxDocumentsGarbeTixGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGarbeTixGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGarbeTixGridView.SuspendLayout()
        CType(Me.uxDocumentsGarbeTixWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCaticPolicyGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCaticPolicyGroupBox.SuspendLayout()
        CType(Me.uxCoverageAmountCatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypesCaticDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCoverageTypesCaticDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPolicyTypesCaticDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNationalGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFirstNationalGroupBox.SuspendLayout()
        CType(Me.uxCplPolicyTypesFirstNationalDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchesFirstNationalDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchesFirstNationalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplPolicyTypesFirstNationalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCaticCplGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCaticCplGroupBox.SuspendLayout()
        CType(Me.uxCPLTypesCaticDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWestcorGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxWestcorGroupBox.SuspendLayout()
        CType(Me.ckWCUseCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWCCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplTypesWestcorDropdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplTypesWestcorLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxInvestorsGroupBox.SuspendLayout()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCoverageAmountInvestors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductSuffixInvestors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductsInvestors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIssuingOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSettlementProvider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAlliantGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAlliantGroupBox.SuspendLayout()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellersLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyersLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLJacketTypesAlliant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdLoading, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCPLType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ddlLenderClause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLenderClause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSignatory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignatory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttorneys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsPRIBETORGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxJacketsPRIBETORGroupBox.SuspendLayout()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        'uxControlPanel
        Me.uxControlPanel.Controls.Add(Me.uxPRIBETORGroupBox)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.uxDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxRefreshOrders)
        Me.uxControlPanel.Controls.Add(Me.uxGetCplJacket)
        Me.uxControlPanel.Controls.Add(Me.uxCommitmentRadioButton)
        Me.uxControlPanel.Controls.Add(Me.uxJacketsRadioButton)
        Me.uxControlPanel.Controls.Add(Me.uxCplRadioButton)
        Me.uxControlPanel.Controls.Add(Me.uxPendingCompletedGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxCaticPolicyGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxFirstNationalGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxCaticCplGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxWestcorGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxInvestorsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxAlliantGroupBox)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(771, 607)
        Me.uxControlPanel.TabIndex = 0
        'uxPRIBETORGroupBox
        Me.uxPRIBETORGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxPolicyTypesPRIBETOR)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxPolicyTypesPRIBETORLabel)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxPropertyTypesPRIBETOR)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxBranchesPRIBETOR)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.RadLabel5)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxPropertyTypesPRIBETORLabel)
        Me.uxPRIBETORGroupBox.Controls.Add(Me.uxPRIBETOREndorsementGridView)
        Me.uxPRIBETORGroupBox.HeaderText = ""
        Me.uxPRIBETORGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxPRIBETORGroupBox.Name = "uxPRIBETORGroupBox"
        Me.uxPRIBETORGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxPRIBETORGroupBox.TabIndex = 23
        Me.uxPRIBETORGroupBox.Visible = False
        'uxPolicyTypesPRIBETOR
        Me.uxPolicyTypesPRIBETOR.AutoScroll = True
        Me.uxPolicyTypesPRIBETOR.DropDownAnimationEnabled = True
        Me.uxPolicyTypesPRIBETOR.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPolicyTypesPRIBETOR.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPolicyTypesPRIBETOR.Location = New System.Drawing.Point(98, 33)
        Me.uxPolicyTypesPRIBETOR.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPolicyTypesPRIBETOR.Name = "uxPolicyTypesPRIBETOR"
        Me.uxPolicyTypesPRIBETOR.Size = New System.Drawing.Size(301, 23)
        Me.uxPolicyTypesPRIBETOR.TabIndex = 39
        Me.uxPolicyTypesPRIBETOR.Visible = False
        'uxPolicyTypesPRIBETORLabel
        Me.uxPolicyTypesPRIBETORLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPolicyTypesPRIBETORLabel.Location = New System.Drawing.Point(20, 32)
        Me.uxPolicyTypesPRIBETORLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPolicyTypesPRIBETORLabel.Name = "uxPolicyTypesPRIBETORLabel"
        Me.uxPolicyTypesPRIBETORLabel.Size = New System.Drawing.Size(78, 21)
        Me.uxPolicyTypesPRIBETORLabel.TabIndex = 40
        Me.uxPolicyTypesPRIBETORLabel.Text = "Policy Type:"
        Me.uxPolicyTypesPRIBETORLabel.Visible = False
        'uxPropertyTypesPRIBETOR
        Me.uxPropertyTypesPRIBETOR.AutoScroll = True
        Me.uxPropertyTypesPRIBETOR.DropDownAnimationEnabled = True
        Me.uxPropertyTypesPRIBETOR.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyTypesPRIBETOR.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyTypesPRIBETOR.Location = New System.Drawing.Point(98, 32)
        Me.uxPropertyTypesPRIBETOR.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypesPRIBETOR.Name = "uxPropertyTypesPRIBETOR"
        Me.uxPropertyTypesPRIBETOR.Size = New System.Drawing.Size(301, 23)
        Me.uxPropertyTypesPRIBETOR.TabIndex = 11
        'uxBranchesPRIBETOR
        Me.uxBranchesPRIBETOR.AutoScroll = True
        Me.uxBranchesPRIBETOR.DropDownAnimationEnabled = True
        Me.uxBranchesPRIBETOR.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchesPRIBETOR.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranchesPRIBETOR.Location = New System.Drawing.Point(98, 11)
        Me.uxBranchesPRIBETOR.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBranchesPRIBETOR.Name = "uxBranchesPRIBETOR"
        Me.uxBranchesPRIBETOR.Size = New System.Drawing.Size(301, 23)
        Me.uxBranchesPRIBETOR.TabIndex = 10
        Me.uxBranchesPRIBETOR.Visible = False
        'RadLabel5
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(35, 11)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel5.TabIndex = 1
        Me.RadLabel5.Text = "Branches:"
        Me.RadLabel5.Visible = False
        'uxPropertyTypesPRIBETORLabel
        Me.uxPropertyTypesPRIBETORLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyTypesPRIBETORLabel.Location = New System.Drawing.Point(4, 33)
        Me.uxPropertyTypesPRIBETORLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypesPRIBETORLabel.Name = "uxPropertyTypesPRIBETORLabel"
        Me.uxPropertyTypesPRIBETORLabel.Size = New System.Drawing.Size(95, 21)
        Me.uxPropertyTypesPRIBETORLabel.TabIndex = 36
        Me.uxPropertyTypesPRIBETORLabel.Text = "Property Type:"
        'uxPRIBETOREndorsementGridView
        Me.uxPRIBETOREndorsementGridView.AutoSizeRows = True
        Me.uxPRIBETOREndorsementGridView.Controls.Add(Me.waitingBar)
        Me.uxPRIBETOREndorsementGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPRIBETOREndorsementGridView.Location = New System.Drawing.Point(8, 60)
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AllowRowResize = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.MaxWidth = 25
        GridViewCheckBoxColumn1.MinWidth = 25
        GridViewCheckBoxColumn1.Name = "CheckBox"
        GridViewCheckBoxColumn1.Width = 25
        GridViewTextBoxColumn1.FieldName = "EndorsementCategoryName"
        GridViewTextBoxColumn1.HeaderText = "Endorsement Name"
        GridViewTextBoxColumn1.Name = "EndorsementCategoryName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 342
        GridViewMaskBoxColumn1.FieldName = "EndorsementCategoryAmount"
        GridViewMaskBoxColumn1.HeaderText = "Amount"
        GridViewMaskBoxColumn1.Mask = "n2"
        GridViewMaskBoxColumn1.MaxWidth = 100
        GridViewMaskBoxColumn1.MinWidth = 100
        GridViewMaskBoxColumn1.Name = "EndorsementAmount"
        GridViewMaskBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewMaskBoxColumn1.Width = 100
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewMaskBoxColumn1})
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.EnableGrouping = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxPRIBETOREndorsementGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxPRIBETOREndorsementGridView.Name = "uxPRIBETOREndorsementGridView"
        Me.uxPRIBETOREndorsementGridView.Size = New System.Drawing.Size(466, 114)
        Me.uxPRIBETOREndorsementGridView.TabIndex = 41
        Me.uxPRIBETOREndorsementGridView.Visible = False
        'waitingBar
        Me.waitingBar.BackColor = System.Drawing.Color.Transparent
        Me.waitingBar.Location = New System.Drawing.Point(192, 30)
        Me.waitingBar.Name = "waitingBar"
        Me.waitingBar.Size = New System.Drawing.Size(70, 70)
        Me.waitingBar.TabIndex = 25
        Me.waitingBar.Text = "RadWaitingBar1"
        Me.waitingBar.Visible = False
        Me.waitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement7)
        Me.waitingBar.WaitingSpeed = 50
        Me.waitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        'DotsRingWaitingBarIndicatorElement7
        Me.DotsRingWaitingBarIndicatorElement7.Name = "DotsRingWaitingBarIndicatorElement7"
        'PictureBox1
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        'btnCredentials
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = CType(resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(528, 213)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 15
        Me.btnCredentials.TabStop = False
        'uxDocumentsGroupBox
        Me.uxDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox3)
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox4)
        Me.uxDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGroupBox.HeaderText = ""
        Me.uxDocumentsGroupBox.Location = New System.Drawing.Point(3, 258)
        Me.uxDocumentsGroupBox.Name = "uxDocumentsGroupBox"
        Me.uxDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.uxDocumentsGroupBox.Size = New System.Drawing.Size(764, 341)
        Me.uxDocumentsGroupBox.TabIndex = 22
        'RadGroupBox3
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(5, 2)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(754, 120)
        Me.RadGroupBox3.TabIndex = 21
        Me.RadGroupBox3.Text = "Orders"
        'uxOrdersGridView
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Controls.Add(Me.uxOrdersWaitingBar)
        Me.uxOrdersGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "PolicyNumber"
        GridViewTextBoxColumn2.HeaderText = "Policy Number"
        GridViewTextBoxColumn2.Name = "PolicyNumber"
        GridViewTextBoxColumn2.Width = 260
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Date Created"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn3.FieldName = "CreatedBy"
        GridViewTextBoxColumn3.HeaderText = "Ordered By"
        GridViewTextBoxColumn3.Name = "OrderedBy"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 132
        GridViewTextBoxColumn4.FieldName = "CPLorJacket"
        GridViewTextBoxColumn4.HeaderText = "Order Type"
        GridViewTextBoxColumn4.MaxWidth = 110
        GridViewTextBoxColumn4.MinWidth = 110
        GridViewTextBoxColumn4.Name = "OrderType"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 110
        GridViewCommandColumn1.DefaultText = "Void"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.MaxWidth = 85
        GridViewCommandColumn1.MinWidth = 85
        GridViewCommandColumn1.Name = "Void"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 85
        GridViewCommandColumn2.DefaultText = "Revise"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.MaxWidth = 70
        GridViewCommandColumn2.MinWidth = 70
        GridViewCommandColumn2.Name = "Revise"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 70
        GridViewCommandColumn3.DefaultText = "Resubmit"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.IsVisible = False
        GridViewCommandColumn3.MaxWidth = 85
        GridViewCommandColumn3.MinWidth = 85
        GridViewCommandColumn3.Name = "Resubmit"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 85
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Image = Global.welteTix.My.Resources.Resources.xml
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.MaxWidth = 50
        GridViewCommandColumn4.MinWidth = 50
        GridViewCommandColumn4.Name = "xml"
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn2, GridViewDateTimeColumn1, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewCommandColumn1, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(744, 95)
        Me.uxOrdersGridView.TabIndex = 22
        'uxOrdersWaitingBar
        Me.uxOrdersWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxOrdersWaitingBar.Location = New System.Drawing.Point(328, 33)
        Me.uxOrdersWaitingBar.Name = "uxOrdersWaitingBar"
        Me.uxOrdersWaitingBar.ShowText = True
        Me.uxOrdersWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxOrdersWaitingBar.TabIndex = 57
        Me.uxOrdersWaitingBar.Visible = False
        Me.uxOrdersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxOrdersWaitingBar.WaitingSpeed = 50
        Me.uxOrdersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxOrdersWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxOrdersWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxOrdersWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        'DotsRingWaitingBarIndicatorElement3
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        'RadGroupBox4
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(5, 124)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(754, 212)
        Me.RadGroupBox4.TabIndex = 18
        Me.RadGroupBox4.Text = "Documents"
        'uxDocumentsGridView
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.uxDocumentsWaitingBar)
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.uxDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "DocumentName"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.Name = "DocumentName"
        GridViewTextBoxColumn5.Width = 326
        GridViewDateTimeColumn2.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Saved Date"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "CreatedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn6.FieldName = "DocType"
        GridViewTextBoxColumn6.HeaderText = "Document Type"
        GridViewTextBoxColumn6.MaxWidth = 120
        GridViewTextBoxColumn6.MinWidth = 120
        GridViewTextBoxColumn6.Name = "DocType"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 120
        GridViewTextBoxColumn7.FieldName = "FileSize"
        GridViewTextBoxColumn7.HeaderText = "Size"
        GridViewTextBoxColumn7.MaxWidth = 80
        GridViewTextBoxColumn7.MinWidth = 80
        GridViewTextBoxColumn7.Name = "Size"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.Width = 80
        GridViewCommandColumn5.AllowResize = False
        GridViewCommandColumn5.DefaultText = "View"
        GridViewCommandColumn5.EnableExpressionEditor = False
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.MaxWidth = 60
        GridViewCommandColumn5.MinWidth = 60
        GridViewCommandColumn5.Name = "View"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        GridViewCommandColumn6.AllowResize = False
        GridViewCommandColumn6.DefaultText = "Save"
        GridViewCommandColumn6.EnableExpressionEditor = False
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.MaxWidth = 40
        GridViewCommandColumn6.MinWidth = 40
        GridViewCommandColumn6.Name = "Save"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn5, GridViewDateTimeColumn2, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn5, GridViewCommandColumn6})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(744, 193)
        Me.uxDocumentsGridView.TabIndex = 19
        'uxDocumentsWaitingBar
        Me.uxDocumentsWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxDocumentsWaitingBar.Location = New System.Drawing.Point(328, 78)
        Me.uxDocumentsWaitingBar.Name = "uxDocumentsWaitingBar"
        Me.uxDocumentsWaitingBar.ShowText = True
        Me.uxDocumentsWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxDocumentsWaitingBar.TabIndex = 57
        Me.uxDocumentsWaitingBar.Visible = False
        Me.uxDocumentsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxDocumentsWaitingBar.WaitingSpeed = 50
        Me.uxDocumentsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxDocumentsWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxDocumentsWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxDocumentsWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        'DotsRingWaitingBarIndicatorElement1
        Me.DotsRingWaitingBarIndicatorElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        Me.DotsRingWaitingBarIndicatorElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.UseCompatibleTextRendering = False
        'uxRefreshOrders
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = CType(resources.GetObject("uxRefreshOrders.Image"), System.Drawing.Image)
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(565, 213)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 16
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        'uxGetCplJacket
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(606, 213)
        Me.uxGetCplJacket.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetCplJacket.Name = "uxGetCplJacket"
        Me.uxGetCplJacket.Size = New System.Drawing.Size(135, 34)
        Me.uxGetCplJacket.TabIndex = 17
        Me.uxGetCplJacket.Text = "Get Cpl"
        'uxCommitmentRadioButton
        Me.uxCommitmentRadioButton.AutoSize = False
        Me.uxCommitmentRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCommitmentRadioButton.Location = New System.Drawing.Point(531, 1)
        Me.uxCommitmentRadioButton.Name = "uxCommitmentRadioButton"
        Me.uxCommitmentRadioButton.Size = New System.Drawing.Size(153, 21)
        Me.uxCommitmentRadioButton.TabIndex = 3
        Me.uxCommitmentRadioButton.TabStop = False
        Me.uxCommitmentRadioButton.Text = "Commitment"
        Me.uxCommitmentRadioButton.Visible = False
        'uxJacketsRadioButton
        Me.uxJacketsRadioButton.AutoSize = False
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(418, 1)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(111, 21)
        Me.uxJacketsRadioButton.TabIndex = 2
        Me.uxJacketsRadioButton.TabStop = False
        Me.uxJacketsRadioButton.Text = "Jackets"
        'uxCplRadioButton
        Me.uxCplRadioButton.AutoSize = False
        Me.uxCplRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplRadioButton.Location = New System.Drawing.Point(326, 1)
        Me.uxCplRadioButton.Name = "uxCplRadioButton"
        Me.uxCplRadioButton.Size = New System.Drawing.Size(84, 21)
        Me.uxCplRadioButton.TabIndex = 1
        Me.uxCplRadioButton.TabStop = False
        Me.uxCplRadioButton.Text = "CPLs"
        'uxPendingCompletedGroupBox
        Me.uxPendingCompletedGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxPendingCompletedGroupBox.Controls.Add(Me.uxPendingGroupBox)
        Me.uxPendingCompletedGroupBox.Controls.Add(Me.uxCompletedGroupBox)
        Me.uxPendingCompletedGroupBox.Controls.Add(Me.RadGroupBox1)
        Me.uxPendingCompletedGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPendingCompletedGroupBox.HeaderText = ""
        Me.uxPendingCompletedGroupBox.Location = New System.Drawing.Point(3, 258)
        Me.uxPendingCompletedGroupBox.Name = "uxPendingCompletedGroupBox"
        Me.uxPendingCompletedGroupBox.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.uxPendingCompletedGroupBox.Size = New System.Drawing.Size(764, 341)
        Me.uxPendingCompletedGroupBox.TabIndex = 20
        'uxPendingGroupBox
        Me.uxPendingGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxPendingGroupBox.Controls.Add(Me.uxPendingGridView)
        Me.uxPendingGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPendingGroupBox.HeaderText = "Pending Orders"
        Me.uxPendingGroupBox.Location = New System.Drawing.Point(5, 2)
        Me.uxPendingGroupBox.Name = "uxPendingGroupBox"
        Me.uxPendingGroupBox.Size = New System.Drawing.Size(673, 111)
        Me.uxPendingGroupBox.TabIndex = 21
        Me.uxPendingGroupBox.Text = "Pending Orders"
        'uxPendingGridView
        Me.uxPendingGridView.AutoSizeRows = True
        Me.uxPendingGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxPendingGridView.Controls.Add(Me.uxPendingWaitingBar)
        Me.uxPendingGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxPendingGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPendingGridView.ForeColor = System.Drawing.Color.Black
        Me.uxPendingGridView.HideSelection = True
        Me.uxPendingGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxPendingGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxPendingGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.uxPendingGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxPendingGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxPendingGridView.MasterTemplate.AllowRowResize = False
        Me.uxPendingGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxPendingGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "TransactionExternalRef"
        GridViewTextBoxColumn8.HeaderText = "Reference Number"
        GridViewTextBoxColumn8.Name = "RefNo"
        GridViewTextBoxColumn8.Width = 394
        GridViewDateTimeColumn3.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn3.HeaderText = "Saved Date"
        GridViewDateTimeColumn3.MaxWidth = 160
        GridViewDateTimeColumn3.MinWidth = 160
        GridViewDateTimeColumn3.Name = "CreatedDateTime"
        GridViewDateTimeColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn3.Width = 160
        GridViewTextBoxColumn9.FieldName = "OrderType"
        GridViewTextBoxColumn9.HeaderText = "Order Type"
        GridViewTextBoxColumn9.MaxWidth = 110
        GridViewTextBoxColumn9.MinWidth = 110
        GridViewTextBoxColumn9.Name = "OrderType"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 110
        Me.uxPendingGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn8, GridViewDateTimeColumn3, GridViewTextBoxColumn9})
        Me.uxPendingGridView.MasterTemplate.EnableGrouping = False
        Me.uxPendingGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor3.PropertyName = "column1"
        Me.uxPendingGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor3})
        Me.uxPendingGridView.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxPendingGridView.Name = "uxPendingGridView"
        Me.uxPendingGridView.ReadOnly = True
        Me.uxPendingGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxPendingGridView.RootElement.AutoSize = False
        Me.uxPendingGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxPendingGridView.ShowGroupPanel = False
        Me.uxPendingGridView.Size = New System.Drawing.Size(663, 89)
        Me.uxPendingGridView.TabIndex = 22
        'uxPendingWaitingBar
        Me.uxPendingWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxPendingWaitingBar.Location = New System.Drawing.Point(306, 30)
        Me.uxPendingWaitingBar.Name = "uxPendingWaitingBar"
        Me.uxPendingWaitingBar.ShowText = True
        Me.uxPendingWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxPendingWaitingBar.TabIndex = 57
        Me.uxPendingWaitingBar.Visible = False
        Me.uxPendingWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxPendingWaitingBar.WaitingSpeed = 50
        Me.uxPendingWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxPendingWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxPendingWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxPendingWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        'DotsRingWaitingBarIndicatorElement2
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        'uxCompletedGroupBox
        Me.uxCompletedGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxCompletedGroupBox.Controls.Add(Me.uxCompletedGridView)
        Me.uxCompletedGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompletedGroupBox.HeaderText = "Completed Orders"
        Me.uxCompletedGroupBox.Location = New System.Drawing.Point(5, 111)
        Me.uxCompletedGroupBox.Name = "uxCompletedGroupBox"
        Me.uxCompletedGroupBox.Size = New System.Drawing.Size(673, 111)
        Me.uxCompletedGroupBox.TabIndex = 23
        Me.uxCompletedGroupBox.Text = "Completed Orders"
        'uxCompletedGridView
        Me.uxCompletedGridView.AutoSizeRows = True
        Me.uxCompletedGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxCompletedGridView.Controls.Add(Me.uxCompletedWaitingBar)
        Me.uxCompletedGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxCompletedGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompletedGridView.ForeColor = System.Drawing.Color.Black
        Me.uxCompletedGridView.HideSelection = True
        Me.uxCompletedGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxCompletedGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxCompletedGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.uxCompletedGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxCompletedGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxCompletedGridView.MasterTemplate.AllowRowResize = False
        Me.uxCompletedGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxCompletedGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn10.EnableExpressionEditor = False
        GridViewTextBoxColumn10.FieldName = "TransactionExternalRef"
        GridViewTextBoxColumn10.HeaderText = "Reference Number"
        GridViewTextBoxColumn10.Name = "RefNo"
        GridViewTextBoxColumn10.Width = 310
        GridViewDateTimeColumn4.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn4.HeaderText = "Saved Date"
        GridViewDateTimeColumn4.MaxWidth = 160
        GridViewDateTimeColumn4.MinWidth = 160
        GridViewDateTimeColumn4.Name = "CreatedDateTime"
        GridViewDateTimeColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn4.Width = 160
        GridViewTextBoxColumn11.FieldName = "OrderType"
        GridViewTextBoxColumn11.HeaderText = "Order Type"
        GridViewTextBoxColumn11.MaxWidth = 110
        GridViewTextBoxColumn11.MinWidth = 110
        GridViewTextBoxColumn11.Name = "OrderType"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn11.Width = 110
        GridViewCommandColumn7.DefaultText = "Documents"
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.MaxWidth = 85
        GridViewCommandColumn7.MinWidth = 85
        GridViewCommandColumn7.Name = "Documents"
        GridViewCommandColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn7.UseDefaultText = True
        GridViewCommandColumn7.Width = 85
        Me.uxCompletedGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn10, GridViewDateTimeColumn4, GridViewTextBoxColumn11, GridViewCommandColumn7})
        Me.uxCompletedGridView.MasterTemplate.EnableGrouping = False
        Me.uxCompletedGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor4.PropertyName = "column1"
        Me.uxCompletedGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor4})
        Me.uxCompletedGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxCompletedGridView.Name = "uxCompletedGridView"
        Me.uxCompletedGridView.ReadOnly = True
        Me.uxCompletedGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxCompletedGridView.RootElement.AutoSize = False
        Me.uxCompletedGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxCompletedGridView.ShowGroupPanel = False
        Me.uxCompletedGridView.Size = New System.Drawing.Size(663, 89)
        Me.uxCompletedGridView.TabIndex = 24
        'uxCompletedWaitingBar
        Me.uxCompletedWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxCompletedWaitingBar.Location = New System.Drawing.Point(306, 31)
        Me.uxCompletedWaitingBar.Name = "uxCompletedWaitingBar"
        Me.uxCompletedWaitingBar.ShowText = True
        Me.uxCompletedWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxCompletedWaitingBar.TabIndex = 57
        Me.uxCompletedWaitingBar.Visible = False
        Me.uxCompletedWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement4)
        Me.uxCompletedWaitingBar.WaitingSpeed = 50
        Me.uxCompletedWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxCompletedWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxCompletedWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxCompletedWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        'DotsRingWaitingBarIndicatorElement4
        Me.DotsRingWaitingBarIndicatorElement4.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement4.Name = "DotsRingWaitingBarIndicatorElement4"
        Me.DotsRingWaitingBarIndicatorElement4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement4.UseCompatibleTextRendering = False
        'RadGroupBox1
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxDocumentsGarbeTixGridView)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Documents"
        Me.RadGroupBox1.Location = New System.Drawing.Point(5, 220)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(673, 119)
        Me.RadGroupBox1.TabIndex = 25
        Me.RadGroupBox1.Text = "Documents"
        'uxDocumentsGarbeTixGridView
        Me.uxDocumentsGarbeTixGridView.AutoSizeRows = True
        Me.uxDocumentsGarbeTixGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGarbeTixGridView.Controls.Add(Me.uxDocumentsGarbeTixWaitingBar)
        Me.uxDocumentsGarbeTixGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGarbeTixGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGarbeTixGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGarbeTixGridView.HideSelection = True
        Me.uxDocumentsGarbeTixGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGarbeTixGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocumentsGarbeTixGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn12.EnableExpressionEditor = False
        GridViewTextBoxColumn12.FieldName = "DocumentName"
        GridViewTextBoxColumn12.HeaderText = "Document Name"
        GridViewTextBoxColumn12.Name = "DocumentName"
        GridViewTextBoxColumn12.Width = 270
        GridViewDateTimeColumn5.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn5.HeaderText = "Saved Date"
        GridViewDateTimeColumn5.MaxWidth = 160
        GridViewDateTimeColumn5.MinWidth = 160
        GridViewDateTimeColumn5.Name = "CreatedDateTime"
        GridViewDateTimeColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn5.Width = 160
        GridViewTextBoxColumn13.FieldName = "DocType"
        GridViewTextBoxColumn13.HeaderText = "Document Type"
        GridViewTextBoxColumn13.MaxWidth = 110
        GridViewTextBoxColumn13.MinWidth = 110
        GridViewTextBoxColumn13.Name = "DocType"
        GridViewTextBoxColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn13.Width = 110
        GridViewTextBoxColumn14.FieldName = "FileSize"
        GridViewTextBoxColumn14.HeaderText = "Size"
        GridViewTextBoxColumn14.MaxWidth = 85
        GridViewTextBoxColumn14.MinWidth = 85
        GridViewTextBoxColumn14.Name = "Size"
        GridViewTextBoxColumn14.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn14.Width = 85
        GridViewCommandColumn8.AllowResize = False
        GridViewCommandColumn8.DefaultText = "View"
        GridViewCommandColumn8.EnableExpressionEditor = False
        GridViewCommandColumn8.HeaderText = ""
        GridViewCommandColumn8.MaxWidth = 40
        GridViewCommandColumn8.MinWidth = 40
        GridViewCommandColumn8.Name = "View"
        GridViewCommandColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn8.UseDefaultText = True
        GridViewCommandColumn8.Width = 40
        GridViewCommandColumn9.AllowResize = False
        GridViewCommandColumn9.DefaultText = "Save"
        GridViewCommandColumn9.EnableExpressionEditor = False
        GridViewCommandColumn9.HeaderText = ""
        GridViewCommandColumn9.IsVisible = False
        GridViewCommandColumn9.MaxWidth = 40
        GridViewCommandColumn9.MinWidth = 40
        GridViewCommandColumn9.Name = "Save"
        GridViewCommandColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn9.UseDefaultText = True
        GridViewCommandColumn9.Width = 40
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn12, GridViewDateTimeColumn5, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewCommandColumn8, GridViewCommandColumn9})
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor5.PropertyName = "column1"
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor5})
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.uxDocumentsGarbeTixGridView.Name = "uxDocumentsGarbeTixGridView"
        Me.uxDocumentsGarbeTixGridView.ReadOnly = True
        Me.uxDocumentsGarbeTixGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGarbeTixGridView.RootElement.AutoSize = False
        Me.uxDocumentsGarbeTixGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGarbeTixGridView.ShowGroupPanel = False
        Me.uxDocumentsGarbeTixGridView.Size = New System.Drawing.Size(663, 97)
        Me.uxDocumentsGarbeTixGridView.TabIndex = 26
        'uxDocumentsGarbeTixWaitingBar
        Me.uxDocumentsGarbeTixWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxDocumentsGarbeTixWaitingBar.Location = New System.Drawing.Point(304, 34)
        Me.uxDocumentsGarbeTixWaitingBar.Name = "uxDocumentsGarbeTixWaitingBar"
        Me.uxDocumentsGarbeTixWaitingBar.ShowText = True
        Me.uxDocumentsGarbeTixWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxDocumentsGarbeTixWaitingBar.TabIndex = 57
        Me.uxDocumentsGarbeTixWaitingBar.Visible = False
        Me.uxDocumentsGarbeTixWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement5)
        Me.uxDocumentsGarbeTixWaitingBar.WaitingSpeed = 50
        Me.uxDocumentsGarbeTixWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxDocumentsGarbeTixWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxDocumentsGarbeTixWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxDocumentsGarbeTixWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        'DotsRingWaitingBarIndicatorElement5
        Me.DotsRingWaitingBarIndicatorElement5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.Name = "DotsRingWaitingBarIndicatorElement5"
        Me.DotsRingWaitingBarIndicatorElement5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.UseCompatibleTextRendering = False
        'uxCaticPolicyGroupBox
        Me.uxCaticPolicyGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.uxCoverageAmountCatic)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.uxPropertyTypesCaticDropDown)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.uxCoverageTypesCaticDropDown)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.uxPolicyTypesCaticDropDown)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.RadLabel3)
        Me.uxCaticPolicyGroupBox.Controls.Add(Me.RadLabel4)
        Me.uxCaticPolicyGroupBox.HeaderText = ""
        Me.uxCaticPolicyGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxCaticPolicyGroupBox.Name = "uxCaticPolicyGroupBox"
        Me.uxCaticPolicyGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxCaticPolicyGroupBox.TabIndex = 3
        'uxCoverageAmountCatic
        Me.uxCoverageAmountCatic.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCoverageAmountCatic.Location = New System.Drawing.Point(107, 72)
        Me.uxCoverageAmountCatic.Mask = "N0"
        Me.uxCoverageAmountCatic.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.uxCoverageAmountCatic.Name = "uxCoverageAmountCatic"
        Me.uxCoverageAmountCatic.NullText = " "
        Me.uxCoverageAmountCatic.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uxCoverageAmountCatic.Size = New System.Drawing.Size(63, 23)
        Me.uxCoverageAmountCatic.TabIndex = 11
        Me.uxCoverageAmountCatic.TabStop = False
        Me.uxCoverageAmountCatic.Text = "0"
        Me.uxCoverageAmountCatic.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxCoverageAmountCatic.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        'uxPropertyTypesCaticDropDown
        Me.uxPropertyTypesCaticDropDown.AutoScroll = True
        Me.uxPropertyTypesCaticDropDown.DropDownAnimationEnabled = True
        Me.uxPropertyTypesCaticDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyTypesCaticDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyTypesCaticDropDown.Location = New System.Drawing.Point(107, 49)
        Me.uxPropertyTypesCaticDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypesCaticDropDown.Name = "uxPropertyTypesCaticDropDown"
        Me.uxPropertyTypesCaticDropDown.Size = New System.Drawing.Size(313, 23)
        Me.uxPropertyTypesCaticDropDown.TabIndex = 9
        'uxCoverageTypesCaticDropDown
        Me.uxCoverageTypesCaticDropDown.AutoScroll = True
        Me.uxCoverageTypesCaticDropDown.DropDownAnimationEnabled = True
        Me.uxCoverageTypesCaticDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCoverageTypesCaticDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCoverageTypesCaticDropDown.Location = New System.Drawing.Point(107, 26)
        Me.uxCoverageTypesCaticDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCoverageTypesCaticDropDown.Name = "uxCoverageTypesCaticDropDown"
        Me.uxCoverageTypesCaticDropDown.Size = New System.Drawing.Size(313, 23)
        Me.uxCoverageTypesCaticDropDown.TabIndex = 7
        'uxPolicyTypesCaticDropDown
        Me.uxPolicyTypesCaticDropDown.AutoScroll = True
        Me.uxPolicyTypesCaticDropDown.DropDownAnimationEnabled = True
        Me.uxPolicyTypesCaticDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPolicyTypesCaticDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPolicyTypesCaticDropDown.Location = New System.Drawing.Point(107, 3)
        Me.uxPolicyTypesCaticDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPolicyTypesCaticDropDown.Name = "uxPolicyTypesCaticDropDown"
        Me.uxPolicyTypesCaticDropDown.Size = New System.Drawing.Size(313, 23)
        Me.uxPolicyTypesCaticDropDown.TabIndex = 5
        'RadLabel1
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(25, 4)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(84, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Policy Types:"
        'RadLabel2
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(41, 74)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(67, 21)
        Me.RadLabel2.TabIndex = 10
        Me.RadLabel2.Text = "Coverage:"
        'RadLabel3
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(3, 28)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(106, 21)
        Me.RadLabel3.TabIndex = 6
        Me.RadLabel3.Text = "Coverage Types:"
        'RadLabel4
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(9, 51)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(100, 21)
        Me.RadLabel4.TabIndex = 8
        Me.RadLabel4.Text = "Property Types:"
        'uxFirstNationalGroupBox
        Me.uxFirstNationalGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxFirstNationalGroupBox.Controls.Add(Me.uxCplPolicyTypesFirstNationalDropDown)
        Me.uxFirstNationalGroupBox.Controls.Add(Me.uxBranchesFirstNationalDropDown)
        Me.uxFirstNationalGroupBox.Controls.Add(Me.uxBranchesFirstNationalLabel)
        Me.uxFirstNationalGroupBox.Controls.Add(Me.uxCplPolicyTypesFirstNationalLabel)
        Me.uxFirstNationalGroupBox.HeaderText = ""
        Me.uxFirstNationalGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxFirstNationalGroupBox.Name = "uxFirstNationalGroupBox"
        Me.uxFirstNationalGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxFirstNationalGroupBox.TabIndex = 9
        'uxCplPolicyTypesFirstNationalDropDown
        Me.uxCplPolicyTypesFirstNationalDropDown.AutoScroll = True
        Me.uxCplPolicyTypesFirstNationalDropDown.DropDownAnimationEnabled = True
        Me.uxCplPolicyTypesFirstNationalDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplPolicyTypesFirstNationalDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplPolicyTypesFirstNationalDropDown.Location = New System.Drawing.Point(69, 40)
        Me.uxCplPolicyTypesFirstNationalDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplPolicyTypesFirstNationalDropDown.Name = "uxCplPolicyTypesFirstNationalDropDown"
        Me.uxCplPolicyTypesFirstNationalDropDown.Size = New System.Drawing.Size(329, 23)
        Me.uxCplPolicyTypesFirstNationalDropDown.TabIndex = 11
        'uxBranchesFirstNationalDropDown
        Me.uxBranchesFirstNationalDropDown.AutoScroll = True
        Me.uxBranchesFirstNationalDropDown.DropDownAnimationEnabled = True
        Me.uxBranchesFirstNationalDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchesFirstNationalDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranchesFirstNationalDropDown.Location = New System.Drawing.Point(69, 11)
        Me.uxBranchesFirstNationalDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBranchesFirstNationalDropDown.Name = "uxBranchesFirstNationalDropDown"
        Me.uxBranchesFirstNationalDropDown.Size = New System.Drawing.Size(329, 23)
        Me.uxBranchesFirstNationalDropDown.TabIndex = 10
        'uxBranchesFirstNationalLabel
        Me.uxBranchesFirstNationalLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBranchesFirstNationalLabel.Location = New System.Drawing.Point(6, 11)
        Me.uxBranchesFirstNationalLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBranchesFirstNationalLabel.Name = "uxBranchesFirstNationalLabel"
        Me.uxBranchesFirstNationalLabel.Size = New System.Drawing.Size(64, 21)
        Me.uxBranchesFirstNationalLabel.TabIndex = 1
        Me.uxBranchesFirstNationalLabel.Text = "Branches:"
        'uxCplPolicyTypesFirstNationalLabel
        Me.uxCplPolicyTypesFirstNationalLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCplPolicyTypesFirstNationalLabel.Location = New System.Drawing.Point(25, 41)
        Me.uxCplPolicyTypesFirstNationalLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplPolicyTypesFirstNationalLabel.Name = "uxCplPolicyTypesFirstNationalLabel"
        Me.uxCplPolicyTypesFirstNationalLabel.Size = New System.Drawing.Size(45, 21)
        Me.uxCplPolicyTypesFirstNationalLabel.TabIndex = 36
        Me.uxCplPolicyTypesFirstNationalLabel.Text = "Types:"
        'uxCaticCplGroupBox
        Me.uxCaticCplGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxCaticCplGroupBox.Controls.Add(Me.uxCPLTypesCaticDropDown)
        Me.uxCaticCplGroupBox.Controls.Add(Me.RadLabel7)
        Me.uxCaticCplGroupBox.HeaderText = ""
        Me.uxCaticCplGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxCaticCplGroupBox.Name = "uxCaticCplGroupBox"
        Me.uxCaticCplGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxCaticCplGroupBox.TabIndex = 12
        'uxCPLTypesCaticDropDown
        Me.uxCPLTypesCaticDropDown.AutoScroll = True
        Me.uxCPLTypesCaticDropDown.DropDownAnimationEnabled = True
        Me.uxCPLTypesCaticDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCPLTypesCaticDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCPLTypesCaticDropDown.Location = New System.Drawing.Point(3, 28)
        Me.uxCPLTypesCaticDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCPLTypesCaticDropDown.Name = "uxCPLTypesCaticDropDown"
        Me.uxCPLTypesCaticDropDown.Size = New System.Drawing.Size(395, 23)
        Me.uxCPLTypesCaticDropDown.TabIndex = 13
        'RadLabel7
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(3, 7)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(71, 21)
        Me.RadLabel7.TabIndex = 36
        Me.RadLabel7.Text = "CPL Types:"
        'uxWestcorGroupBox
        Me.uxWestcorGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxWestcorGroupBox.Controls.Add(Me.ckWCUseCPLAddress)
        Me.uxWestcorGroupBox.Controls.Add(Me.uxWCCPLAddress)
        Me.uxWestcorGroupBox.Controls.Add(Me.uxCplTypesWestcorDropdown)
        Me.uxWestcorGroupBox.Controls.Add(Me.uxCplTypesWestcorLabel)
        Me.uxWestcorGroupBox.HeaderText = ""
        Me.uxWestcorGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxWestcorGroupBox.Name = "uxWestcorGroupBox"
        Me.uxWestcorGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxWestcorGroupBox.TabIndex = 21
        'ckWCUseCPLAddress
        Me.ckWCUseCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.ckWCUseCPLAddress.Location = New System.Drawing.Point(4, 60)
        Me.ckWCUseCPLAddress.Name = "ckWCUseCPLAddress"
        Me.ckWCUseCPLAddress.Size = New System.Drawing.Size(117, 20)
        Me.ckWCUseCPLAddress.TabIndex = 26
        Me.ckWCUseCPLAddress.Text = "Use CPL Address"
        'uxWCCPLAddress
        Me.uxWCCPLAddress.Location = New System.Drawing.Point(127, 59)
        Me.uxWCCPLAddress.Multiline = True
        Me.uxWCCPLAddress.Name = "uxWCCPLAddress"
        Me.uxWCCPLAddress.ReadOnly = True
        Me.uxWCCPLAddress.RootElement.StretchVertically = True
        Me.uxWCCPLAddress.Size = New System.Drawing.Size(275, 44)
        Me.uxWCCPLAddress.TabIndex = 27
        'uxCplTypesWestcorDropdown
        Me.uxCplTypesWestcorDropdown.AutoScroll = True
        Me.uxCplTypesWestcorDropdown.DropDownAnimationEnabled = True
        Me.uxCplTypesWestcorDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplTypesWestcorDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplTypesWestcorDropdown.Location = New System.Drawing.Point(3, 28)
        Me.uxCplTypesWestcorDropdown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplTypesWestcorDropdown.Name = "uxCplTypesWestcorDropdown"
        Me.uxCplTypesWestcorDropdown.Size = New System.Drawing.Size(395, 23)
        Me.uxCplTypesWestcorDropdown.TabIndex = 12
        'uxCplTypesWestcorLabel
        Me.uxCplTypesWestcorLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCplTypesWestcorLabel.Location = New System.Drawing.Point(3, 7)
        Me.uxCplTypesWestcorLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplTypesWestcorLabel.Name = "uxCplTypesWestcorLabel"
        Me.uxCplTypesWestcorLabel.Size = New System.Drawing.Size(71, 21)
        Me.uxCplTypesWestcorLabel.TabIndex = 11
        Me.uxCplTypesWestcorLabel.Text = "CPL Types:"
        'uxInvestorsGroupBox
        Me.uxInvestorsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxInvestorCPLAddress)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxInvestorUseCPL)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxCoverageAmountInvestors)
        Me.uxInvestorsGroupBox.Controls.Add(Me.RadLabel11)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxProductSuffixInvestors)
        Me.uxInvestorsGroupBox.Controls.Add(Me.RadLabel14)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxProductsInvestors)
        Me.uxInvestorsGroupBox.Controls.Add(Me.RadLabel6)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxIssuingOffice)
        Me.uxInvestorsGroupBox.Controls.Add(Me.RadLabel12)
        Me.uxInvestorsGroupBox.Controls.Add(Me.uxSettlementProvider)
        Me.uxInvestorsGroupBox.Controls.Add(Me.RadLabel13)
        Me.uxInvestorsGroupBox.HeaderText = ""
        Me.uxInvestorsGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxInvestorsGroupBox.Name = "uxInvestorsGroupBox"
        Me.uxInvestorsGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxInvestorsGroupBox.TabIndex = 24
        Me.uxInvestorsGroupBox.Visible = False
        'uxInvestorCPLAddress
        Me.uxInvestorCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInvestorCPLAddress.Location = New System.Drawing.Point(130, 104)
        Me.uxInvestorCPLAddress.Name = "uxInvestorCPLAddress"
        Me.uxInvestorCPLAddress.Size = New System.Drawing.Size(283, 22)
        Me.uxInvestorCPLAddress.TabIndex = 46
        'uxInvestorUseCPL
        Me.uxInvestorUseCPL.BackColor = System.Drawing.Color.Transparent
        Me.uxInvestorUseCPL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInvestorUseCPL.Location = New System.Drawing.Point(8, 105)
        Me.uxInvestorUseCPL.Name = "uxInvestorUseCPL"
        Me.uxInvestorUseCPL.Size = New System.Drawing.Size(120, 21)
        Me.uxInvestorUseCPL.TabIndex = 45
        Me.uxInvestorUseCPL.Text = "Use CPL Address"
        'uxCoverageAmountInvestors
        Me.uxCoverageAmountInvestors.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCoverageAmountInvestors.Location = New System.Drawing.Point(285, 79)
        Me.uxCoverageAmountInvestors.Mask = "N0"
        Me.uxCoverageAmountInvestors.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.uxCoverageAmountInvestors.Name = "uxCoverageAmountInvestors"
        Me.uxCoverageAmountInvestors.NullText = " "
        Me.uxCoverageAmountInvestors.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.uxCoverageAmountInvestors.Size = New System.Drawing.Size(63, 23)
        Me.uxCoverageAmountInvestors.TabIndex = 44
        Me.uxCoverageAmountInvestors.TabStop = False
        Me.uxCoverageAmountInvestors.Text = "0"
        Me.uxCoverageAmountInvestors.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxCoverageAmountInvestors.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        'RadLabel11
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(219, 81)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(67, 21)
        Me.RadLabel11.TabIndex = 43
        Me.RadLabel11.Text = "Coverage:"
        'uxProductSuffixInvestors
        Me.uxProductSuffixInvestors.AutoScroll = True
        Me.uxProductSuffixInvestors.DropDownAnimationEnabled = True
        Me.uxProductSuffixInvestors.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductSuffixInvestors.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Text = "A"
        RadListDataItem2.Text = "B"
        RadListDataItem3.Text = "C"
        RadListDataItem4.Text = "D"
        RadListDataItem5.Text = "E"
        RadListDataItem6.Text = "F"
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem1)
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem2)
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem3)
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem4)
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem5)
        Me.uxProductSuffixInvestors.Items.Add(RadListDataItem6)
        Me.uxProductSuffixInvestors.Location = New System.Drawing.Point(130, 79)
        Me.uxProductSuffixInvestors.Margin = New System.Windows.Forms.Padding(1)
        Me.uxProductSuffixInvestors.Name = "uxProductSuffixInvestors"
        Me.uxProductSuffixInvestors.Size = New System.Drawing.Size(47, 23)
        Me.uxProductSuffixInvestors.TabIndex = 41
        'RadLabel14
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(40, 80)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(94, 21)
        Me.RadLabel14.TabIndex = 42
        Me.RadLabel14.Text = "Product Suffix:"
        'uxProductsInvestors
        Me.uxProductsInvestors.AutoScroll = True
        Me.uxProductsInvestors.DropDownAnimationEnabled = True
        Me.uxProductsInvestors.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductsInvestors.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxProductsInvestors.Location = New System.Drawing.Point(130, 54)
        Me.uxProductsInvestors.Margin = New System.Windows.Forms.Padding(1)
        Me.uxProductsInvestors.Name = "uxProductsInvestors"
        Me.uxProductsInvestors.Size = New System.Drawing.Size(284, 23)
        Me.uxProductsInvestors.TabIndex = 39
        'RadLabel6
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(68, 56)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel6.TabIndex = 40
        Me.RadLabel6.Text = "Products:"
        'uxIssuingOffice
        Me.uxIssuingOffice.AutoScroll = True
        Me.uxIssuingOffice.DropDownAnimationEnabled = True
        Me.uxIssuingOffice.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxIssuingOffice.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIssuingOffice.Location = New System.Drawing.Point(130, 29)
        Me.uxIssuingOffice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxIssuingOffice.Name = "uxIssuingOffice"
        Me.uxIssuingOffice.Size = New System.Drawing.Size(284, 23)
        Me.uxIssuingOffice.TabIndex = 38
        'RadLabel12
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(41, 31)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel12.TabIndex = 37
        Me.RadLabel12.Text = "Issuing Office:"
        'uxSettlementProvider
        Me.uxSettlementProvider.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxSettlementProvider.AutoScroll = True
        Me.uxSettlementProvider.DropDownAnimationEnabled = True
        Me.uxSettlementProvider.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSettlementProvider.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSettlementProvider.Location = New System.Drawing.Point(130, 4)
        Me.uxSettlementProvider.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSettlementProvider.Name = "uxSettlementProvider"
        Me.uxSettlementProvider.Size = New System.Drawing.Size(284, 23)
        Me.uxSettlementProvider.TabIndex = 10
        'RadLabel13
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(5, 4)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(130, 21)
        Me.RadLabel13.TabIndex = 1
        Me.RadLabel13.Text = "Settlement Provider:"
        'uxAlliantGroupBox
        Me.uxAlliantGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAlliantGroupBox.Controls.Add(Me.uxSellers)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxSellersLabel)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxBuyersLabel)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxBuyers)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxCPLJacketTypesAlliant)
        Me.uxAlliantGroupBox.Controls.Add(Me.rdLoading)
        Me.uxAlliantGroupBox.Controls.Add(Me.lblCPLType)
        Me.uxAlliantGroupBox.Controls.Add(Me.ddlLenderClause)
        Me.uxAlliantGroupBox.Controls.Add(Me.lblLenderClause)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxSignatory)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxCPLAddress)
        Me.uxAlliantGroupBox.Controls.Add(Me.ckUseCPLAddress)
        Me.uxAlliantGroupBox.Controls.Add(Me.lblSignatory)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxAttorneys)
        Me.uxAlliantGroupBox.Controls.Add(Me.lblAttorney)
        Me.uxAlliantGroupBox.Controls.Add(Me.uxOffices)
        Me.uxAlliantGroupBox.Controls.Add(Me.lblOffice)
        Me.uxAlliantGroupBox.HeaderText = ""
        Me.uxAlliantGroupBox.Location = New System.Drawing.Point(258, 28)
        Me.uxAlliantGroupBox.Name = "uxAlliantGroupBox"
        Me.uxAlliantGroupBox.Size = New System.Drawing.Size(484, 179)
        Me.uxAlliantGroupBox.TabIndex = 0
        'uxSellers
        Me.uxSellers.DropDownAnimationEnabled = True
        Me.uxSellers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellers.Location = New System.Drawing.Point(293, 129)
        Me.uxSellers.Name = "uxSellers"
        Me.uxSellers.Size = New System.Drawing.Size(181, 20)
        Me.uxSellers.TabIndex = 53
        Me.uxSellers.Visible = False
        'uxSellersLabel
        Me.uxSellersLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellersLabel.Location = New System.Drawing.Point(245, 128)
        Me.uxSellersLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellersLabel.Name = "uxSellersLabel"
        Me.uxSellersLabel.Size = New System.Drawing.Size(49, 21)
        Me.uxSellersLabel.TabIndex = 54
        Me.uxSellersLabel.Text = "Sellers:"
        Me.uxSellersLabel.Visible = False
        'uxBuyersLabel
        Me.uxBuyersLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyersLabel.Location = New System.Drawing.Point(5, 129)
        Me.uxBuyersLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyersLabel.Name = "uxBuyersLabel"
        Me.uxBuyersLabel.Size = New System.Drawing.Size(50, 21)
        Me.uxBuyersLabel.TabIndex = 52
        Me.uxBuyersLabel.Text = "Buyers:"
        Me.uxBuyersLabel.Visible = False
        'uxBuyers
        Me.uxBuyers.DropDownAnimationEnabled = True
        Me.uxBuyers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyers.Location = New System.Drawing.Point(55, 129)
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.Size = New System.Drawing.Size(185, 20)
        Me.uxBuyers.TabIndex = 51
        Me.uxBuyers.Visible = False
        'uxCPLJacketTypesAlliant
        Me.uxCPLJacketTypesAlliant.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCPLJacketTypesAlliant.AutoScroll = True
        Me.uxCPLJacketTypesAlliant.DropDownAnimationEnabled = True
        Me.uxCPLJacketTypesAlliant.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCPLJacketTypesAlliant.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCPLJacketTypesAlliant.Location = New System.Drawing.Point(353, 3)
        Me.uxCPLJacketTypesAlliant.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCPLJacketTypesAlliant.Name = "uxCPLJacketTypesAlliant"
        Me.uxCPLJacketTypesAlliant.Size = New System.Drawing.Size(121, 23)
        Me.uxCPLJacketTypesAlliant.TabIndex = 50
        'rdLoading
        Me.rdLoading.BackColor = System.Drawing.Color.Transparent
        Me.rdLoading.Location = New System.Drawing.Point(245, 53)
        Me.rdLoading.Name = "rdLoading"
        Me.rdLoading.Size = New System.Drawing.Size(70, 70)
        Me.rdLoading.TabIndex = 1
        Me.rdLoading.Text = "RadWaitingBar1"
        Me.rdLoading.Visible = False
        Me.rdLoading.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement6)
        Me.rdLoading.WaitingSpeed = 50
        Me.rdLoading.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        'DotsRingWaitingBarIndicatorElement6
        Me.DotsRingWaitingBarIndicatorElement6.Name = "DotsRingWaitingBarIndicatorElement6"
        'lblCPLType
        Me.lblCPLType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblCPLType.Location = New System.Drawing.Point(317, 4)
        Me.lblCPLType.Margin = New System.Windows.Forms.Padding(1)
        Me.lblCPLType.Name = "lblCPLType"
        Me.lblCPLType.Size = New System.Drawing.Size(39, 21)
        Me.lblCPLType.TabIndex = 49
        Me.lblCPLType.Text = "Type:"
        'ddlLenderClause
        Me.ddlLenderClause.AutoScroll = True
        Me.ddlLenderClause.DropDownAnimationEnabled = True
        Me.ddlLenderClause.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ddlLenderClause.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ddlLenderClause.Location = New System.Drawing.Point(100, 104)
        Me.ddlLenderClause.Margin = New System.Windows.Forms.Padding(1)
        Me.ddlLenderClause.Name = "ddlLenderClause"
        Me.ddlLenderClause.Size = New System.Drawing.Size(374, 23)
        Me.ddlLenderClause.TabIndex = 48
        'lblLenderClause
        Me.lblLenderClause.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblLenderClause.Location = New System.Drawing.Point(6, 106)
        Me.lblLenderClause.Margin = New System.Windows.Forms.Padding(1)
        Me.lblLenderClause.Name = "lblLenderClause"
        Me.lblLenderClause.Size = New System.Drawing.Size(95, 21)
        Me.lblLenderClause.TabIndex = 47
        Me.lblLenderClause.Text = "Lender Clause:"
        'uxSignatory
        Me.uxSignatory.AutoScroll = True
        Me.uxSignatory.DropDownAnimationEnabled = True
        Me.uxSignatory.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSignatory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSignatory.Location = New System.Drawing.Point(73, 54)
        Me.uxSignatory.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSignatory.Name = "uxSignatory"
        Me.uxSignatory.Size = New System.Drawing.Size(401, 23)
        Me.uxSignatory.TabIndex = 46
        'uxCPLAddress
        Me.uxCPLAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCPLAddress.Location = New System.Drawing.Point(73, 79)
        Me.uxCPLAddress.Name = "uxCPLAddress"
        Me.uxCPLAddress.ReadOnly = True
        Me.uxCPLAddress.Size = New System.Drawing.Size(353, 23)
        Me.uxCPLAddress.TabIndex = 44
        'ckUseCPLAddress
        Me.ckUseCPLAddress.BackColor = System.Drawing.Color.Transparent
        Me.ckUseCPLAddress.Location = New System.Drawing.Point(7, 57)
        Me.ckUseCPLAddress.Name = "ckUseCPLAddress"
        Me.ckUseCPLAddress.Size = New System.Drawing.Size(104, 18)
        Me.ckUseCPLAddress.TabIndex = 43
        Me.ckUseCPLAddress.Text = "Use CPL Address"
        'lblSignatory
        Me.lblSignatory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblSignatory.Location = New System.Drawing.Point(4, 56)
        Me.lblSignatory.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSignatory.Name = "lblSignatory"
        Me.lblSignatory.Size = New System.Drawing.Size(68, 21)
        Me.lblSignatory.TabIndex = 45
        Me.lblSignatory.Text = "Signatory:"
        'uxAttorneys
        Me.uxAttorneys.AutoScroll = True
        Me.uxAttorneys.DropDownAnimationEnabled = True
        Me.uxAttorneys.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxAttorneys.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttorneys.Location = New System.Drawing.Point(73, 29)
        Me.uxAttorneys.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttorneys.Name = "uxAttorneys"
        Me.uxAttorneys.Size = New System.Drawing.Size(401, 23)
        Me.uxAttorneys.TabIndex = 42
        'lblAttorney
        Me.lblAttorney.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblAttorney.Location = New System.Drawing.Point(3, 32)
        Me.lblAttorney.Margin = New System.Windows.Forms.Padding(1)
        Me.lblAttorney.Name = "lblAttorney"
        Me.lblAttorney.Size = New System.Drawing.Size(68, 21)
        Me.lblAttorney.TabIndex = 41
        Me.lblAttorney.Text = "Attorneys:"
        'uxOffices
        Me.uxOffices.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxOffices.AutoScroll = True
        Me.uxOffices.DropDownAnimationEnabled = True
        Me.uxOffices.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOffices.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOffices.Location = New System.Drawing.Point(56, 4)
        Me.uxOffices.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOffices.Name = "uxOffices"
        Me.uxOffices.Size = New System.Drawing.Size(257, 23)
        Me.uxOffices.TabIndex = 40
        'lblOffice
        Me.lblOffice.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblOffice.Location = New System.Drawing.Point(3, 4)
        Me.lblOffice.Margin = New System.Windows.Forms.Padding(1)
        Me.lblOffice.Name = "lblOffice"
        Me.lblOffice.Size = New System.Drawing.Size(52, 21)
        Me.lblOffice.TabIndex = 39
        Me.lblOffice.Text = "Offices:"
        'RadStatusStrip1
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.s, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 607)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(771, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 62
        'uxUserLabel
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        Me.uxUserLabel.UseCompatibleTextRendering = False
        'uxUser
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
        'CommandBarSeparator1
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        's
        Me.s.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s.Name = "s"
        Me.RadStatusStrip1.SetSpring(Me.s, False)
        Me.s.Text = "Docs In Cloud:"
        Me.s.TextWrap = True
        Me.s.UseCompatibleTextRendering = False
        'uxDocsInCloud
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        Me.uxDocsInCloud.UseCompatibleTextRendering = False
        'uxPartnerLoginSep
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        'uxPartnerLoginLabel
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        Me.uxPartnerLoginLabel.UseCompatibleTextRendering = False
        'uxPartnerLogin
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        'RadLabelElement1
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        'ImageList1
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        'OpenFileDialog1
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        'uxJacketsPRIBETORGroupBox
        Me.uxJacketsPRIBETORGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadDropDownList3)
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadLabel10)
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadDropDownList1)
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadDropDownList2)
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadLabel8)
        Me.uxJacketsPRIBETORGroupBox.Controls.Add(Me.RadLabel9)
        Me.uxJacketsPRIBETORGroupBox.HeaderText = ""
        Me.uxJacketsPRIBETORGroupBox.Location = New System.Drawing.Point(131, 253)
        Me.uxJacketsPRIBETORGroupBox.Name = "uxJacketsPRIBETORGroupBox"
        Me.uxJacketsPRIBETORGroupBox.Size = New System.Drawing.Size(425, 90)
        Me.uxJacketsPRIBETORGroupBox.TabIndex = 63
        Me.uxJacketsPRIBETORGroupBox.Visible = False
        'RadDropDownList3
        Me.RadDropDownList3.AutoScroll = True
        Me.RadDropDownList3.DropDownAnimationEnabled = True
        Me.RadDropDownList3.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.RadDropDownList3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList3.Location = New System.Drawing.Point(97, 11)
        Me.RadDropDownList3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadDropDownList3.Name = "RadDropDownList3"
        Me.RadDropDownList3.Size = New System.Drawing.Size(302, 23)
        Me.RadDropDownList3.TabIndex = 38
        'RadLabel10
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(15, 12)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(84, 21)
        Me.RadLabel10.TabIndex = 37
        Me.RadLabel10.Text = "Policy Types:"
        'RadDropDownList1
        Me.RadDropDownList1.AutoScroll = True
        Me.RadDropDownList1.DropDownAnimationEnabled = True
        Me.RadDropDownList1.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(98, 61)
        Me.RadDropDownList1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(301, 23)
        Me.RadDropDownList1.TabIndex = 11
        'RadDropDownList2
        Me.RadDropDownList2.AutoScroll = True
        Me.RadDropDownList2.DropDownAnimationEnabled = True
        Me.RadDropDownList2.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.RadDropDownList2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList2.Location = New System.Drawing.Point(98, 36)
        Me.RadDropDownList2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadDropDownList2.Name = "RadDropDownList2"
        Me.RadDropDownList2.Size = New System.Drawing.Size(301, 23)
        Me.RadDropDownList2.TabIndex = 10
        'RadLabel8
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(33, 36)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel8.TabIndex = 1
        Me.RadLabel8.Text = "Branches:"
        'RadLabel9
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(3, 62)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel9.TabIndex = 36
        Me.RadLabel9.Text = "Property Type:"
        'CplJackets
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(771, 636)
        Me.ControlBox = False
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxJacketsPRIBETORGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "CplJackets"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CPL / Jackets (First National)"
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxPRIBETORGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPRIBETORGroupBox.ResumeLayout(False)
        Me.uxPRIBETORGroupBox.PerformLayout()
        CType(Me.uxPolicyTypesPRIBETOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyTypesPRIBETORLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypesPRIBETOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchesPRIBETOR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypesPRIBETORLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPRIBETOREndorsementGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPRIBETOREndorsementGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPRIBETOREndorsementGridView.ResumeLayout(False)
        CType(Me.waitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGroupBox.ResumeLayout(False)
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGridView.ResumeLayout(False)
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        CType(Me.uxDocumentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCommitmentRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPendingCompletedGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPendingCompletedGroupBox.ResumeLayout(False)
        CType(Me.uxPendingGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPendingGroupBox.ResumeLayout(False)
        CType(Me.uxPendingGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPendingGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPendingGridView.ResumeLayout(False)
        CType(Me.uxPendingWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompletedGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCompletedGroupBox.ResumeLayout(False)
        CType(Me.uxCompletedGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompletedGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCompletedGridView.ResumeLayout(False)
        CType(Me.uxCompletedWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxDocumentsGarbeTixGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGarbeTixGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGarbeTixGridView.ResumeLayout(False)
        CType(Me.uxDocumentsGarbeTixWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCaticPolicyGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCaticPolicyGroupBox.ResumeLayout(False)
        Me.uxCaticPolicyGroupBox.PerformLayout()
        CType(Me.uxCoverageAmountCatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypesCaticDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCoverageTypesCaticDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPolicyTypesCaticDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNationalGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFirstNationalGroupBox.ResumeLayout(False)
        Me.uxFirstNationalGroupBox.PerformLayout()
        CType(Me.uxCplPolicyTypesFirstNationalDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchesFirstNationalDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchesFirstNationalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplPolicyTypesFirstNationalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCaticCplGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCaticCplGroupBox.ResumeLayout(False)
        Me.uxCaticCplGroupBox.PerformLayout()
        CType(Me.uxCPLTypesCaticDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWestcorGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxWestcorGroupBox.ResumeLayout(False)
        Me.uxWestcorGroupBox.PerformLayout()
        CType(Me.ckWCUseCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWCCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplTypesWestcorDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplTypesWestcorLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxInvestorsGroupBox.ResumeLayout(False)
        Me.uxInvestorsGroupBox.PerformLayout()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCoverageAmountInvestors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductSuffixInvestors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductsInvestors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIssuingOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSettlementProvider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAlliantGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAlliantGroupBox.ResumeLayout(False)
        Me.uxAlliantGroupBox.PerformLayout()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellersLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyersLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLJacketTypesAlliant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdLoading, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCPLType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ddlLenderClause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLenderClause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSignatory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignatory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttorneys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketsPRIBETORGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxJacketsPRIBETORGroupBox.ResumeLayout(False)
        Me.uxJacketsPRIBETORGroupBox.PerformLayout()
        CType(Me.RadDropDownList3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
