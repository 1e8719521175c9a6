Partial Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents ckORUseCPLAddress As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxORCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents rgORApprovedAttorney As Telerik.WinControls.UI.RadGridView
    Friend WithEvents popupDeliveryOptions As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ckCoverLender As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckCoverSeller As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckCoverBorrower As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckDeliverToLenderViaEmail As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckDeliverToLenderViaFax As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckDeliverToClosingAttorneyViaFax As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckIncludeBranchOfficeOnThisLetter As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ckDeliverToAgentViaEmail As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents rcDeliverViaFax As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnDeliveryOptions As Telerik.WinControls.UI.RadPopupEditor
    Friend WithEvents rgORJackets As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxORPoliciesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOROwnerPolicies As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnORGetJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents radlabel99 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxORPolicyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxORCPLPolicyType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblLoanPolicy As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxORLoanPolicies As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnselectApprovedAtty As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClearApprovedAtty As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlFidelityAttyAgent As Telerik.WinControls.UI.RadPanel
    Friend WithEvents rgApprovedAtty As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblFidelityApprovedAttorney As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrdersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents rgSecSettlmentCompany As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnClearSettlementAgent As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblFidelitySettlementAgent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnFidelitySettlementAgent As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSecAgentNameforDocument As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblNameforDocSecAgent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttynameForDocument As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblNameforDocAtty As Telerik.WinControls.UI.RadLabel
End Class
