Imports Telerik.WinControls.UI

Partial Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents btnCredentials As RadButton
    Friend WithEvents uxGetCplJacket As RadButton
    Friend WithEvents RadGroupBox4 As RadGroupBox
    Friend WithEvents uxDocumentsGridView As RadGridView
    Friend WithEvents RadGroupBox3 As RadGroupBox
    Friend WithEvents uxOrdersGridView As RadGridView
    Friend WithEvents RadStatusStrip1 As RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uxCplGroupBox As RadGroupBox
    Friend WithEvents uxCplCoveredParty As RadDropDownList
    Friend WithEvents RadLabel3 As RadLabel
    Friend WithEvents uxCplBranch As RadDropDownList
    Friend WithEvents uxBranchLabel As RadLabel
    Friend WithEvents uxCplLocations As RadDropDownList
    Friend WithEvents RadLabel16 As RadLabel
    Friend WithEvents uxCplAgencyDropDown As RadDropDownList
    Friend WithEvents RadLabel15 As RadLabel
    Friend WithEvents uxUseCplName As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxCPLRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxJacketsRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxCplPropertyTypes As RadDropDownList
    Friend WithEvents RadLabel4 As RadLabel
    Friend WithEvents txtCPLAddress As RadTextBox
    Friend WithEvents uxCPLForm As RadDropDownList
    Friend WithEvents RadLabel2 As RadLabel
    Friend WithEvents rgApprovedAtty As RadGroupBox
    Friend WithEvents rgsecondAgency As RadGroupBox
    Friend WithEvents rgSettlementCompany As RadGroupBox
    Friend WithEvents uxApprovedAttyselect As RadButton
    Friend WithEvents uxSecAgcyselect As RadButton
    Friend WithEvents uxSetlCompSelect As RadButton
    Friend WithEvents lblApprovedAttorney As RadLabel
    Friend WithEvents lblSecAgency As RadLabel
    Friend WithEvents lblsettlementComp As RadLabel
    Friend WithEvents btnClearApprovedAtty As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClearSecAgency As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClearSetlComp As Telerik.WinControls.UI.RadButton
    Friend WithEvents popupVoid As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
End Class
