Partial Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FidelityCPLJackets))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCplRadioButton = New Telerik.WinControls.UI.RadRadioButton()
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
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrdersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.popupDeliveryOptions = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.ckCoverLender = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckCoverSeller = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckCoverBorrower = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckDeliverToLenderViaEmail = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckDeliverToLenderViaFax = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckDeliverToClosingAttorneyViaFax = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckIncludeBranchOfficeOnThisLetter = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckDeliverToAgentViaEmail = New Telerik.WinControls.UI.RadCheckBox()
        Me.rcDeliverViaFax = New Telerik.WinControls.UI.RadCheckBox()
        Me.rgJacket = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnLenderJacket = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.btnOwnerJacket = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketNamefordocument = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPropertyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.rgORApprovedAttorney = New Telerik.WinControls.UI.RadGridView()
        Me.rgCPL = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnGetCPL = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCPLTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.ckUseCPLAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxNameforDocument = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.rgOldRepublicCPL = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxORCPLPolicyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnDeliveryOptions = New Telerik.WinControls.UI.RadPopupEditor()
        Me.uxOPGetCPL = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxORBranch = New Telerik.WinControls.UI.RadDropDownList()
        Me.ckORUseCPLAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxORCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.rgORJackets = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblLoanPolicy = New Telerik.WinControls.UI.RadLabel()
        Me.uxORLoanPolicies = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxORPoliciesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOROwnerPolicies = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnORGetJacket = New Telerik.WinControls.UI.RadButton()
        Me.radlabel99 = New Telerik.WinControls.UI.RadLabel()
        Me.uxORPolicyType = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxAgentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.popupVoid = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnCancelVoid = New Telerik.WinControls.UI.RadButton()
        Me.btnVoid = New Telerik.WinControls.UI.RadButton()
        Me.txtVoidReason = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.btnselectApprovedAtty = New Telerik.WinControls.UI.RadButton()
        Me.btnClearApprovedAtty = New Telerik.WinControls.UI.RadButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlFidelityAttyAgent = New Telerik.WinControls.UI.RadPanel()
        Me.rgSecSettlmentCompany = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSecAgentNameforDocument = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblNameforDocSecAgent = New Telerik.WinControls.UI.RadLabel()
        Me.btnClearSettlementAgent = New Telerik.WinControls.UI.RadButton()
        Me.lblFidelitySettlementAgent = New Telerik.WinControls.UI.RadLabel()
        Me.btnFidelitySettlementAgent = New Telerik.WinControls.UI.RadButton()
        Me.rgApprovedAtty = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAttynameForDocument = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblNameforDocAtty = New Telerik.WinControls.UI.RadLabel()
        Me.lblFidelityApprovedAttorney = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGridView.SuspendLayout()
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGridView.SuspendLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupDeliveryOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupDeliveryOptions.PanelContainer.SuspendLayout()
        Me.popupDeliveryOptions.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.ckCoverLender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCoverSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckCoverBorrower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDeliverToLenderViaEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDeliverToLenderViaFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDeliverToClosingAttorneyViaFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckIncludeBranchOfficeOnThisLetter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckDeliverToAgentViaEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rcDeliverViaFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgJacket.SuspendLayout()
        CType(Me.btnLenderJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOwnerJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketNamefordocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgORApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgORApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgCPL.SuspendLayout()
        CType(Me.btnGetCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameforDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgOldRepublicCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgOldRepublicCPL.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORCPLPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDeliveryOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOPGetCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckORUseCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgORJackets, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgORJackets.SuspendLayout()
        CType(Me.lblLoanPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORLoanPolicies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORPoliciesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOROwnerPolicies, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnORGetJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.radlabel99, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxORPolicyType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupVoid.PanelContainer.SuspendLayout()
        Me.popupVoid.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoidReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnselectApprovedAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearApprovedAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFidelityAttyAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFidelityAttyAgent.SuspendLayout()
        CType(Me.rgSecSettlmentCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgSecSettlmentCompany.SuspendLayout()
        CType(Me.uxSecAgentNameforDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameforDocSecAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearSettlementAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFidelitySettlementAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFidelitySettlementAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgApprovedAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgApprovedAtty.SuspendLayout()
        CType(Me.uxAttynameForDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNameforDocAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFidelityApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxJacketsRadioButton
        '
        Me.uxJacketsRadioButton.AutoSize = False
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(418, 4)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(111, 21)
        Me.uxJacketsRadioButton.TabIndex = 5
        Me.uxJacketsRadioButton.TabStop = False
        Me.uxJacketsRadioButton.Text = "Jackets"
        '
        'uxCplRadioButton
        '
        Me.uxCplRadioButton.AutoSize = False
        Me.uxCplRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplRadioButton.Location = New System.Drawing.Point(328, 3)
        Me.uxCplRadioButton.Name = "uxCplRadioButton"
        Me.uxCplRadioButton.Size = New System.Drawing.Size(84, 21)
        Me.uxCplRadioButton.TabIndex = 4
        Me.uxCplRadioButton.TabStop = False
        Me.uxCplRadioButton.Text = "CPLs"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.s, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 693)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(957, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 63
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        Me.uxUserLabel.UseCompatibleTextRendering = False
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        's
        '
        Me.s.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s.Name = "s"
        Me.RadStatusStrip1.SetSpring(Me.s, False)
        Me.s.Text = "Docs In Cloud:"
        Me.s.TextWrap = True
        Me.s.UseCompatibleTextRendering = False
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        Me.uxDocsInCloud.UseCompatibleTextRendering = False
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        Me.uxPartnerLoginLabel.UseCompatibleTextRendering = False
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = String.Empty
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.rgORJackets)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox4)
        Me.uxControlPanel.Controls.Add(Me.uxCplRadioButton)
        Me.uxControlPanel.Controls.Add(Me.uxJacketsRadioButton)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox7)
        Me.uxControlPanel.Controls.Add(Me.popupDeliveryOptions)
        Me.uxControlPanel.Controls.Add(Me.rgJacket)
        Me.uxControlPanel.Controls.Add(Me.rgORApprovedAttorney)
        Me.uxControlPanel.Controls.Add(Me.rgCPL)
        Me.uxControlPanel.Controls.Add(Me.rgOldRepublicCPL)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(957, 693)
        Me.uxControlPanel.TabIndex = 64
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = CType(resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(920, 143)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 28
        Me.btnCredentials.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.welteTix.My.Resources.Resources.fidelity_logo_250
        Me.PictureBox1.Location = New System.Drawing.Point(4, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(266, 158)
        Me.PictureBox1.TabIndex = 31
        Me.PictureBox1.TabStop = False
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(5, 515)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(946, 172)
        Me.RadGroupBox4.TabIndex = 25
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.uxDocsWaitingBar)
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(2, 23)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "DocumentName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocumentName"
        GridViewTextBoxColumn1.Width = 210
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Saved Date"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn2.FieldName = "DocType"
        GridViewTextBoxColumn2.HeaderText = "Document Type"
        GridViewTextBoxColumn2.MaxWidth = 120
        GridViewTextBoxColumn2.MinWidth = 120
        GridViewTextBoxColumn2.Name = "DocType"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 120
        GridViewTextBoxColumn3.FieldName = "FileSize"
        GridViewTextBoxColumn3.HeaderText = "Size"
        GridViewTextBoxColumn3.MaxWidth = 80
        GridViewTextBoxColumn3.MinWidth = 80
        GridViewTextBoxColumn3.Name = "Size"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 80
        GridViewCommandColumn1.AllowResize = False
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 40
        GridViewCommandColumn2.AllowResize = False
        GridViewCommandColumn2.DefaultText = "Save"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Save"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(938, 143)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'uxDocsWaitingBar
        '
        Me.uxDocsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocsWaitingBar.Location = New System.Drawing.Point(380, 18)
        Me.uxDocsWaitingBar.Name = "uxDocsWaitingBar"
        Me.uxDocsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxDocsWaitingBar.TabIndex = 1
        Me.uxDocsWaitingBar.Text = "RadWaitingBar1"
        Me.uxDocsWaitingBar.Visible = False
        Me.uxDocsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxDocsWaitingBar.WaitingSpeed = 50
        Me.uxDocsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox7.HeaderText = "Orders"
        Me.RadGroupBox7.Location = New System.Drawing.Point(5, 365)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(946, 147)
        Me.RadGroupBox7.TabIndex = 21
        Me.RadGroupBox7.Text = "Orders"
        '
        'uxOrdersGridView
        '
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
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PolicyNumber"
        GridViewTextBoxColumn4.HeaderText = "Policy Number"
        GridViewTextBoxColumn4.Name = "PolicyNumber"
        GridViewTextBoxColumn4.Width = 246
        GridViewDateTimeColumn2.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Date Created"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "CreatedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn5.FieldName = "CreatedBy"
        GridViewTextBoxColumn5.HeaderText = "Ordered By"
        GridViewTextBoxColumn5.Name = "OrderedBy"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 117
        GridViewTextBoxColumn6.FieldName = "CPLorJacket"
        GridViewTextBoxColumn6.HeaderText = "Order Type"
        GridViewTextBoxColumn6.MaxWidth = 110
        GridViewTextBoxColumn6.MinWidth = 110
        GridViewTextBoxColumn6.Name = "OrderType"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 110
        GridViewTextBoxColumn7.FieldName = "PolicyType"
        GridViewTextBoxColumn7.HeaderText = "Policy Type"
        GridViewTextBoxColumn7.Name = "PolicyType"
        GridViewTextBoxColumn7.Width = 80
        GridViewCommandColumn3.DefaultText = "Void"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Void"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 93
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Image = Global.welteTix.My.Resources.Resources.xml
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "xml"
        GridViewCommandColumn5.DefaultText = "Policy Upload"
        GridViewCommandColumn5.FieldName = "Remit"
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "Remit"
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 120
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewDateTimeColumn2, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(935, 125)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'uxOrdersWaitingBar
        '
        Me.uxOrdersWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxOrdersWaitingBar.Location = New System.Drawing.Point(377, 39)
        Me.uxOrdersWaitingBar.Name = "uxOrdersWaitingBar"
        Me.uxOrdersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxOrdersWaitingBar.TabIndex = 1
        Me.uxOrdersWaitingBar.Text = "RadWaitingBar1"
        Me.uxOrdersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxOrdersWaitingBar.WaitingSpeed = 50
        Me.uxOrdersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'popupDeliveryOptions
        '
        Me.popupDeliveryOptions.Location = New System.Drawing.Point(299, 145)
        Me.popupDeliveryOptions.Name = "popupDeliveryOptions"
        Me.popupDeliveryOptions.PanelContainer.Controls.Add(Me.RadGroupBox2)
        Me.popupDeliveryOptions.PanelContainer.Size = New System.Drawing.Size(349, 307)
        Me.popupDeliveryOptions.Size = New System.Drawing.Size(351, 309)
        Me.popupDeliveryOptions.TabIndex = 32
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.ckCoverLender)
        Me.RadGroupBox2.Controls.Add(Me.ckCoverSeller)
        Me.RadGroupBox2.Controls.Add(Me.ckCoverBorrower)
        Me.RadGroupBox2.Controls.Add(Me.ckDeliverToLenderViaEmail)
        Me.RadGroupBox2.Controls.Add(Me.ckDeliverToLenderViaFax)
        Me.RadGroupBox2.Controls.Add(Me.ckDeliverToClosingAttorneyViaFax)
        Me.RadGroupBox2.Controls.Add(Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter)
        Me.RadGroupBox2.Controls.Add(Me.ckIncludeBranchOfficeOnThisLetter)
        Me.RadGroupBox2.Controls.Add(Me.ckDeliverToAgentViaEmail)
        Me.RadGroupBox2.Controls.Add(Me.rcDeliverViaFax)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox2.HeaderText = String.Empty
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(349, 307)
        Me.RadGroupBox2.TabIndex = 0
        '
        'ckCoverLender
        '
        Me.ckCoverLender.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckCoverLender.Location = New System.Drawing.Point(6, 279)
        Me.ckCoverLender.Name = "ckCoverLender"
        Me.ckCoverLender.Size = New System.Drawing.Size(110, 23)
        Me.ckCoverLender.TabIndex = 9
        Me.ckCoverLender.Text = "Cover Lender"
        '
        'ckCoverSeller
        '
        Me.ckCoverSeller.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckCoverSeller.Location = New System.Drawing.Point(6, 248)
        Me.ckCoverSeller.Name = "ckCoverSeller"
        Me.ckCoverSeller.Size = New System.Drawing.Size(101, 23)
        Me.ckCoverSeller.TabIndex = 8
        Me.ckCoverSeller.Text = "Cover Seller"
        '
        'ckCoverBorrower
        '
        Me.ckCoverBorrower.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckCoverBorrower.Location = New System.Drawing.Point(6, 218)
        Me.ckCoverBorrower.Name = "ckCoverBorrower"
        Me.ckCoverBorrower.Size = New System.Drawing.Size(125, 23)
        Me.ckCoverBorrower.TabIndex = 7
        Me.ckCoverBorrower.Text = "Cover Borrower"
        '
        'ckDeliverToLenderViaEmail
        '
        Me.ckDeliverToLenderViaEmail.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckDeliverToLenderViaEmail.Location = New System.Drawing.Point(6, 188)
        Me.ckDeliverToLenderViaEmail.Name = "ckDeliverToLenderViaEmail"
        Me.ckDeliverToLenderViaEmail.Size = New System.Drawing.Size(198, 23)
        Me.ckDeliverToLenderViaEmail.TabIndex = 6
        Me.ckDeliverToLenderViaEmail.Text = "Deliver to Lender via Email"
        '
        'ckDeliverToLenderViaFax
        '
        Me.ckDeliverToLenderViaFax.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckDeliverToLenderViaFax.Location = New System.Drawing.Point(6, 163)
        Me.ckDeliverToLenderViaFax.Name = "ckDeliverToLenderViaFax"
        Me.ckDeliverToLenderViaFax.Size = New System.Drawing.Size(184, 23)
        Me.ckDeliverToLenderViaFax.TabIndex = 5
        Me.ckDeliverToLenderViaFax.Text = "Deliver to Lender via Fax"
        '
        'ckDeliverToClosingAttorneyViaFax
        '
        Me.ckDeliverToClosingAttorneyViaFax.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckDeliverToClosingAttorneyViaFax.Location = New System.Drawing.Point(6, 133)
        Me.ckDeliverToClosingAttorneyViaFax.Name = "ckDeliverToClosingAttorneyViaFax"
        Me.ckDeliverToClosingAttorneyViaFax.Size = New System.Drawing.Size(250, 23)
        Me.ckDeliverToClosingAttorneyViaFax.TabIndex = 4
        Me.ckDeliverToClosingAttorneyViaFax.Text = "Deliver to Closing Attorney via Fax"
        '
        'ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter
        '
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Location = New System.Drawing.Point(6, 103)
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Name = "ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter"
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Size = New System.Drawing.Size(331, 23)
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.TabIndex = 3
        Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter.Text = "Include all Agency Branch Offices on this letter"
        '
        'ckIncludeBranchOfficeOnThisLetter
        '
        Me.ckIncludeBranchOfficeOnThisLetter.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckIncludeBranchOfficeOnThisLetter.Location = New System.Drawing.Point(6, 74)
        Me.ckIncludeBranchOfficeOnThisLetter.Name = "ckIncludeBranchOfficeOnThisLetter"
        Me.ckIncludeBranchOfficeOnThisLetter.Size = New System.Drawing.Size(252, 23)
        Me.ckIncludeBranchOfficeOnThisLetter.TabIndex = 2
        Me.ckIncludeBranchOfficeOnThisLetter.Text = "Include Branch Office on this letter"
        '
        'ckDeliverToAgentViaEmail
        '
        Me.ckDeliverToAgentViaEmail.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ckDeliverToAgentViaEmail.Location = New System.Drawing.Point(6, 44)
        Me.ckDeliverToAgentViaEmail.Name = "ckDeliverToAgentViaEmail"
        Me.ckDeliverToAgentViaEmail.Size = New System.Drawing.Size(193, 23)
        Me.ckDeliverToAgentViaEmail.TabIndex = 1
        Me.ckDeliverToAgentViaEmail.Text = "Deliver to Agent via Email"
        '
        'rcDeliverViaFax
        '
        Me.rcDeliverViaFax.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.rcDeliverViaFax.Location = New System.Drawing.Point(6, 14)
        Me.rcDeliverViaFax.Name = "rcDeliverViaFax"
        Me.rcDeliverViaFax.Size = New System.Drawing.Size(179, 23)
        Me.rcDeliverViaFax.TabIndex = 0
        Me.rcDeliverViaFax.Text = "Deliver to Agent via Fax"
        '
        'rgJacket
        '
        Me.rgJacket.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgJacket.Controls.Add(Me.btnLenderJacket)
        Me.rgJacket.Controls.Add(Me.RadLabel5)
        Me.rgJacket.Controls.Add(Me.btnOwnerJacket)
        Me.rgJacket.Controls.Add(Me.RadLabel4)
        Me.rgJacket.Controls.Add(Me.uxJacketNamefordocument)
        Me.rgJacket.Controls.Add(Me.uxJacketAgent)
        Me.rgJacket.Controls.Add(Me.uxPropertyType)
        Me.rgJacket.Controls.Add(Me.RadLabel6)
        Me.rgJacket.HeaderText = String.Empty
        Me.rgJacket.Location = New System.Drawing.Point(278, 27)
        Me.rgJacket.Name = "rgJacket"
        Me.rgJacket.Size = New System.Drawing.Size(596, 121)
        Me.rgJacket.TabIndex = 26
        '
        'btnLenderJacket
        '
        Me.btnLenderJacket.Location = New System.Drawing.Point(262, 89)
        Me.btnLenderJacket.Name = "btnLenderJacket"
        Me.btnLenderJacket.Size = New System.Drawing.Size(110, 24)
        Me.btnLenderJacket.TabIndex = 33
        Me.btnLenderJacket.Text = "Lender Jacket"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel5.Location = New System.Drawing.Point(47, 38)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(90, 20)
        Me.RadLabel5.TabIndex = 32
        Me.RadLabel5.Text = "Property Type:"
        '
        'btnOwnerJacket
        '
        Me.btnOwnerJacket.Location = New System.Drawing.Point(138, 89)
        Me.btnOwnerJacket.Name = "btnOwnerJacket"
        Me.btnOwnerJacket.Size = New System.Drawing.Size(110, 24)
        Me.btnOwnerJacket.TabIndex = 23
        Me.btnOwnerJacket.Text = "Owner Jacket"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel4.Location = New System.Drawing.Point(46, 9)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(88, 20)
        Me.RadLabel4.TabIndex = 0
        Me.RadLabel4.Text = "Issuing Agent:"
        '
        'uxJacketNamefordocument
        '
        Me.uxJacketNamefordocument.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketNamefordocument.Location = New System.Drawing.Point(171, 61)
        Me.uxJacketNamefordocument.Name = "uxJacketNamefordocument"
        Me.uxJacketNamefordocument.Size = New System.Drawing.Size(417, 20)
        Me.uxJacketNamefordocument.TabIndex = 29
        '
        'uxJacketAgent
        '
        Me.uxJacketAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketAgent.Location = New System.Drawing.Point(138, 8)
        Me.uxJacketAgent.Name = "uxJacketAgent"
        Me.uxJacketAgent.Size = New System.Drawing.Size(450, 20)
        Me.uxJacketAgent.TabIndex = 1
        '
        'uxPropertyType
        '
        Me.uxPropertyType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyType.Location = New System.Drawing.Point(138, 34)
        Me.uxPropertyType.Name = "uxPropertyType"
        Me.uxPropertyType.Size = New System.Drawing.Size(415, 20)
        Me.uxPropertyType.TabIndex = 27
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel6.Location = New System.Drawing.Point(5, 65)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(168, 20)
        Me.RadLabel6.TabIndex = 26
        Me.RadLabel6.Text = "Agent Name For Document:"
        '
        'rgORApprovedAttorney
        '
        Me.rgORApprovedAttorney.Location = New System.Drawing.Point(12, 189)
        '
        'rgORApprovedAttorney
        '
        Me.rgORApprovedAttorney.MasterTemplate.AllowAddNewRow = False
        Me.rgORApprovedAttorney.MasterTemplate.AllowDeleteRow = False
        Me.rgORApprovedAttorney.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "select"
        GridViewCheckBoxColumn1.Width = 38
        GridViewTextBoxColumn8.FieldName = "ID"
        GridViewTextBoxColumn8.HeaderText = "ID"
        GridViewTextBoxColumn8.Name = "ID"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 127
        GridViewTextBoxColumn9.FieldName = "Name"
        GridViewTextBoxColumn9.HeaderText = "Attorney Name"
        GridViewTextBoxColumn9.Name = "Name"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 587
        GridViewTextBoxColumn10.FieldName = "FaxNumber"
        GridViewTextBoxColumn10.HeaderText = "Fax Number"
        GridViewTextBoxColumn10.Name = "FaxNumber"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 172
        Me.rgORApprovedAttorney.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10})
        Me.rgORApprovedAttorney.MasterTemplate.EnableGrouping = False
        Me.rgORApprovedAttorney.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.rgORApprovedAttorney.Name = "rgORApprovedAttorney"
        Me.rgORApprovedAttorney.Size = New System.Drawing.Size(942, 134)
        Me.rgORApprovedAttorney.TabIndex = 65
        '
        'rgCPL
        '
        Me.rgCPL.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgCPL.Controls.Add(Me.btnGetCPL)
        Me.rgCPL.Controls.Add(Me.RadLabel1)
        Me.rgCPL.Controls.Add(Me.uxCPLTypes)
        Me.rgCPL.Controls.Add(Me.uxAgent)
        Me.rgCPL.Controls.Add(Me.RadLabel3)
        Me.rgCPL.Controls.Add(Me.ckUseCPLAddress)
        Me.rgCPL.Controls.Add(Me.uxNameforDocument)
        Me.rgCPL.Controls.Add(Me.uxCPLAddress)
        Me.rgCPL.Controls.Add(Me.RadLabel2)
        Me.rgCPL.HeaderText = String.Empty
        Me.rgCPL.Location = New System.Drawing.Point(278, 30)
        Me.rgCPL.Name = "rgCPL"
        Me.rgCPL.Size = New System.Drawing.Size(636, 131)
        Me.rgCPL.TabIndex = 1
        '
        'btnGetCPL
        '
        Me.btnGetCPL.Location = New System.Drawing.Point(501, 86)
        Me.btnGetCPL.Name = "btnGetCPL"
        Me.btnGetCPL.Size = New System.Drawing.Size(90, 32)
        Me.btnGetCPL.TabIndex = 23
        Me.btnGetCPL.Text = "Get CPL"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel1.Location = New System.Drawing.Point(46, 8)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(88, 20)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Issuing Agent:"
        '
        'uxCPLTypes
        '
        Me.uxCPLTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCPLTypes.Location = New System.Drawing.Point(138, 58)
        Me.uxCPLTypes.Name = "uxCPLTypes"
        Me.uxCPLTypes.Size = New System.Drawing.Size(450, 20)
        Me.uxCPLTypes.TabIndex = 29
        '
        'uxAgent
        '
        Me.uxAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxAgent.Location = New System.Drawing.Point(138, 7)
        Me.uxAgent.Name = "uxAgent"
        Me.uxAgent.Size = New System.Drawing.Size(450, 20)
        Me.uxAgent.TabIndex = 1
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel3.Location = New System.Drawing.Point(72, 59)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(62, 20)
        Me.RadLabel3.TabIndex = 28
        Me.RadLabel3.Text = "CPL Type:"
        '
        'ckUseCPLAddress
        '
        Me.ckUseCPLAddress.BackColor = System.Drawing.Color.Transparent
        Me.ckUseCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.ckUseCPLAddress.Location = New System.Drawing.Point(15, 87)
        Me.ckUseCPLAddress.Name = "ckUseCPLAddress"
        Me.ckUseCPLAddress.Size = New System.Drawing.Size(117, 20)
        Me.ckUseCPLAddress.TabIndex = 24
        Me.ckUseCPLAddress.Text = "Use CPL Address"
        '
        'uxNameforDocument
        '
        Me.uxNameforDocument.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxNameforDocument.Location = New System.Drawing.Point(170, 33)
        Me.uxNameforDocument.Name = "uxNameforDocument"
        Me.uxNameforDocument.Size = New System.Drawing.Size(418, 20)
        Me.uxNameforDocument.TabIndex = 27
        '
        'uxCPLAddress
        '
        Me.uxCPLAddress.Location = New System.Drawing.Point(138, 86)
        Me.uxCPLAddress.Name = "uxCPLAddress"
        Me.uxCPLAddress.ReadOnly = True
        Me.uxCPLAddress.Size = New System.Drawing.Size(330, 20)
        Me.uxCPLAddress.TabIndex = 25
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel2.Location = New System.Drawing.Point(2, 34)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(168, 20)
        Me.RadLabel2.TabIndex = 26
        Me.RadLabel2.Text = "Agent Name For Document:"
        '
        'rgOldRepublicCPL
        '
        Me.rgOldRepublicCPL.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgOldRepublicCPL.Controls.Add(Me.RadLabel9)
        Me.rgOldRepublicCPL.Controls.Add(Me.uxORCPLPolicyType)
        Me.rgOldRepublicCPL.Controls.Add(Me.btnDeliveryOptions)
        Me.rgOldRepublicCPL.Controls.Add(Me.uxOPGetCPL)
        Me.rgOldRepublicCPL.Controls.Add(Me.RadLabel8)
        Me.rgOldRepublicCPL.Controls.Add(Me.uxORBranch)
        Me.rgOldRepublicCPL.Controls.Add(Me.ckORUseCPLAddress)
        Me.rgOldRepublicCPL.Controls.Add(Me.uxORCPLAddress)
        Me.rgOldRepublicCPL.HeaderText = String.Empty
        Me.rgOldRepublicCPL.Location = New System.Drawing.Point(290, 25)
        Me.rgOldRepublicCPL.Name = "rgOldRepublicCPL"
        Me.rgOldRepublicCPL.Size = New System.Drawing.Size(596, 123)
        Me.rgOldRepublicCPL.TabIndex = 30
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel9.Location = New System.Drawing.Point(10, 38)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(74, 20)
        Me.RadLabel9.TabIndex = 27
        Me.RadLabel9.Text = "Policy Type:"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxORCPLPolicyType
        '
        Me.uxORCPLPolicyType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxORCPLPolicyType.Location = New System.Drawing.Point(88, 38)
        Me.uxORCPLPolicyType.Name = "uxORCPLPolicyType"
        Me.uxORCPLPolicyType.Size = New System.Drawing.Size(189, 20)
        Me.uxORCPLPolicyType.TabIndex = 28
        '
        'btnDeliveryOptions
        '
        Me.btnDeliveryOptions.AssociatedControl = Me.popupDeliveryOptions
        Me.btnDeliveryOptions.Location = New System.Drawing.Point(10, 91)
        Me.btnDeliveryOptions.Name = "btnDeliveryOptions"
        Me.btnDeliveryOptions.ShowTextBox = False
        Me.btnDeliveryOptions.Size = New System.Drawing.Size(156, 20)
        Me.btnDeliveryOptions.TabIndex = 26
        Me.btnDeliveryOptions.Text = "Delivery Options"
        '
        'uxOPGetCPL
        '
        Me.uxOPGetCPL.Location = New System.Drawing.Point(366, 89)
        Me.uxOPGetCPL.Name = "uxOPGetCPL"
        Me.uxOPGetCPL.Size = New System.Drawing.Size(110, 24)
        Me.uxOPGetCPL.TabIndex = 23
        Me.uxOPGetCPL.Text = "Get CPL"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel8.Location = New System.Drawing.Point(10, 16)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(49, 20)
        Me.RadLabel8.TabIndex = 0
        Me.RadLabel8.Text = "Branch:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxORBranch
        '
        Me.uxORBranch.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxORBranch.Location = New System.Drawing.Point(65, 16)
        Me.uxORBranch.Name = "uxORBranch"
        Me.uxORBranch.Size = New System.Drawing.Size(501, 20)
        Me.uxORBranch.TabIndex = 1
        '
        'ckORUseCPLAddress
        '
        Me.ckORUseCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.ckORUseCPLAddress.Location = New System.Drawing.Point(9, 61)
        Me.ckORUseCPLAddress.Name = "ckORUseCPLAddress"
        Me.ckORUseCPLAddress.Size = New System.Drawing.Size(117, 20)
        Me.ckORUseCPLAddress.TabIndex = 24
        Me.ckORUseCPLAddress.Text = "Use CPL Address"
        '
        'uxORCPLAddress
        '
        Me.uxORCPLAddress.Location = New System.Drawing.Point(132, 60)
        Me.uxORCPLAddress.Name = "uxORCPLAddress"
        Me.uxORCPLAddress.ReadOnly = True
        Me.uxORCPLAddress.Size = New System.Drawing.Size(330, 20)
        Me.uxORCPLAddress.TabIndex = 25
        '
        'rgORJackets
        '
        Me.rgORJackets.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgORJackets.Controls.Add(Me.lblLoanPolicy)
        Me.rgORJackets.Controls.Add(Me.uxORLoanPolicies)
        Me.rgORJackets.Controls.Add(Me.uxORPoliciesLabel)
        Me.rgORJackets.Controls.Add(Me.uxOROwnerPolicies)
        Me.rgORJackets.Controls.Add(Me.btnORGetJacket)
        Me.rgORJackets.Controls.Add(Me.radlabel99)
        Me.rgORJackets.Controls.Add(Me.uxORPolicyType)
        Me.rgORJackets.HeaderText = String.Empty
        Me.rgORJackets.Location = New System.Drawing.Point(278, 31)
        Me.rgORJackets.Name = "rgORJackets"
        Me.rgORJackets.Size = New System.Drawing.Size(596, 123)
        Me.rgORJackets.TabIndex = 31
        '
        'lblLoanPolicy
        '
        Me.lblLoanPolicy.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblLoanPolicy.Location = New System.Drawing.Point(4, 37)
        Me.lblLoanPolicy.Name = "lblLoanPolicy"
        Me.lblLoanPolicy.Size = New System.Drawing.Size(75, 20)
        Me.lblLoanPolicy.TabIndex = 26
        Me.lblLoanPolicy.Text = "Loan Policy:"
        Me.lblLoanPolicy.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxORLoanPolicies
        '
        Me.uxORLoanPolicies.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxORLoanPolicies.Location = New System.Drawing.Point(90, 38)
        Me.uxORLoanPolicies.Name = "uxORLoanPolicies"
        Me.uxORLoanPolicies.Size = New System.Drawing.Size(476, 20)
        Me.uxORLoanPolicies.TabIndex = 27
        '
        'uxORPoliciesLabel
        '
        Me.uxORPoliciesLabel.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxORPoliciesLabel.Location = New System.Drawing.Point(3, 64)
        Me.uxORPoliciesLabel.Name = "uxORPoliciesLabel"
        Me.uxORPoliciesLabel.Size = New System.Drawing.Size(85, 20)
        Me.uxORPoliciesLabel.TabIndex = 24
        Me.uxORPoliciesLabel.Text = "Owner Policy:"
        Me.uxORPoliciesLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxOROwnerPolicies
        '
        Me.uxOROwnerPolicies.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOROwnerPolicies.Location = New System.Drawing.Point(90, 65)
        Me.uxOROwnerPolicies.Name = "uxOROwnerPolicies"
        Me.uxOROwnerPolicies.Size = New System.Drawing.Size(476, 20)
        Me.uxOROwnerPolicies.TabIndex = 25
        '
        'btnORGetJacket
        '
        Me.btnORGetJacket.Location = New System.Drawing.Point(438, 89)
        Me.btnORGetJacket.Name = "btnORGetJacket"
        Me.btnORGetJacket.Size = New System.Drawing.Size(110, 24)
        Me.btnORGetJacket.TabIndex = 23
        Me.btnORGetJacket.Text = "Get Jacket"
        '
        'radlabel99
        '
        Me.radlabel99.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.radlabel99.Location = New System.Drawing.Point(13, 11)
        Me.radlabel99.Name = "radlabel99"
        Me.radlabel99.Size = New System.Drawing.Size(74, 20)
        Me.radlabel99.TabIndex = 0
        Me.radlabel99.Text = "Policy Type:"
        Me.radlabel99.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxORPolicyType
        '
        Me.uxORPolicyType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxORPolicyType.Location = New System.Drawing.Point(90, 12)
        Me.uxORPolicyType.Name = "uxORPolicyType"
        Me.uxORPolicyType.Size = New System.Drawing.Size(476, 20)
        Me.uxORPolicyType.TabIndex = 1
        '
        'uxAgentsWaitingBar
        '
        Me.uxAgentsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxAgentsWaitingBar.Location = New System.Drawing.Point(350, 50)
        Me.uxAgentsWaitingBar.Name = "uxAgentsWaitingBar"
        Me.uxAgentsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxAgentsWaitingBar.TabIndex = 30
        Me.uxAgentsWaitingBar.Text = "RadWaitingBar1"
        Me.uxAgentsWaitingBar.Visible = False
        Me.uxAgentsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxAgentsWaitingBar.WaitingSpeed = 50
        Me.uxAgentsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'popupVoid
        '
        Me.popupVoid.Location = New System.Drawing.Point(497, 350)
        Me.popupVoid.Name = "popupVoid"
        Me.popupVoid.PanelContainer.Controls.Add(Me.RadGroupBox1)
        Me.popupVoid.PanelContainer.Size = New System.Drawing.Size(410, 140)
        Me.popupVoid.Size = New System.Drawing.Size(412, 142)
        Me.popupVoid.TabIndex = 27
        Me.popupVoid.Visible = False
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.btnCancelVoid)
        Me.RadGroupBox1.Controls.Add(Me.btnVoid)
        Me.RadGroupBox1.Controls.Add(Me.txtVoidReason)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Void"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(410, 140)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Void"
        '
        'btnCancelVoid
        '
        Me.btnCancelVoid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.btnCancelVoid.Location = New System.Drawing.Point(286, 98)
        Me.btnCancelVoid.Name = "btnCancelVoid"
        Me.btnCancelVoid.Size = New System.Drawing.Size(110, 24)
        Me.btnCancelVoid.TabIndex = 35
        Me.btnCancelVoid.Text = "Cancel"
        '
        'btnVoid
        '
        Me.btnVoid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.btnVoid.Location = New System.Drawing.Point(173, 98)
        Me.btnVoid.Name = "btnVoid"
        Me.btnVoid.Size = New System.Drawing.Size(103, 24)
        Me.btnVoid.TabIndex = 34
        Me.btnVoid.Text = "Void"
        '
        'txtVoidReason
        '
        Me.txtVoidReason.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVoidReason.Location = New System.Drawing.Point(10, 36)
        Me.txtVoidReason.Multiline = True
        Me.txtVoidReason.Name = "txtVoidReason"
        Me.txtVoidReason.RootElement.StretchVertically = True
        Me.txtVoidReason.Size = New System.Drawing.Size(395, 54)
        Me.txtVoidReason.TabIndex = 1
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(6, 18)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(54, 21)
        Me.RadLabel7.TabIndex = 0
        Me.RadLabel7.Text = "Reason:"
        '
        'btnselectApprovedAtty
        '
        Me.btnselectApprovedAtty.Location = New System.Drawing.Point(367, 14)
        Me.btnselectApprovedAtty.Name = "btnselectApprovedAtty"
        Me.btnselectApprovedAtty.Size = New System.Drawing.Size(82, 24)
        Me.btnselectApprovedAtty.TabIndex = 33
        Me.btnselectApprovedAtty.Text = "Select"
        '
        'btnClearApprovedAtty
        '
        Me.btnClearApprovedAtty.Location = New System.Drawing.Point(366, 44)
        Me.btnClearApprovedAtty.Name = "btnClearApprovedAtty"
        Me.btnClearApprovedAtty.Size = New System.Drawing.Size(83, 24)
        Me.btnClearApprovedAtty.TabIndex = 32
        Me.btnClearApprovedAtty.Text = "Clear"
        Me.btnClearApprovedAtty.Visible = False
        '
        'pnlFidelityAttyAgent
        '
        Me.pnlFidelityAttyAgent.Controls.Add(Me.rgSecSettlmentCompany)
        Me.pnlFidelityAttyAgent.Controls.Add(Me.rgApprovedAtty)
        Me.pnlFidelityAttyAgent.Location = New System.Drawing.Point(4, 179)
        Me.pnlFidelityAttyAgent.Name = "pnlFidelityAttyAgent"
        Me.pnlFidelityAttyAgent.Size = New System.Drawing.Size(947, 178)
        Me.pnlFidelityAttyAgent.TabIndex = 65
        '
        'rgSecSettlmentCompany
        '
        Me.rgSecSettlmentCompany.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgSecSettlmentCompany.Controls.Add(Me.uxSecAgentNameforDocument)
        Me.rgSecSettlmentCompany.Controls.Add(Me.lblNameforDocSecAgent)
        Me.rgSecSettlmentCompany.Controls.Add(Me.btnClearSettlementAgent)
        Me.rgSecSettlmentCompany.Controls.Add(Me.lblFidelitySettlementAgent)
        Me.rgSecSettlmentCompany.Controls.Add(Me.btnFidelitySettlementAgent)
        Me.rgSecSettlmentCompany.HeaderText = "Secondary Settlement Agent"
        Me.rgSecSettlmentCompany.Location = New System.Drawing.Point(479, 11)
        Me.rgSecSettlmentCompany.Name = "rgSecSettlmentCompany"
        Me.rgSecSettlmentCompany.Size = New System.Drawing.Size(462, 164)
        Me.rgSecSettlmentCompany.TabIndex = 1
        Me.rgSecSettlmentCompany.Text = "Secondary Settlement Agent"
        '
        'uxSecAgentNameforDocument
        '
        Me.uxSecAgentNameforDocument.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSecAgentNameforDocument.Location = New System.Drawing.Point(173, 134)
        Me.uxSecAgentNameforDocument.Name = "uxSecAgentNameforDocument"
        Me.uxSecAgentNameforDocument.Size = New System.Drawing.Size(286, 20)
        Me.uxSecAgentNameforDocument.TabIndex = 38
        Me.uxSecAgentNameforDocument.Visible = False
        '
        'lblNameforDocSecAgent
        '
        Me.lblNameforDocSecAgent.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblNameforDocSecAgent.Location = New System.Drawing.Point(5, 135)
        Me.lblNameforDocSecAgent.Name = "lblNameforDocSecAgent"
        Me.lblNameforDocSecAgent.Size = New System.Drawing.Size(168, 20)
        Me.lblNameforDocSecAgent.TabIndex = 37
        Me.lblNameforDocSecAgent.Text = "Agent Name For Document:"
        Me.lblNameforDocSecAgent.Visible = False
        '
        'btnClearSettlementAgent
        '
        Me.btnClearSettlementAgent.Location = New System.Drawing.Point(368, 44)
        Me.btnClearSettlementAgent.Name = "btnClearSettlementAgent"
        Me.btnClearSettlementAgent.Size = New System.Drawing.Size(83, 24)
        Me.btnClearSettlementAgent.TabIndex = 35
        Me.btnClearSettlementAgent.Text = "Clear"
        Me.btnClearSettlementAgent.Visible = False
        '
        'lblFidelitySettlementAgent
        '
        Me.lblFidelitySettlementAgent.AutoSize = False
        Me.lblFidelitySettlementAgent.Location = New System.Drawing.Point(6, 20)
        Me.lblFidelitySettlementAgent.Name = "lblFidelitySettlementAgent"
        Me.lblFidelitySettlementAgent.Size = New System.Drawing.Size(356, 111)
        Me.lblFidelitySettlementAgent.TabIndex = 34
        '
        'btnFidelitySettlementAgent
        '
        Me.btnFidelitySettlementAgent.Location = New System.Drawing.Point(368, 14)
        Me.btnFidelitySettlementAgent.Name = "btnFidelitySettlementAgent"
        Me.btnFidelitySettlementAgent.Size = New System.Drawing.Size(82, 24)
        Me.btnFidelitySettlementAgent.TabIndex = 33
        Me.btnFidelitySettlementAgent.Text = "Select"
        '
        'rgApprovedAtty
        '
        Me.rgApprovedAtty.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgApprovedAtty.Controls.Add(Me.uxAttynameForDocument)
        Me.rgApprovedAtty.Controls.Add(Me.lblNameforDocAtty)
        Me.rgApprovedAtty.Controls.Add(Me.btnClearApprovedAtty)
        Me.rgApprovedAtty.Controls.Add(Me.lblFidelityApprovedAttorney)
        Me.rgApprovedAtty.Controls.Add(Me.btnselectApprovedAtty)
        Me.rgApprovedAtty.HeaderText = "Approved Attorney"
        Me.rgApprovedAtty.Location = New System.Drawing.Point(8, 9)
        Me.rgApprovedAtty.Name = "rgApprovedAtty"
        Me.rgApprovedAtty.Size = New System.Drawing.Size(465, 166)
        Me.rgApprovedAtty.TabIndex = 0
        Me.rgApprovedAtty.Text = "Approved Attorney"
        '
        'uxAttynameForDocument
        '
        Me.uxAttynameForDocument.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxAttynameForDocument.Location = New System.Drawing.Point(174, 137)
        Me.uxAttynameForDocument.Name = "uxAttynameForDocument"
        Me.uxAttynameForDocument.Size = New System.Drawing.Size(286, 20)
        Me.uxAttynameForDocument.TabIndex = 36
        Me.uxAttynameForDocument.Visible = False
        '
        'lblNameforDocAtty
        '
        Me.lblNameforDocAtty.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.lblNameforDocAtty.Location = New System.Drawing.Point(5, 137)
        Me.lblNameforDocAtty.Name = "lblNameforDocAtty"
        Me.lblNameforDocAtty.Size = New System.Drawing.Size(168, 20)
        Me.lblNameforDocAtty.TabIndex = 35
        Me.lblNameforDocAtty.Text = "Agent Name For Document:"
        Me.lblNameforDocAtty.Visible = False
        '
        'lblFidelityApprovedAttorney
        '
        Me.lblFidelityApprovedAttorney.AutoSize = False
        Me.lblFidelityApprovedAttorney.Location = New System.Drawing.Point(6, 20)
        Me.lblFidelityApprovedAttorney.Name = "lblFidelityApprovedAttorney"
        Me.lblFidelityApprovedAttorney.Size = New System.Drawing.Size(356, 111)
        Me.lblFidelityApprovedAttorney.TabIndex = 34
        '
        'FidelityCPLJackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(957, 722)
        Me.Controls.Add(Me.uxAgentsWaitingBar)
        Me.Controls.Add(Me.popupVoid)
        Me.Controls.Add(Me.pnlFidelityAttyAgent)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "FidelityCPLJackets"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Fidelity CPL/Jackets"
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        Me.uxDocumentsGridView.PerformLayout()
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGridView.ResumeLayout(False)
        Me.uxOrdersGridView.PerformLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupDeliveryOptions.PanelContainer.ResumeLayout(False)
        CType(Me.popupDeliveryOptions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupDeliveryOptions.ResumeLayout(False)
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.ckCoverLender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCoverSeller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckCoverBorrower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDeliverToLenderViaEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDeliverToLenderViaFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDeliverToClosingAttorneyViaFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeAllOfTheAgencyBranchOfficesOnThisLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckIncludeBranchOfficeOnThisLetter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckDeliverToAgentViaEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rcDeliverViaFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgJacket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgJacket.ResumeLayout(False)
        Me.rgJacket.PerformLayout()
        CType(Me.btnLenderJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOwnerJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketNamefordocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgORApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgORApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgCPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgCPL.ResumeLayout(False)
        Me.rgCPL.PerformLayout()
        CType(Me.btnGetCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameforDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgOldRepublicCPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgOldRepublicCPL.ResumeLayout(False)
        Me.rgOldRepublicCPL.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORCPLPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDeliveryOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOPGetCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORBranch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckORUseCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgORJackets, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgORJackets.ResumeLayout(False)
        Me.rgORJackets.PerformLayout()
        CType(Me.lblLoanPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORLoanPolicies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORPoliciesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOROwnerPolicies, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnORGetJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.radlabel99, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxORPolicyType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.PanelContainer.ResumeLayout(False)
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoidReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnselectApprovedAtty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearApprovedAtty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFidelityAttyAgent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFidelityAttyAgent.ResumeLayout(False)
        CType(Me.rgSecSettlmentCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgSecSettlmentCompany.ResumeLayout(False)
        Me.rgSecSettlmentCompany.PerformLayout()
        CType(Me.uxSecAgentNameforDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameforDocSecAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearSettlementAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFidelitySettlementAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFidelitySettlementAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgApprovedAtty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgApprovedAtty.ResumeLayout(False)
        Me.rgApprovedAtty.PerformLayout()
        CType(Me.uxAttynameForDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNameforDocAtty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFidelityApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
