<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBranchesFirstNationalDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBranchesFirstNationalLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxGetCplJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCplPolicyTypesFirstNationalDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCplPolicyTypesFirstNationalLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents s As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxJacketsRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxPendingCompletedGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPendingGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCompletedGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCompletedGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxPendingGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxFirstNationalGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCaticPolicyGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPropertyTypesCaticDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCoverageTypesCaticDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPolicyTypesCaticDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCoverageAmountCatic As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGarbeTixGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxWestcorGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCplTypesWestcorDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCplTypesWestcorLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCaticCplGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCPLTypesCaticDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxCommitmentRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxPRIBETORGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPropertyTypesPRIBETOR As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBranchesPRIBETOR As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyTypesPRIBETORLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketsPRIBETORGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadDropDownList3 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadDropDownList2 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocumentsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxOrdersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxPendingWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxCompletedWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement4 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxDocumentsGarbeTixWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement5 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxPolicyTypesPRIBETOR As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPolicyTypesPRIBETORLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestorsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxProductsInvestors As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxIssuingOffice As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSettlementProvider As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxProductSuffixInvestors As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCoverageAmountInvestors As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAlliantGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSignatory As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblSignatory As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents ckUseCPLAddress As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAttorneys As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblAttorney As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOffices As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblOffice As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ddlLenderClause As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblLenderClause As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCPLJacketTypesAlliant As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblCPLType As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rdLoading As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement6 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents ckWCUseCPLAddress As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxWCCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents waitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement7 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxBuyers As Telerik.WinControls.UI.RadCheckedDropDownList
    Friend WithEvents uxSellers As Telerik.WinControls.UI.RadCheckedDropDownList
    Friend WithEvents uxSellersLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyersLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestorCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInvestorUseCPL As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxPRIBETOREndorsementGridView As Telerik.WinControls.UI.RadGridView

    Public args As String()
    Public creds As Models.Credentials.LinkCredentials
    Public credsCollab As Models.Credentials.StoredCredentialResponse
    Public dbEngine As DbRoutines
    Public logo As Image
    Public invResponse As InvestorsAuthenticationResponse
    Private optionsFirstNational As ReturnPreRequisitesClass
    Private branchesPRIBETOR As List(Of PRIBETORBranch_Agency)
    Private permissionsPRIBETOR As List(Of String)
    Private propertyTypesPRIBETOR As List(Of PRIBETORProperty)
    Private policyTypesPRIBETOR As List(Of PRIBETORPolicy_Jacket_Types)
    Private endorsementsPRIBETOR As List(Of EndorsementCategories)
    Private cplAlliant As CPLInfoResponse
    Private jacketResponseAlliant As PjResponse
    Private pendingOrders As List(Of ccLink.tblGarbeTixOrderLog)
    Private completedOrders As List(Of ccLink.tblGarbeTixOrderLog)
    Private orders As List(Of ccLink.tblCPLJacket)
    Private settlementOffices As List(Of TalveRiaAvailablesettlementprovider)
    Private issuingOffices As List(Of TalveRiaAvailableissuingoffice)
    Private investorsProducts As List(Of Availableproduct)
    Private entTiOwner As ccLink.TIOWNER
    Private entTiLender As ccLink.TILENDER
    Private entccMaster As ccLink.CCMASTER
    Private entBuyers As List(Of ccLink.BSINFO)
    Private entSellers As List(Of ccLink.BSINFO)
End Class
