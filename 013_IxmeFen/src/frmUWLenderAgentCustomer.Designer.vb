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
    ' The constructor and InitializeComponent: every control is created here and placed in the
    ' frame the code fills it from.
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuFileSendTo = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileExitSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me._mnuTitleMenu_0 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditLenderSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuEditLender = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEditBilledTo = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuTitle = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsAddressBook = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsOperationsStaff = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsRefreshSelectionsSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuListsRefreshSelections = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsUnderwriterMaintenanceSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuListsUnderwriterMaintenance = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsClausesSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuListsStandardLoanClause = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsFHALoanClause = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsVALoanClause = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuLists = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpContents = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelp = New Telerik.WinControls.UI.RadMenuItem()
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.cmdViewCustomerNotes = New Telerik.WinControls.UI.RadButton()
        Me.cmdEditCustomer = New Telerik.WinControls.UI.RadButton()
        Me.lblOrderedBy = New Telerik.WinControls.UI.RadLabel()
        Me.lblCustomerFileNo = New Telerik.WinControls.UI.RadLabel()
        Me.fraCustomer = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblCountyAgent = New Telerik.WinControls.UI.RadLabel()
        Me.lblSettlementAgents = New Telerik.WinControls.UI.RadLabel()
        Me._Label3_6 = New Telerik.WinControls.UI.RadLabel()
        Me._Label3_1 = New Telerik.WinControls.UI.RadLabel()
        Me._Label3_7 = New Telerik.WinControls.UI.RadLabel()
        Me._Label3_9 = New Telerik.WinControls.UI.RadLabel()
        Me.lblLicenseState = New Telerik.WinControls.UI.RadLabel()
        Me.lblLicenseID = New Telerik.WinControls.UI.RadLabel()
        Me.lblAgentEmail = New Telerik.WinControls.UI.RadLabel()
        Me.lblLicenseIDAgent = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_8 = New Telerik.WinControls.UI.RadLabel()
        Me.lblAgencyNumber = New Telerik.WinControls.UI.RadLabel()
        Me.fraAgent = New Telerik.WinControls.UI.RadGroupBox()
        Me._lbls_1 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTrackingName = New Telerik.WinControls.UI.RadLabel()
        Me.lblPreparedBy = New Telerik.WinControls.UI.RadLabel()
        Me.lblSettlementOfficer = New Telerik.WinControls.UI.RadLabel()
        Me.fraFile = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtBatchId = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblBatchId = New Telerik.WinControls.UI.RadLabel()
        Me.fraUnderwriter = New Telerik.WinControls.UI.RadGroupBox()
        Me.chkLenderInsured = New Telerik.WinControls.UI.RadCheckBox()
        Me._optLoanClause_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optLoanClause_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optLoanClause_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optLoanClause_3 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optLoanClause_4 = New Telerik.WinControls.UI.RadRadioButton()
        Me.fraLoanClauseOptions = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdEditLender = New Telerik.WinControls.UI.RadButton()
        Me.cmdViewLenderNotes = New Telerik.WinControls.UI.RadButton()
        Me._lbls_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblLoanClause = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_6 = New Telerik.WinControls.UI.RadLabel()
        Me.fraLender = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtCustomerFileNo = New Telerik.WinControls.UI.RadTextBox()
        Me.txtOrderedBy = New Telerik.WinControls.UI.RadTextBox()
        Me.cboSettlementBranches = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtSettlementCounty = New Telerik.WinControls.UI.RadTextBox()
        Me.txtAgentEmail = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtLicenseID = New Telerik.WinControls.UI.RadTextBox()
        Me.cboSigningAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboSigningAgentLocked = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtPhone = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtSettlementCityStateZip = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSettlementStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSettlementName = New Telerik.WinControls.UI.RadTextBox()
        Me.cboAttorney = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboAttorneyLocked = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtTrackingName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLenderLoanClause = New Telerik.WinControls.UI.RadTextBox()
        Me.cboPreparor = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboPreparorLocked = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboOperatorLocked = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboOperator = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboUWStateAreas = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboUWStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboUWNames = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtLoanNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.txtInsured = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdDefaultSettlement = New Telerik.WinControls.UI.RadButton()
        Me.cmdResetAgent = New Telerik.WinControls.UI.RadButton()
        Me.cmdAgentsAddressBook = New Telerik.WinControls.UI.RadButton()
        Me.cboLicenseNumber = New Telerik.WinControls.UI.RadMultiColumnComboBox()
        Me.cboLenderSelect = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtCustomerSelect = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdNext = New Telerik.WinControls.UI.RadButton()
        Me.cmdFinished = New Telerik.WinControls.UI.RadButton()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.BrariZaMenu1 = New BrariZaMenu()
        Me.SuspendLayout()
        Me.txtInsured.Multiline = True
        Me.txtLenderLoanClause.Multiline = True
        Me.txtLenderLoanClause.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.mnuFileSendTo.Text = "Send To"
        Me.mnuFile.Items.Add(Me.mnuFileSendTo)
        Me.mnuFile.Items.Add(Me.mnuFileExitSep)
        Me.mnuFileExit.Text = "Exit"
        Me.mnuFile.Items.Add(Me.mnuFileExit)
        Me.mnuFile.Text = "File"
        Me._mnuTitleMenu_0.Text = "Title"
        Me.mnuTitle.Items.Add(Me._mnuTitleMenu_0)
        Me.mnuTitle.Items.Add(Me.mnuEditLenderSep)
        Me.mnuEditLender.Text = "Edit Lender"
        Me.mnuTitle.Items.Add(Me.mnuEditLender)
        Me.mnuEditBilledTo.Text = "Edit Billed To"
        Me.mnuTitle.Items.Add(Me.mnuEditBilledTo)
        Me.mnuTitle.Text = "Edit"
        Me.mnuListsAddressBook.Text = "Address Book"
        Me.mnuLists.Items.Add(Me.mnuListsAddressBook)
        Me.mnuListsOperationsStaff.Text = "Operations Staff"
        Me.mnuLists.Items.Add(Me.mnuListsOperationsStaff)
        Me.mnuLists.Items.Add(Me.mnuListsRefreshSelectionsSep)
        Me.mnuListsRefreshSelections.Text = "Refresh Selections"
        Me.mnuLists.Items.Add(Me.mnuListsRefreshSelections)
        Me.mnuLists.Items.Add(Me.mnuListsUnderwriterMaintenanceSep)
        Me.mnuListsUnderwriterMaintenance.Text = "Underwriter Maintenance"
        Me.mnuLists.Items.Add(Me.mnuListsUnderwriterMaintenance)
        Me.mnuLists.Items.Add(Me.mnuListsClausesSep)
        Me.mnuListsStandardLoanClause.Text = "Standard Loan Clause"
        Me.mnuLists.Items.Add(Me.mnuListsStandardLoanClause)
        Me.mnuListsFHALoanClause.Text = "FHA Loan Clause"
        Me.mnuLists.Items.Add(Me.mnuListsFHALoanClause)
        Me.mnuListsVALoanClause.Text = "VA Loan Clause"
        Me.mnuLists.Items.Add(Me.mnuListsVALoanClause)
        Me.mnuLists.Text = "Lists"
        Me.mnuHelpContents.Text = "Contents"
        Me.mnuHelp.Items.Add(Me.mnuHelpContents)
        Me.mnuHelp.Text = "Help"
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile, Me.mnuTitle, Me.mnuLists, Me.mnuHelp})
        Me.MainMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.MainMenu1.Name = "MainMenu1"
        Me._optLoanClause_0.Location = New System.Drawing.Point(10, 24)
        Me._optLoanClause_0.Name = "_optLoanClause_0"
        Me._optLoanClause_0.Text = "Standard"
        Me._optLoanClause_0.Size = New System.Drawing.Size(88, 20)
        Me.fraLoanClauseOptions.Controls.Add(Me._optLoanClause_0)
        Me._optLoanClause_1.Location = New System.Drawing.Point(104, 24)
        Me._optLoanClause_1.Name = "_optLoanClause_1"
        Me._optLoanClause_1.Text = "FHA"
        Me._optLoanClause_1.Size = New System.Drawing.Size(88, 20)
        Me.fraLoanClauseOptions.Controls.Add(Me._optLoanClause_1)
        Me._optLoanClause_2.Location = New System.Drawing.Point(198, 24)
        Me._optLoanClause_2.Name = "_optLoanClause_2"
        Me._optLoanClause_2.Text = "VA"
        Me._optLoanClause_2.Size = New System.Drawing.Size(88, 20)
        Me.fraLoanClauseOptions.Controls.Add(Me._optLoanClause_2)
        Me._optLoanClause_3.Location = New System.Drawing.Point(292, 24)
        Me._optLoanClause_3.Name = "_optLoanClause_3"
        Me._optLoanClause_3.Text = "Custom"
        Me._optLoanClause_3.Size = New System.Drawing.Size(88, 20)
        Me.fraLoanClauseOptions.Controls.Add(Me._optLoanClause_3)
        Me._optLoanClause_4.Location = New System.Drawing.Point(386, 24)
        Me._optLoanClause_4.Name = "_optLoanClause_4"
        Me._optLoanClause_4.Text = "None"
        Me._optLoanClause_4.Size = New System.Drawing.Size(88, 20)
        Me.fraLoanClauseOptions.Controls.Add(Me._optLoanClause_4)
        Me.fraLoanClauseOptions.Location = New System.Drawing.Point(10, 250)
        Me.fraLoanClauseOptions.Name = "fraLoanClauseOptions"
        Me.fraLoanClauseOptions.Text = "Loan Clause"
        Me.fraLoanClauseOptions.Size = New System.Drawing.Size(470, 52)
        Me.fraLender.Controls.Add(Me.fraLoanClauseOptions)
        Me.txtCustomerSelect.Location = New System.Drawing.Point(136, 24)
        Me.txtCustomerSelect.Name = "txtCustomerSelect"
        Me.txtCustomerSelect.Size = New System.Drawing.Size(230, 22)
        Me.fraCustomer.Controls.Add(Me.txtCustomerSelect)
        Me.cmdEditCustomer.Location = New System.Drawing.Point(372, 24)
        Me.cmdEditCustomer.Name = "cmdEditCustomer"
        Me.cmdEditCustomer.Text = "Edit"
        Me.cmdEditCustomer.Size = New System.Drawing.Size(90, 26)
        Me.fraCustomer.Controls.Add(Me.cmdEditCustomer)
        Me.cmdViewCustomerNotes.Location = New System.Drawing.Point(468, 24)
        Me.cmdViewCustomerNotes.Name = "cmdViewCustomerNotes"
        Me.cmdViewCustomerNotes.Text = "Notes"
        Me.cmdViewCustomerNotes.Size = New System.Drawing.Size(90, 26)
        Me.fraCustomer.Controls.Add(Me.cmdViewCustomerNotes)
        Me.lblOrderedBy.Location = New System.Drawing.Point(10, 56)
        Me.lblOrderedBy.Name = "lblOrderedBy"
        Me.lblOrderedBy.AutoSize = False
        Me.lblOrderedBy.Text = "Ordered By"
        Me.lblOrderedBy.Size = New System.Drawing.Size(120, 22)
        Me.fraCustomer.Controls.Add(Me.lblOrderedBy)
        Me.txtOrderedBy.Location = New System.Drawing.Point(136, 56)
        Me.txtOrderedBy.Name = "txtOrderedBy"
        Me.txtOrderedBy.Size = New System.Drawing.Size(230, 22)
        Me.fraCustomer.Controls.Add(Me.txtOrderedBy)
        Me.lblCustomerFileNo.Location = New System.Drawing.Point(10, 84)
        Me.lblCustomerFileNo.Name = "lblCustomerFileNo"
        Me.lblCustomerFileNo.AutoSize = False
        Me.lblCustomerFileNo.Text = "Customer File No"
        Me.lblCustomerFileNo.Size = New System.Drawing.Size(120, 22)
        Me.fraCustomer.Controls.Add(Me.lblCustomerFileNo)
        Me.txtCustomerFileNo.Location = New System.Drawing.Point(136, 84)
        Me.txtCustomerFileNo.Name = "txtCustomerFileNo"
        Me.txtCustomerFileNo.Size = New System.Drawing.Size(230, 22)
        Me.fraCustomer.Controls.Add(Me.txtCustomerFileNo)
        Me.fraCustomer.Location = New System.Drawing.Point(10, 40)
        Me.fraCustomer.Name = "fraCustomer"
        Me.fraCustomer.Text = "Customer"
        Me.fraCustomer.Size = New System.Drawing.Size(490, 120)
        Me.Controls.Add(Me.fraCustomer)
        Me._lbls_2.Location = New System.Drawing.Point(10, 24)
        Me._lbls_2.Name = "_lbls_2"
        Me._lbls_2.AutoSize = False
        Me._lbls_2.Text = "Lender"
        Me._lbls_2.Size = New System.Drawing.Size(120, 22)
        Me.fraLender.Controls.Add(Me._lbls_2)
        Me.cboLenderSelect.Location = New System.Drawing.Point(136, 24)
        Me.cboLenderSelect.Name = "cboLenderSelect"
        Me.cboLenderSelect.Size = New System.Drawing.Size(230, 22)
        Me.fraLender.Controls.Add(Me.cboLenderSelect)
        Me.cmdEditLender.Location = New System.Drawing.Point(372, 24)
        Me.cmdEditLender.Name = "cmdEditLender"
        Me.cmdEditLender.Text = "Edit"
        Me.cmdEditLender.Size = New System.Drawing.Size(90, 26)
        Me.fraLender.Controls.Add(Me.cmdEditLender)
        Me.cmdViewLenderNotes.Location = New System.Drawing.Point(468, 24)
        Me.cmdViewLenderNotes.Name = "cmdViewLenderNotes"
        Me.cmdViewLenderNotes.Text = "Notes"
        Me.cmdViewLenderNotes.Size = New System.Drawing.Size(90, 26)
        Me.fraLender.Controls.Add(Me.cmdViewLenderNotes)
        Me._lbls_7.Location = New System.Drawing.Point(10, 56)
        Me._lbls_7.Name = "_lbls_7"
        Me._lbls_7.AutoSize = False
        Me._lbls_7.Text = "Loan Number"
        Me._lbls_7.Size = New System.Drawing.Size(120, 22)
        Me.fraLender.Controls.Add(Me._lbls_7)
        Me.txtLoanNumber.Location = New System.Drawing.Point(136, 56)
        Me.txtLoanNumber.Name = "txtLoanNumber"
        Me.txtLoanNumber.Size = New System.Drawing.Size(230, 22)
        Me.fraLender.Controls.Add(Me.txtLoanNumber)
        Me._lbls_6.Location = New System.Drawing.Point(10, 84)
        Me._lbls_6.Name = "_lbls_6"
        Me._lbls_6.AutoSize = False
        Me._lbls_6.Text = "Insured"
        Me._lbls_6.Size = New System.Drawing.Size(120, 22)
        Me.fraLender.Controls.Add(Me._lbls_6)
        Me.txtInsured.Location = New System.Drawing.Point(136, 84)
        Me.txtInsured.Name = "txtInsured"
        Me.txtInsured.Size = New System.Drawing.Size(350, 44)
        Me.fraLender.Controls.Add(Me.txtInsured)
        Me.chkLenderInsured.Location = New System.Drawing.Point(10, 134)
        Me.chkLenderInsured.Name = "chkLenderInsured"
        Me.chkLenderInsured.Text = "Lender is the insured"
        Me.chkLenderInsured.Size = New System.Drawing.Size(170, 22)
        Me.fraLender.Controls.Add(Me.chkLenderInsured)
        Me.lblLoanClause.Location = New System.Drawing.Point(10, 162)
        Me.lblLoanClause.Name = "lblLoanClause"
        Me.lblLoanClause.AutoSize = False
        Me.lblLoanClause.Text = "Loan Clause"
        Me.lblLoanClause.Size = New System.Drawing.Size(120, 22)
        Me.fraLender.Controls.Add(Me.lblLoanClause)
        Me.txtLenderLoanClause.Location = New System.Drawing.Point(136, 162)
        Me.txtLenderLoanClause.Name = "txtLenderLoanClause"
        Me.txtLenderLoanClause.Size = New System.Drawing.Size(350, 66)
        Me.fraLender.Controls.Add(Me.txtLenderLoanClause)
        Me.fraLender.Location = New System.Drawing.Point(10, 165)
        Me.fraLender.Name = "fraLender"
        Me.fraLender.Text = "Lender"
        Me.fraLender.Size = New System.Drawing.Size(490, 310)
        Me.Controls.Add(Me.fraLender)
        Me.cboUWNames.Location = New System.Drawing.Point(10, 24)
        Me.cboUWNames.Name = "cboUWNames"
        Me.cboUWNames.Size = New System.Drawing.Size(220, 22)
        Me.fraUnderwriter.Controls.Add(Me.cboUWNames)
        Me.cboUWStates.Location = New System.Drawing.Point(236, 24)
        Me.cboUWStates.Name = "cboUWStates"
        Me.cboUWStates.Size = New System.Drawing.Size(80, 22)
        Me.fraUnderwriter.Controls.Add(Me.cboUWStates)
        Me.cboUWStateAreas.Location = New System.Drawing.Point(322, 24)
        Me.cboUWStateAreas.Name = "cboUWStateAreas"
        Me.cboUWStateAreas.Size = New System.Drawing.Size(120, 22)
        Me.fraUnderwriter.Controls.Add(Me.cboUWStateAreas)
        Me.lblBatchId.Location = New System.Drawing.Point(10, 52)
        Me.lblBatchId.Name = "lblBatchId"
        Me.lblBatchId.AutoSize = False
        Me.lblBatchId.Text = "Batch ID"
        Me.lblBatchId.Size = New System.Drawing.Size(120, 22)
        Me.fraUnderwriter.Controls.Add(Me.lblBatchId)
        Me.txtBatchId.Location = New System.Drawing.Point(136, 52)
        Me.txtBatchId.Name = "txtBatchId"
        Me.txtBatchId.Size = New System.Drawing.Size(230, 22)
        Me.fraUnderwriter.Controls.Add(Me.txtBatchId)
        Me.fraUnderwriter.Location = New System.Drawing.Point(10, 480)
        Me.fraUnderwriter.Name = "fraUnderwriter"
        Me.fraUnderwriter.Text = "Underwriter"
        Me.fraUnderwriter.Size = New System.Drawing.Size(490, 90)
        Me.Controls.Add(Me.fraUnderwriter)
        Me.lblSettlementAgents.Location = New System.Drawing.Point(10, 24)
        Me.lblSettlementAgents.Name = "lblSettlementAgents"
        Me.lblSettlementAgents.AutoSize = False
        Me.lblSettlementAgents.Text = "Settlement Agent"
        Me.lblSettlementAgents.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me.lblSettlementAgents)
        Me.cboSettlementBranches.Location = New System.Drawing.Point(136, 24)
        Me.cboSettlementBranches.Name = "cboSettlementBranches"
        Me.cboSettlementBranches.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.cboSettlementBranches)
        Me._Label3_6.Location = New System.Drawing.Point(10, 52)
        Me._Label3_6.Name = "_Label3_6"
        Me._Label3_6.AutoSize = False
        Me._Label3_6.Text = "Name"
        Me._Label3_6.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me._Label3_6)
        Me.txtSettlementName.Location = New System.Drawing.Point(136, 52)
        Me.txtSettlementName.Name = "txtSettlementName"
        Me.txtSettlementName.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.txtSettlementName)
        Me._Label3_1.Location = New System.Drawing.Point(10, 80)
        Me._Label3_1.Name = "_Label3_1"
        Me._Label3_1.AutoSize = False
        Me._Label3_1.Text = "Street"
        Me._Label3_1.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me._Label3_1)
        Me.txtSettlementStreet.Location = New System.Drawing.Point(136, 80)
        Me.txtSettlementStreet.Name = "txtSettlementStreet"
        Me.txtSettlementStreet.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.txtSettlementStreet)
        Me._Label3_7.Location = New System.Drawing.Point(10, 108)
        Me._Label3_7.Name = "_Label3_7"
        Me._Label3_7.AutoSize = False
        Me._Label3_7.Text = "City, State ZIP"
        Me._Label3_7.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me._Label3_7)
        Me.txtSettlementCityStateZip.Location = New System.Drawing.Point(136, 108)
        Me.txtSettlementCityStateZip.Name = "txtSettlementCityStateZip"
        Me.txtSettlementCityStateZip.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.txtSettlementCityStateZip)
        Me.lblCountyAgent.Location = New System.Drawing.Point(10, 136)
        Me.lblCountyAgent.Name = "lblCountyAgent"
        Me.lblCountyAgent.AutoSize = False
        Me.lblCountyAgent.Text = "County"
        Me.lblCountyAgent.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me.lblCountyAgent)
        Me.txtSettlementCounty.Location = New System.Drawing.Point(136, 136)
        Me.txtSettlementCounty.Name = "txtSettlementCounty"
        Me.txtSettlementCounty.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.txtSettlementCounty)
        Me._Label3_9.Location = New System.Drawing.Point(10, 164)
        Me._Label3_9.Name = "_Label3_9"
        Me._Label3_9.AutoSize = False
        Me._Label3_9.Text = "Phone"
        Me._Label3_9.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me._Label3_9)
        Me.txtPhone.Location = New System.Drawing.Point(136, 164)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(150, 22)
        Me.fraAgent.Controls.Add(Me.txtPhone)
        Me.lblAgentEmail.Location = New System.Drawing.Point(10, 192)
        Me.lblAgentEmail.Name = "lblAgentEmail"
        Me.lblAgentEmail.AutoSize = False
        Me.lblAgentEmail.Text = "Email"
        Me.lblAgentEmail.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me.lblAgentEmail)
        Me.txtAgentEmail.Location = New System.Drawing.Point(136, 192)
        Me.txtAgentEmail.Name = "txtAgentEmail"
        Me.txtAgentEmail.Size = New System.Drawing.Size(150, 22)
        Me.fraAgent.Controls.Add(Me.txtAgentEmail)
        Me.lblLicenseIDAgent.Location = New System.Drawing.Point(10, 220)
        Me.lblLicenseIDAgent.Name = "lblLicenseIDAgent"
        Me.lblLicenseIDAgent.AutoSize = False
        Me.lblLicenseIDAgent.Text = "Agent License ID"
        Me.lblLicenseIDAgent.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me.lblLicenseIDAgent)
        Me.txtLicenseID.Location = New System.Drawing.Point(136, 220)
        Me.txtLicenseID.Name = "txtLicenseID"
        Me.txtLicenseID.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.txtLicenseID)
        Me.lblLicenseID.Location = New System.Drawing.Point(10, 248)
        Me.lblLicenseID.Name = "lblLicenseID"
        Me.lblLicenseID.AutoSize = False
        Me.lblLicenseID.Text = "License Number"
        Me.lblLicenseID.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me.lblLicenseID)
        Me.cboLicenseNumber.Location = New System.Drawing.Point(136, 248)
        Me.cboLicenseNumber.Name = "cboLicenseNumber"
        Me.cboLicenseNumber.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.cboLicenseNumber)
        Me.lblLicenseState.Location = New System.Drawing.Point(372, 248)
        Me.lblLicenseState.Name = "lblLicenseState"
        Me.lblLicenseState.AutoSize = False
        Me.lblLicenseState.Text = ""
        Me.lblLicenseState.Size = New System.Drawing.Size(60, 22)
        Me.fraAgent.Controls.Add(Me.lblLicenseState)
        Me._lbls_8.Location = New System.Drawing.Point(10, 276)
        Me._lbls_8.Name = "_lbls_8"
        Me._lbls_8.AutoSize = False
        Me._lbls_8.Text = "Signing Agent"
        Me._lbls_8.Size = New System.Drawing.Size(120, 22)
        Me.fraAgent.Controls.Add(Me._lbls_8)
        Me.cboSigningAgent.Location = New System.Drawing.Point(136, 276)
        Me.cboSigningAgent.Name = "cboSigningAgent"
        Me.cboSigningAgent.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.cboSigningAgent)
        Me.cboSigningAgentLocked.Location = New System.Drawing.Point(136, 276)
        Me.cboSigningAgentLocked.Name = "cboSigningAgentLocked"
        Me.cboSigningAgentLocked.Size = New System.Drawing.Size(230, 22)
        Me.fraAgent.Controls.Add(Me.cboSigningAgentLocked)
        Me.lblAgencyNumber.Location = New System.Drawing.Point(10, 304)
        Me.lblAgencyNumber.Name = "lblAgencyNumber"
        Me.lblAgencyNumber.AutoSize = False
        Me.lblAgencyNumber.Text = ""
        Me.lblAgencyNumber.Size = New System.Drawing.Size(200, 22)
        Me.fraAgent.Controls.Add(Me.lblAgencyNumber)
        Me.cmdDefaultSettlement.Location = New System.Drawing.Point(10, 332)
        Me.cmdDefaultSettlement.Name = "cmdDefaultSettlement"
        Me.cmdDefaultSettlement.Text = "Default"
        Me.cmdDefaultSettlement.Size = New System.Drawing.Size(90, 26)
        Me.fraAgent.Controls.Add(Me.cmdDefaultSettlement)
        Me.cmdResetAgent.Location = New System.Drawing.Point(106, 332)
        Me.cmdResetAgent.Name = "cmdResetAgent"
        Me.cmdResetAgent.Text = "Reset"
        Me.cmdResetAgent.Size = New System.Drawing.Size(90, 26)
        Me.fraAgent.Controls.Add(Me.cmdResetAgent)
        Me.cmdAgentsAddressBook.Location = New System.Drawing.Point(202, 332)
        Me.cmdAgentsAddressBook.Name = "cmdAgentsAddressBook"
        Me.cmdAgentsAddressBook.Text = "Address Book"
        Me.cmdAgentsAddressBook.Size = New System.Drawing.Size(90, 26)
        Me.fraAgent.Controls.Add(Me.cmdAgentsAddressBook)
        Me.fraAgent.Location = New System.Drawing.Point(505, 40)
        Me.fraAgent.Name = "fraAgent"
        Me.fraAgent.Text = "Settlement Agent"
        Me.fraAgent.Size = New System.Drawing.Size(485, 380)
        Me.Controls.Add(Me.fraAgent)
        Me.lblSettlementOfficer.Location = New System.Drawing.Point(10, 24)
        Me.lblSettlementOfficer.Name = "lblSettlementOfficer"
        Me.lblSettlementOfficer.AutoSize = False
        Me.lblSettlementOfficer.Text = "Settlement Officer"
        Me.lblSettlementOfficer.Size = New System.Drawing.Size(120, 22)
        Me.fraFile.Controls.Add(Me.lblSettlementOfficer)
        Me.cboAttorney.Location = New System.Drawing.Point(136, 24)
        Me.cboAttorney.Name = "cboAttorney"
        Me.cboAttorney.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboAttorney)
        Me.cboAttorneyLocked.Location = New System.Drawing.Point(136, 24)
        Me.cboAttorneyLocked.Name = "cboAttorneyLocked"
        Me.cboAttorneyLocked.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboAttorneyLocked)
        Me.lblPreparedBy.Location = New System.Drawing.Point(10, 52)
        Me.lblPreparedBy.Name = "lblPreparedBy"
        Me.lblPreparedBy.AutoSize = False
        Me.lblPreparedBy.Text = "Prepared By"
        Me.lblPreparedBy.Size = New System.Drawing.Size(120, 22)
        Me.fraFile.Controls.Add(Me.lblPreparedBy)
        Me.cboPreparor.Location = New System.Drawing.Point(136, 52)
        Me.cboPreparor.Name = "cboPreparor"
        Me.cboPreparor.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboPreparor)
        Me.cboPreparorLocked.Location = New System.Drawing.Point(136, 52)
        Me.cboPreparorLocked.Name = "cboPreparorLocked"
        Me.cboPreparorLocked.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboPreparorLocked)
        Me._lbls_1.Location = New System.Drawing.Point(10, 80)
        Me._lbls_1.Name = "_lbls_1"
        Me._lbls_1.AutoSize = False
        Me._lbls_1.Text = "Title Operator"
        Me._lbls_1.Size = New System.Drawing.Size(120, 22)
        Me.fraFile.Controls.Add(Me._lbls_1)
        Me.cboOperator.Location = New System.Drawing.Point(136, 80)
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboOperator)
        Me.cboOperatorLocked.Location = New System.Drawing.Point(136, 80)
        Me.cboOperatorLocked.Name = "cboOperatorLocked"
        Me.cboOperatorLocked.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.cboOperatorLocked)
        Me.lblTrackingName.Location = New System.Drawing.Point(10, 108)
        Me.lblTrackingName.Name = "lblTrackingName"
        Me.lblTrackingName.AutoSize = False
        Me.lblTrackingName.Text = "Tracking Name"
        Me.lblTrackingName.Size = New System.Drawing.Size(120, 22)
        Me.fraFile.Controls.Add(Me.lblTrackingName)
        Me.txtTrackingName.Location = New System.Drawing.Point(136, 108)
        Me.txtTrackingName.Name = "txtTrackingName"
        Me.txtTrackingName.Size = New System.Drawing.Size(230, 22)
        Me.fraFile.Controls.Add(Me.txtTrackingName)
        Me.fraFile.Location = New System.Drawing.Point(505, 425)
        Me.fraFile.Name = "fraFile"
        Me.fraFile.Text = "File"
        Me.fraFile.Size = New System.Drawing.Size(485, 145)
        Me.Controls.Add(Me.fraFile)
        Me.cmdNext.Location = New System.Drawing.Point(10, 8)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Text = "Next"
        Me.cmdNext.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.cmdNext)
        Me.cmdFinished.Location = New System.Drawing.Point(106, 8)
        Me.cmdFinished.Name = "cmdFinished"
        Me.cmdFinished.Text = "Finished"
        Me.cmdFinished.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.cmdFinished)
        Me.RadButton1.Location = New System.Drawing.Point(202, 8)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Text = "Cancel"
        Me.RadButton1.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.RadButton1)
        Me.RadGroupBox1.Location = New System.Drawing.Point(505, 575)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(485, 40)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.BrariZaMenu1.Location = New System.Drawing.Point(10, 620)
        Me.BrariZaMenu1.Name = "BrariZaMenu1"
        Me.BrariZaMenu1.Size = New System.Drawing.Size(980, 36)
        Me.Controls.Add(Me.BrariZaMenu1)
        Me.Controls.Add(Me.MainMenu1)
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.Name = "frmUWLenderAgentCustomer"
        Me.Text = "Underwriter, Lender, Agent and Customer"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
