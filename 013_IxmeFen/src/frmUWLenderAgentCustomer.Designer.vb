#Disable Warning IDE1006 ' Naming Styles
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmUWLenderAgentCustomer
#Enable Warning IDE1006 ' Naming Styles
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip

    Public WithEvents mnuFileSendTo As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFileExitSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents _mnuTitleMenu_0 As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEditLenderSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuEditLender As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuEditBilledTo As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuTitle As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsAddressBook As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsOperationsStaff As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsRefreshSelectionsSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuListsRefreshSelections As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsUnderwriterMaintenanceSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuListsUnderwriterMaintenance As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsClausesSep As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuListsStandardLoanClause As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsFHALoanClause As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuListsVALoanClause As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuLists As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelpContents As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuHelp As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Public WithEvents cmdViewCustomerNotes As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdEditCustomer As Telerik.WinControls.UI.RadButton
    Public WithEvents lblOrderedBy As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblCustomerFileNo As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraCustomer As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents lblCountyAgent As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblSettlementAgents As Telerik.WinControls.UI.RadLabel
    Public WithEvents _Label3_6 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _Label3_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _Label3_7 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _Label3_9 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblLicenseState As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblLicenseID As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblAgentEmail As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblLicenseIDAgent As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lbls_8 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblAgencyNumber As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraAgent As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents _lbls_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblTrackingName As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblPreparedBy As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblSettlementOfficer As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraFile As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents txtBatchId As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents lblBatchId As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraUnderwriter As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents chkLenderInsured As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents _optLoanClause_0 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optLoanClause_1 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optLoanClause_2 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optLoanClause_3 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optLoanClause_4 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents fraLoanClauseOptions As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents cmdEditLender As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdViewLenderNotes As Telerik.WinControls.UI.RadButton
    Public WithEvents _lbls_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lbls_7 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblLoanClause As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lbls_6 As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraLender As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtCustomerFileNo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtOrderedBy As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboSettlementBranches As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtSettlementCounty As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtAgentEmail As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents txtLicenseID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboSigningAgent As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboSigningAgentLocked As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtPhone As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents txtSettlementCityStateZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtSettlementStreet As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtSettlementName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboAttorney As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboAttorneyLocked As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtTrackingName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLenderLoanClause As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboPreparor As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboPreparorLocked As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboOperatorLocked As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboOperator As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboUWStateAreas As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboUWStates As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboUWNames As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtLoanNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtInsured As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cmdDefaultSettlement As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdResetAgent As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdAgentsAddressBook As Telerik.WinControls.UI.RadButton
    Friend WithEvents cboLicenseNumber As Telerik.WinControls.UI.RadMultiColumnComboBox
    Friend WithEvents cboLenderSelect As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtCustomerSelect As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cmdNext As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdFinished As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents BrariZaMenu1 As BrariZaMenu
End Class
