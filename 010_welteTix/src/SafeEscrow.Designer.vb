Partial Class SafeEscrow
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn12 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn11 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(SafeEscrow))
        Dim GridViewComboBoxColumn13 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCheckBoxColumn13 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn14 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn32 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn14 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn14 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn33 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition12 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn34 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition10 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn15 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn2 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn11 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        uxDisbursements = New Telerik.WinControls.UI.RadGridView()
        GridWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        OpenFileDialog1 = New OpenFileDialog()
        btnSubmit = New Telerik.WinControls.UI.RadButton()
        ImageList1 = New ImageList(components)
        btnClose = New Telerik.WinControls.UI.RadButton()
        RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        uxBranch = New Telerik.WinControls.UI.RadDropDownList()
        uxUnderwriter = New Telerik.WinControls.UI.RadDropDownList()
        RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        PictureBox1 = New PictureBox()
        RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        rpTransaction = New Telerik.WinControls.UI.RadPageViewPage()
        ckSubmitFinalLedger = New Telerik.WinControls.UI.RadCheckBox()
        RadPageView2 = New Telerik.WinControls.UI.RadPageView()
        Proceeds = New Telerik.WinControls.UI.RadPageViewPage()
        uxReceipts = New Telerik.WinControls.UI.RadGridView()
        Disbursements = New Telerik.WinControls.UI.RadPageViewPage()
        rpHistory = New Telerik.WinControls.UI.RadPageViewPage()
        TableLayoutPanel5 = New TableLayoutPanel()
        uxSafeEscrowOrders = New Telerik.WinControls.UI.RadGridView()
        uxOrderswaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        DotsRingWaitingBarIndicatorElement5 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        TableLayoutPanel10 = New TableLayoutPanel()
        btnReleaseAllHolds = New Telerik.WinControls.UI.RadButton()
        btnReleaseHold = New Telerik.WinControls.UI.RadButton()
        uxHoldsGrid = New Telerik.WinControls.UI.RadGridView()
        uxHoldsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        uxExceptionsGrid = New Telerik.WinControls.UI.RadGridView()
        uxExceptionsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        TableLayoutPanel7 = New TableLayoutPanel()
        RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        TableLayoutPanel9 = New TableLayoutPanel()
        btnUploadDocs = New Telerik.WinControls.UI.RadButton()
        TableLayoutPanel8 = New TableLayoutPanel()
        btnSubmitDocs = New Telerik.WinControls.UI.RadButton()
        uxDocs = New Telerik.WinControls.UI.RadGridView()
        uxDocsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        DotsRingWaitingBarIndicatorElement4 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        lblFundsRelease = New Telerik.WinControls.UI.RadLabel()
        ckFinalLedger = New Telerik.WinControls.UI.RadCheckBox()
        RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        uxAvailableActions = New Telerik.WinControls.UI.RadDropDownList()
        btnActionSubmit = New Telerik.WinControls.UI.RadButton()
        popUpPrintChecks = New Telerik.WinControls.UI.RadPopupContainer()
        TableLayoutPanel1 = New TableLayoutPanel()
        uxPrintableChecksGrid = New Telerik.WinControls.UI.RadGridView()
        TableLayoutPanel2 = New TableLayoutPanel()
        btnPrintAll = New Telerik.WinControls.UI.RadButton()
        btnClosePrintCheck = New Telerik.WinControls.UI.RadButton()
        btnPrintCheck = New Telerik.WinControls.UI.RadButton()
        RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        mnuClose = New Telerik.WinControls.UI.RadMenuButtonItem()
        popupAuthCode = New Telerik.WinControls.UI.RadPopupContainer()
        TableLayoutPanel3 = New TableLayoutPanel()
        RadMenu2 = New Telerik.WinControls.UI.RadMenu()
        RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        mnuCloseReleaseFunds = New Telerik.WinControls.UI.RadMenuButtonItem()
        txtreleaseHoldMessage = New Telerik.WinControls.UI.RadTextBox()
        txtAuthCode = New Telerik.WinControls.UI.RadMaskedEditBox()
        RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        TableLayoutPanel4 = New TableLayoutPanel()
        btnAuthCodeCancel = New Telerik.WinControls.UI.RadButton()
        btnAuthCodeSubmit = New Telerik.WinControls.UI.RadButton()
        btnCredentials = New Telerik.WinControls.UI.RadButton()
        RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        uxUser = New Telerik.WinControls.UI.RadLabelElement()
        CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        btnWebsite = New Telerik.WinControls.UI.RadButton()
        btnRefresh = New Telerik.WinControls.UI.RadButton()
        OpenFileDialog2 = New OpenFileDialog()
        RadButton1 = New Telerik.WinControls.UI.RadButton()
        CType(uxDisbursements, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxDisbursements.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(GridWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxUploadDocumentsButton, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsLabel, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsGridView, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsGridView.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnSubmit, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnClose, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadLabel1, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxBranch, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxUnderwriter, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadLabel2, ComponentModel.ISupportInitialize).BeginInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadPageView1, ComponentModel.ISupportInitialize).BeginInit()
        RadPageView1.SuspendLayout()
        rpTransaction.SuspendLayout()
        CType(ckSubmitFinalLedger, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadPageView2, ComponentModel.ISupportInitialize).BeginInit()
        RadPageView2.SuspendLayout()
        Proceeds.SuspendLayout()
        CType(uxReceipts, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxReceipts.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        uxReceipts.SuspendLayout()
        Disbursements.SuspendLayout()
        rpHistory.SuspendLayout()
        TableLayoutPanel5.SuspendLayout()
        CType(uxSafeEscrowOrders, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxSafeEscrowOrders.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        uxSafeEscrowOrders.SuspendLayout()
        CType(uxOrderswaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadGroupBox2, ComponentModel.ISupportInitialize).BeginInit()
        RadGroupBox2.SuspendLayout()
        TableLayoutPanel10.SuspendLayout()
        CType(btnReleaseAllHolds, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnReleaseHold, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxHoldsGrid, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxHoldsGrid.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        uxHoldsGrid.SuspendLayout()
        CType(uxHoldsWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadGroupBox1, ComponentModel.ISupportInitialize).BeginInit()
        RadGroupBox1.SuspendLayout()
        CType(uxExceptionsGrid, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxExceptionsGrid.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        uxExceptionsGrid.SuspendLayout()
        CType(uxExceptionsWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel7.SuspendLayout()
        CType(RadGroupBox4, ComponentModel.ISupportInitialize).BeginInit()
        RadGroupBox4.SuspendLayout()
        TableLayoutPanel9.SuspendLayout()
        CType(btnUploadDocs, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel8.SuspendLayout()
        CType(btnSubmitDocs, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxDocs, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxDocs.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        uxDocs.SuspendLayout()
        CType(uxDocsWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadGroupBox3, ComponentModel.ISupportInitialize).BeginInit()
        RadGroupBox3.SuspendLayout()
        CType(lblFundsRelease, ComponentModel.ISupportInitialize).BeginInit()
        CType(ckFinalLedger, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadLabel4, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAvailableActions, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnActionSubmit, ComponentModel.ISupportInitialize).BeginInit()
        CType(popUpPrintChecks, ComponentModel.ISupportInitialize).BeginInit()
        popUpPrintChecks.PanelContainer.SuspendLayout()
        popUpPrintChecks.SuspendLayout()
        TableLayoutPanel1.SuspendLayout()
        CType(uxPrintableChecksGrid, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxPrintableChecksGrid.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel2.SuspendLayout()
        CType(btnPrintAll, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnClosePrintCheck, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnPrintCheck, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadMenu1, ComponentModel.ISupportInitialize).BeginInit()
        RadMenu1.SuspendLayout()
        CType(RadLabel7, ComponentModel.ISupportInitialize).BeginInit()
        CType(popupAuthCode, ComponentModel.ISupportInitialize).BeginInit()
        popupAuthCode.PanelContainer.SuspendLayout()
        popupAuthCode.SuspendLayout()
        TableLayoutPanel3.SuspendLayout()
        CType(RadMenu2, ComponentModel.ISupportInitialize).BeginInit()
        RadMenu2.SuspendLayout()
        CType(RadLabel8, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtreleaseHoldMessage, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtAuthCode, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadLabel5, ComponentModel.ISupportInitialize).BeginInit()
        TableLayoutPanel4.SuspendLayout()
        CType(btnAuthCodeCancel, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnAuthCodeSubmit, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnCredentials, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadStatusStrip1, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnWebsite, ComponentModel.ISupportInitialize).BeginInit()
        CType(btnRefresh, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadButton1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' uxDisbursements
        ' 
        uxDisbursements.Dock = DockStyle.Fill
        uxDisbursements.Font = New Font("Segoe UI", 8.25F)
        uxDisbursements.Location = New Point(0, 0)
        ' 
        ' uxDisbursements
        ' 
        uxDisbursements.MasterTemplate.AllowAddNewRow = False
        uxDisbursements.MasterTemplate.AllowDeleteRow = False
        uxDisbursements.MasterTemplate.AutoExpandGroups = True
        uxDisbursements.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn1.FieldName = "CheckOrWire"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.IsVisible = False
        GridViewComboBoxColumn1.Name = "CheckOrWire"
        GridViewComboBoxColumn1.Width = 59
        GridViewCheckBoxColumn1.FieldName = "Group"
        GridViewCheckBoxColumn1.HeaderText = "Group"
        GridViewCheckBoxColumn1.Name = "Group"
        GridViewCheckBoxColumn1.Width = 55
        GridViewDecimalColumn1.FieldName = "Description"
        GridViewDecimalColumn1.HeaderText = "Description"
        GridViewDecimalColumn1.Name = "Description"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.TextAlignment = ContentAlignment.MiddleLeft
        GridViewDecimalColumn1.ThousandsSeparator = True
        GridViewDecimalColumn1.Width = 487
        GridViewDecimalColumn2.FieldName = "Amount"
        GridViewDecimalColumn2.FormatString = "{0:C}"
        GridViewDecimalColumn2.HeaderText = "Amount"
        GridViewDecimalColumn2.Name = "Amount"
        GridViewDecimalColumn2.ReadOnly = True
        GridViewDecimalColumn2.Width = 119
        GridViewTextBoxColumn1.FieldName = "Payee"
        GridViewTextBoxColumn1.HeaderText = "Payee"
        GridViewTextBoxColumn1.Name = "Payee"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 335
        GridViewTextBoxColumn20.FieldName = "HoldStatus"
        GridViewTextBoxColumn20.HeaderText = "Hold Status"
        GridViewTextBoxColumn20.Name = "HoldStatus"
        GridViewTextBoxColumn20.ReadOnly = True
        GridViewTextBoxColumn20.Width = 76
        uxDisbursements.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn1, GridViewCheckBoxColumn1, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn1, GridViewTextBoxColumn20})
        uxDisbursements.MasterTemplate.EnableGrouping = False
        uxDisbursements.MasterTemplate.ViewDefinition = TableViewDefinition1
        uxDisbursements.Name = "uxDisbursements"
        uxDisbursements.Size = New Size(1089, 278)
        uxDisbursements.TabIndex = 3
        ' 
        ' GridWaitingBar
        ' 
        GridWaitingBar.Anchor = AnchorStyles.None
        GridWaitingBar.BackColor = Color.White
        GridWaitingBar.Location = New Point(468, 92)
        GridWaitingBar.Name = "GridWaitingBar"
        GridWaitingBar.Size = New Size(88, 88)
        GridWaitingBar.TabIndex = 1
        GridWaitingBar.Text = "RadWaitingBar1"
        GridWaitingBar.Visible = False
        GridWaitingBar.WaitingIndicators.Add(DotsRingWaitingBarIndicatorElement2)
        GridWaitingBar.WaitingSpeed = 50
        GridWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        ' 
        ' DotsRingWaitingBarIndicatorElement2
        ' 
        DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        ' 
        ' uxUploadDocumentsButton
        ' 
        uxUploadDocumentsButton.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        uxUploadDocumentsButton.AutoSize = True
        uxUploadDocumentsButton.BackColor = Color.FromArgb(CByte(191), CByte(219), CByte(255))
        uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        uxUploadDocumentsButton.Location = New Point(1055, 337)
        uxUploadDocumentsButton.Margin = New Padding(1)
        uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        uxUploadDocumentsButton.Size = New Size(34, 34)
        uxUploadDocumentsButton.TabIndex = 26
        uxUploadDocumentsButton.TabStop = False
        ' 
        ' uxAttachDocumentsLabel
        ' 
        uxAttachDocumentsLabel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        uxAttachDocumentsLabel.Font = New Font("Segoe UI", 10F)
        uxAttachDocumentsLabel.Location = New Point(10, 294)
        uxAttachDocumentsLabel.Margin = New Padding(1)
        uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        uxAttachDocumentsLabel.Size = New Size(197, 21)
        uxAttachDocumentsLabel.TabIndex = 27
        uxAttachDocumentsLabel.Text = "Attach Supporting Documents: "
        ' 
        ' uxAttachDocumentsGridView
        ' 
        uxAttachDocumentsGridView.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        uxAttachDocumentsGridView.Font = New Font("Segoe UI", 10F)
        uxAttachDocumentsGridView.Location = New Point(5, 332)
        uxAttachDocumentsGridView.Margin = New Padding(1)
        ' 
        ' uxAttachDocumentsGridView
        ' 
        uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        uxAttachDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        uxAttachDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn12.FieldName = "Selected"
        GridViewCheckBoxColumn12.HeaderText = ""
        GridViewCheckBoxColumn12.Name = "Selected"
        GridViewCheckBoxColumn12.Width = 43
        GridViewTextBoxColumn2.FieldName = "DocName"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "DocName"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 588
        GridViewTextBoxColumn3.FieldName = "Path"
        GridViewTextBoxColumn3.HeaderText = "Path"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "Path"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.VisibleInColumnChooser = False
        GridViewTextBoxColumn4.FieldName = "DocumentId"
        GridViewTextBoxColumn4.HeaderText = "Document ID"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "DocumentId"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewComboBoxColumn11.FieldName = "DocumentType"
        GridViewComboBoxColumn11.HeaderText = "Document Type"
        GridViewComboBoxColumn11.Name = "DocumentType"
        GridViewComboBoxColumn11.Width = 414
        uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn12, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewComboBoxColumn11})
        uxAttachDocumentsGridView.MasterTemplate.EnableGrouping = False
        uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        uxAttachDocumentsGridView.ShowGroupPanel = False
        uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        uxAttachDocumentsGridView.Size = New Size(1044, 165)
        uxAttachDocumentsGridView.TabIndex = 25
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        ' 
        ' btnSubmit
        ' 
        btnSubmit.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnSubmit.Font = New Font("Segoe UI", 10.25F)
        btnSubmit.Location = New Point(927, 500)
        btnSubmit.Name = "btnSubmit"
        btnSubmit.Size = New Size(147, 24)
        btnSubmit.TabIndex = 28
        btnSubmit.Text = "Start Transaction"
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth8Bit
        ImageList1.ImageSize = New Size(16, 16)
        ImageList1.TransparentColor = Color.Transparent
        ' 
        ' btnClose
        ' 
        btnClose.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnClose.Font = New Font("Segoe UI", 10.25F)
        btnClose.Location = New Point(1018, 685)
        btnClose.Name = "btnClose"
        btnClose.Size = New Size(92, 24)
        btnClose.TabIndex = 29
        btnClose.Text = "Close"
        ' 
        ' RadLabel1
        ' 
        RadLabel1.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        RadLabel1.Font = New Font("Segoe UI", 10.25F)
        RadLabel1.Location = New Point(416, 25)
        RadLabel1.Name = "RadLabel1"
        RadLabel1.Size = New Size(53, 22)
        RadLabel1.TabIndex = 30
        RadLabel1.Text = "Branch:"
        ' 
        ' uxBranch
        ' 
        uxBranch.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        uxBranch.Location = New Point(472, 24)
        uxBranch.Name = "uxBranch"
        uxBranch.Size = New Size(352, 20)
        uxBranch.TabIndex = 31
        ' 
        ' uxUnderwriter
        ' 
        uxUnderwriter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        uxUnderwriter.Location = New Point(474, 59)
        uxUnderwriter.Name = "uxUnderwriter"
        uxUnderwriter.Size = New Size(350, 20)
        uxUnderwriter.TabIndex = 33
        ' 
        ' RadLabel2
        ' 
        RadLabel2.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        RadLabel2.Font = New Font("Segoe UI", 10.25F)
        RadLabel2.Location = New Point(387, 60)
        RadLabel2.Name = "RadLabel2"
        RadLabel2.Size = New Size(84, 22)
        RadLabel2.TabIndex = 32
        RadLabel2.Text = "Underwriter:"
        ' 
        ' PictureBox1
        ' 
        PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), Image)
        PictureBox1.Location = New Point(12, 2)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New Size(221, 95)
        PictureBox1.TabIndex = 36
        PictureBox1.TabStop = False
        ' 
        ' RadPageView1
        ' 
        RadPageView1.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        RadPageView1.Controls.Add(rpTransaction)
        RadPageView1.Controls.Add(rpHistory)
        RadPageView1.Font = New Font("Segoe UI", 11.25F)
        RadPageView1.Location = New Point(2, 101)
        RadPageView1.Name = "RadPageView1"
        RadPageView1.SelectedPage = rpTransaction
        RadPageView1.Size = New Size(1121, 578)
        RadPageView1.TabIndex = 38
        CType(RadPageView1.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll
        ' 
        ' rpTransaction
        ' 
        rpTransaction.Controls.Add(ckSubmitFinalLedger)
        rpTransaction.Controls.Add(RadPageView2)
        rpTransaction.Controls.Add(uxAttachDocumentsGridView)
        rpTransaction.Controls.Add(uxAttachDocumentsLabel)
        rpTransaction.Controls.Add(uxUploadDocumentsButton)
        rpTransaction.Controls.Add(btnSubmit)
        rpTransaction.Font = New Font("Segoe UI", 11.25F)
        rpTransaction.ItemSize = New SizeF(118F, 34F)
        rpTransaction.Location = New Point(10, 43)
        rpTransaction.Name = "rpTransaction"
        rpTransaction.Size = New Size(1100, 524)
        rpTransaction.Text = "Create/Update"
        ' 
        ' ckSubmitFinalLedger
        ' 
        ckSubmitFinalLedger.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        ckSubmitFinalLedger.Font = New Font("Segoe UI", 11.25F)
        ckSubmitFinalLedger.Location = New Point(799, 501)
        ckSubmitFinalLedger.Name = "ckSubmitFinalLedger"
        ckSubmitFinalLedger.Size = New Size(104, 24)
        ckSubmitFinalLedger.TabIndex = 36
        ckSubmitFinalLedger.Text = "Final Ledger"
        ' 
        ' RadPageView2
        ' 
        RadPageView2.Controls.Add(Proceeds)
        RadPageView2.Controls.Add(Disbursements)
        RadPageView2.Location = New Point(1, 4)
        RadPageView2.Name = "RadPageView2"
        RadPageView2.SelectedPage = Disbursements
        RadPageView2.Size = New Size(1110, 326)
        RadPageView2.TabIndex = 29
        ' 
        ' Proceeds
        ' 
        Proceeds.Controls.Add(uxReceipts)
        Proceeds.ItemSize = New SizeF(62F, 28F)
        Proceeds.Location = New Point(10, 37)
        Proceeds.Name = "Proceeds"
        Proceeds.Size = New Size(1089, 278)
        Proceeds.Text = "Proceeds"
        ' 
        ' uxReceipts
        ' 
        uxReceipts.Controls.Add(GridWaitingBar)
        uxReceipts.Dock = DockStyle.Fill
        uxReceipts.Font = New Font("Segoe UI", 8.25F)
        uxReceipts.Location = New Point(0, 0)
        ' 
        ' uxReceipts
        ' 
        uxReceipts.MasterTemplate.AllowAddNewRow = False
        uxReceipts.MasterTemplate.AllowDeleteRow = False
        uxReceipts.MasterTemplate.AutoExpandGroups = True
        uxReceipts.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewComboBoxColumn13.FieldName = "CheckOrWire"
        GridViewComboBoxColumn13.HeaderText = "Type"
        GridViewComboBoxColumn13.Name = "CheckOrWire"
        GridViewComboBoxColumn13.Width = 92
        GridViewCheckBoxColumn13.FieldName = "Group"
        GridViewCheckBoxColumn13.HeaderText = "Group"
        GridViewCheckBoxColumn13.Name = "Group"
        GridViewCheckBoxColumn13.Width = 48
        GridViewDecimalColumn11.FieldName = "Description"
        GridViewDecimalColumn11.HeaderText = "Description"
        GridViewDecimalColumn11.Name = "Description"
        GridViewDecimalColumn11.ReadOnly = True
        GridViewDecimalColumn11.TextAlignment = ContentAlignment.MiddleLeft
        GridViewDecimalColumn11.ThousandsSeparator = True
        GridViewDecimalColumn11.Width = 305
        GridViewDecimalColumn14.FieldName = "Amount"
        GridViewDecimalColumn14.FormatString = "{0:C}"
        GridViewDecimalColumn14.HeaderText = "Amount"
        GridViewDecimalColumn14.Name = "Amount"
        GridViewDecimalColumn14.Width = 124
        GridViewTextBoxColumn32.FieldName = "Payee"
        GridViewTextBoxColumn32.HeaderText = "Paid By"
        GridViewTextBoxColumn32.Name = "Payee"
        GridViewTextBoxColumn32.ReadOnly = True
        GridViewTextBoxColumn32.Width = 503
        uxReceipts.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewComboBoxColumn13, GridViewCheckBoxColumn13, GridViewDecimalColumn11, GridViewDecimalColumn14, GridViewTextBoxColumn32})
        uxReceipts.MasterTemplate.ViewDefinition = TableViewDefinition3
        uxReceipts.Name = "uxReceipts"
        uxReceipts.ShowGroupPanel = False
        uxReceipts.Size = New Size(1089, 278)
        uxReceipts.TabIndex = 4
        ' 
        ' Disbursements
        ' 
        Disbursements.Controls.Add(uxDisbursements)
        Disbursements.ItemSize = New SizeF(90F, 28F)
        Disbursements.Location = New Point(10, 37)
        Disbursements.Name = "Disbursements"
        Disbursements.Size = New Size(1089, 278)
        Disbursements.Text = "Disbursements"
        ' 
        ' rpHistory
        ' 
        rpHistory.Controls.Add(TableLayoutPanel5)
        rpHistory.ItemSize = New SizeF(122F, 34F)
        rpHistory.Location = New Point(10, 43)
        rpHistory.Name = "rpHistory"
        rpHistory.Size = New Size(1100, 524)
        rpHistory.Text = "History/Actions"
        ' 
        ' TableLayoutPanel5
        ' 
        TableLayoutPanel5.ColumnCount = 2
        TableLayoutPanel5.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel5.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel5.Controls.Add(uxSafeEscrowOrders, 0, 2)
        TableLayoutPanel5.Controls.Add(RadGroupBox2, 1, 0)
        TableLayoutPanel5.Controls.Add(RadGroupBox1, 0, 0)
        TableLayoutPanel5.Controls.Add(TableLayoutPanel7, 0, 1)
        TableLayoutPanel5.Dock = DockStyle.Fill
        TableLayoutPanel5.Location = New Point(0, 0)
        TableLayoutPanel5.Name = "TableLayoutPanel5"
        TableLayoutPanel5.RowCount = 3
        TableLayoutPanel5.RowStyles.Add(New RowStyle(SizeType.Percent, 36.25219F))
        TableLayoutPanel5.RowStyles.Add(New RowStyle(SizeType.Percent, 47.81086F))
        TableLayoutPanel5.RowStyles.Add(New RowStyle(SizeType.Percent, 15.9309F))
        TableLayoutPanel5.Size = New Size(1100, 524)
        TableLayoutPanel5.TabIndex = 0
        ' 
        ' uxSafeEscrowOrders
        ' 
        uxSafeEscrowOrders.AutoSizeRows = True
        TableLayoutPanel5.SetColumnSpan(uxSafeEscrowOrders, 2)
        uxSafeEscrowOrders.Controls.Add(uxOrderswaitingBar)
        uxSafeEscrowOrders.Dock = DockStyle.Fill
        uxSafeEscrowOrders.Font = New Font("Segoe UI", 10F)
        uxSafeEscrowOrders.Location = New Point(4, 443)
        uxSafeEscrowOrders.Margin = New Padding(4)
        ' 
        ' uxSafeEscrowOrders
        ' 
        uxSafeEscrowOrders.MasterTemplate.AllowAddNewRow = False
        uxSafeEscrowOrders.MasterTemplate.AllowColumnChooser = False
        uxSafeEscrowOrders.MasterTemplate.AllowColumnReorder = False
        uxSafeEscrowOrders.MasterTemplate.AllowDeleteRow = False
        uxSafeEscrowOrders.MasterTemplate.AllowDragToGroup = False
        uxSafeEscrowOrders.MasterTemplate.AllowEditRow = False
        uxSafeEscrowOrders.MasterTemplate.AutoGenerateColumns = False
        uxSafeEscrowOrders.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn8.FieldName = "TransactionID"
        GridViewTextBoxColumn8.HeaderText = "Transaction ID"
        GridViewTextBoxColumn8.Name = "TransactionID"
        GridViewTextBoxColumn8.Width = 235
        GridViewTextBoxColumn5.FieldName = "CreatedBy"
        GridViewTextBoxColumn5.HeaderText = "Created By"
        GridViewTextBoxColumn5.Name = "CreatedBy"
        GridViewTextBoxColumn5.Width = 123
        GridViewDateTimeColumn1.FieldName = "CreatedDate"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreatedDate"
        GridViewDateTimeColumn1.TextAlignment = ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 137
        GridViewTextBoxColumn6.FieldName = "FinalLedgerDate"
        GridViewTextBoxColumn6.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewTextBoxColumn6.HeaderText = "Final Ledger Date"
        GridViewTextBoxColumn6.Name = "FinalLedgerDate"
        GridViewTextBoxColumn6.Width = 126
        GridViewDateTimeColumn14.FieldName = "LastPulledDate"
        GridViewDateTimeColumn14.HeaderText = "Last Updated To SafeEscrow"
        GridViewDateTimeColumn14.Name = "LastPulledDate"
        GridViewDateTimeColumn14.Width = 173
        GridViewTextBoxColumn7.FieldName = "TransactionStatus"
        GridViewTextBoxColumn7.HeaderText = "Status"
        GridViewTextBoxColumn7.Name = "TransactionStatus"
        GridViewTextBoxColumn7.Width = 265
        GridViewCommandColumn2.FieldName = "ViewXML"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.xml
        GridViewCommandColumn2.Name = "ViewXML"
        GridViewCommandColumn2.Width = 38
        uxSafeEscrowOrders.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn8, GridViewTextBoxColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn6, GridViewDateTimeColumn14, GridViewTextBoxColumn7, GridViewCommandColumn2})
        uxSafeEscrowOrders.MasterTemplate.ShowRowHeaderColumn = False
        uxSafeEscrowOrders.MasterTemplate.ViewDefinition = TableViewDefinition5
        uxSafeEscrowOrders.Name = "uxSafeEscrowOrders"
        uxSafeEscrowOrders.ReadOnly = True
        uxSafeEscrowOrders.ShowGroupPanel = False
        uxSafeEscrowOrders.ShowGroupPanelScrollbars = False
        uxSafeEscrowOrders.Size = New Size(1092, 77)
        uxSafeEscrowOrders.TabIndex = 44
        uxSafeEscrowOrders.TabStop = False
        ' 
        ' uxOrderswaitingBar
        ' 
        uxOrderswaitingBar.BackColor = Color.White
        uxOrderswaitingBar.Location = New Point(489, 10)
        uxOrderswaitingBar.Name = "uxOrderswaitingBar"
        uxOrderswaitingBar.Size = New Size(70, 70)
        uxOrderswaitingBar.TabIndex = 1
        uxOrderswaitingBar.Text = "RadWaitingBar1"
        uxOrderswaitingBar.Visible = False
        uxOrderswaitingBar.WaitingIndicators.Add(DotsRingWaitingBarIndicatorElement5)
        uxOrderswaitingBar.WaitingSpeed = 50
        uxOrderswaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        ' 
        ' DotsRingWaitingBarIndicatorElement5
        ' 
        DotsRingWaitingBarIndicatorElement5.Name = "DotsRingWaitingBarIndicatorElement5"
        ' 
        ' RadGroupBox2
        ' 
        RadGroupBox2.AccessibleRole = AccessibleRole.Grouping
        RadGroupBox2.Controls.Add(TableLayoutPanel10)
        RadGroupBox2.Dock = DockStyle.Fill
        RadGroupBox2.HeaderText = "Holds"
        RadGroupBox2.Location = New Point(553, 3)
        RadGroupBox2.Name = "RadGroupBox2"
        RadGroupBox2.Padding = New Padding(8, 18, 8, 5)
        RadGroupBox2.Size = New Size(544, 183)
        RadGroupBox2.TabIndex = 41
        RadGroupBox2.Text = "Holds"
        ' 
        ' TableLayoutPanel10
        ' 
        TableLayoutPanel10.ColumnCount = 2
        TableLayoutPanel10.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel10.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 151F))
        TableLayoutPanel10.Controls.Add(btnReleaseAllHolds, 0, 1)
        TableLayoutPanel10.Controls.Add(btnReleaseHold, 0, 1)
        TableLayoutPanel10.Controls.Add(uxHoldsGrid, 0, 0)
        TableLayoutPanel10.Dock = DockStyle.Fill
        TableLayoutPanel10.Location = New Point(8, 18)
        TableLayoutPanel10.Name = "TableLayoutPanel10"
        TableLayoutPanel10.RowCount = 2
        TableLayoutPanel10.RowStyles.Add(New RowStyle(SizeType.Percent, 83.70786F))
        TableLayoutPanel10.RowStyles.Add(New RowStyle(SizeType.Percent, 16.29214F))
        TableLayoutPanel10.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel10.Size = New Size(528, 160)
        TableLayoutPanel10.TabIndex = 0
        ' 
        ' btnReleaseAllHolds
        ' 
        btnReleaseAllHolds.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnReleaseAllHolds.Font = New Font("Segoe UI", 10.25F)
        btnReleaseAllHolds.Location = New Point(226, 136)
        btnReleaseAllHolds.Name = "btnReleaseAllHolds"
        btnReleaseAllHolds.Size = New Size(148, 20)
        btnReleaseAllHolds.TabIndex = 44
        btnReleaseAllHolds.Text = "Release All Hold(s)"
        ' 
        ' btnReleaseHold
        ' 
        btnReleaseHold.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnReleaseHold.Font = New Font("Segoe UI", 10.25F)
        btnReleaseHold.Location = New Point(380, 136)
        btnReleaseHold.Name = "btnReleaseHold"
        btnReleaseHold.Size = New Size(145, 20)
        btnReleaseHold.TabIndex = 43
        btnReleaseHold.Text = "Release Hold(s)"
        ' 
        ' uxHoldsGrid
        ' 
        uxHoldsGrid.AutoSizeRows = True
        TableLayoutPanel10.SetColumnSpan(uxHoldsGrid, 2)
        uxHoldsGrid.Controls.Add(uxHoldsWaitingBar)
        uxHoldsGrid.Dock = DockStyle.Fill
        uxHoldsGrid.Font = New Font("Segoe UI", 10F)
        uxHoldsGrid.Location = New Point(3, 3)
        ' 
        ' uxHoldsGrid
        ' 
        uxHoldsGrid.MasterTemplate.AllowAddNewRow = False
        uxHoldsGrid.MasterTemplate.AllowDeleteRow = False
        uxHoldsGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn14.HeaderText = ""
        GridViewCheckBoxColumn14.Name = "select"
        GridViewCheckBoxColumn14.Width = 27
        GridViewTextBoxColumn17.FieldName = "Payee"
        GridViewTextBoxColumn17.HeaderText = "Payee"
        GridViewTextBoxColumn17.Name = "Payee"
        GridViewTextBoxColumn17.Width = 396
        GridViewTextBoxColumn17.WrapText = True
        GridViewTextBoxColumn9.FieldName = "Amount"
        GridViewTextBoxColumn9.FormatString = "{0:C}"
        GridViewTextBoxColumn9.HeaderText = "Amount"
        GridViewTextBoxColumn9.Name = "Amount"
        GridViewTextBoxColumn9.Width = 80
        GridViewTextBoxColumn33.FieldName = "Id"
        GridViewTextBoxColumn33.HeaderText = "column1"
        GridViewTextBoxColumn33.IsVisible = False
        GridViewTextBoxColumn33.Name = "Id"
        uxHoldsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn14, GridViewTextBoxColumn17, GridViewTextBoxColumn9, GridViewTextBoxColumn33})
        uxHoldsGrid.MasterTemplate.EnableGrouping = False
        uxHoldsGrid.MasterTemplate.ViewDefinition = TableViewDefinition12
        uxHoldsGrid.Name = "uxHoldsGrid"
        uxHoldsGrid.Size = New Size(522, 127)
        uxHoldsGrid.TabIndex = 1
        ' 
        ' uxHoldsWaitingBar
        ' 
        uxHoldsWaitingBar.BackColor = Color.White
        uxHoldsWaitingBar.Location = New Point(209, 28)
        uxHoldsWaitingBar.Name = "uxHoldsWaitingBar"
        uxHoldsWaitingBar.Size = New Size(70, 64)
        uxHoldsWaitingBar.TabIndex = 1
        uxHoldsWaitingBar.Text = "RadWaitingBar1"
        uxHoldsWaitingBar.WaitingIndicators.Add(DotsRingWaitingBarIndicatorElement3)
        uxHoldsWaitingBar.WaitingSpeed = 50
        uxHoldsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(uxHoldsWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(uxHoldsWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(uxHoldsWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        ' 
        ' DotsRingWaitingBarIndicatorElement3
        ' 
        DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        ' 
        ' RadGroupBox1
        ' 
        RadGroupBox1.AccessibleRole = AccessibleRole.Grouping
        RadGroupBox1.Controls.Add(uxExceptionsGrid)
        RadGroupBox1.Dock = DockStyle.Fill
        RadGroupBox1.HeaderText = "Exceptions"
        RadGroupBox1.Location = New Point(3, 3)
        RadGroupBox1.Name = "RadGroupBox1"
        RadGroupBox1.Padding = New Padding(8, 18, 8, 5)
        RadGroupBox1.Size = New Size(544, 183)
        RadGroupBox1.TabIndex = 40
        RadGroupBox1.Text = "Exceptions"
        ' 
        ' uxExceptionsGrid
        ' 
        uxExceptionsGrid.AutoSizeRows = True
        uxExceptionsGrid.Controls.Add(uxExceptionsWaitingBar)
        uxExceptionsGrid.Dock = DockStyle.Fill
        uxExceptionsGrid.Font = New Font("Segoe UI", 10F)
        uxExceptionsGrid.Location = New Point(8, 18)
        ' 
        ' uxExceptionsGrid
        ' 
        uxExceptionsGrid.MasterTemplate.AllowAddNewRow = False
        uxExceptionsGrid.MasterTemplate.AllowDeleteRow = False
        uxExceptionsGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn34.FieldName = "Message"
        GridViewTextBoxColumn34.HeaderText = "Exception"
        GridViewTextBoxColumn34.Name = "Message"
        GridViewTextBoxColumn34.ReadOnly = True
        GridViewTextBoxColumn34.Width = 507
        GridViewTextBoxColumn34.WrapText = True
        uxExceptionsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn34})
        uxExceptionsGrid.MasterTemplate.EnableGrouping = False
        uxExceptionsGrid.MasterTemplate.ViewDefinition = TableViewDefinition10
        uxExceptionsGrid.Name = "uxExceptionsGrid"
        uxExceptionsGrid.Size = New Size(528, 160)
        uxExceptionsGrid.TabIndex = 1
        ' 
        ' uxExceptionsWaitingBar
        ' 
        uxExceptionsWaitingBar.BackColor = Color.White
        uxExceptionsWaitingBar.Location = New Point(231, 45)
        uxExceptionsWaitingBar.Name = "uxExceptionsWaitingBar"
        uxExceptionsWaitingBar.Size = New Size(70, 70)
        uxExceptionsWaitingBar.TabIndex = 1
        uxExceptionsWaitingBar.Text = "RadWaitingBar1"
        uxExceptionsWaitingBar.WaitingIndicators.Add(DotsRingWaitingBarIndicatorElement1)
        uxExceptionsWaitingBar.WaitingSpeed = 50
        uxExceptionsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        ' 
        ' DotsRingWaitingBarIndicatorElement1
        ' 
        DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        ' 
        ' TableLayoutPanel7
        ' 
        TableLayoutPanel7.ColumnCount = 2
        TableLayoutPanel5.SetColumnSpan(TableLayoutPanel7, 2)
        TableLayoutPanel7.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 75.0457F))
        TableLayoutPanel7.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 24.9543F))
        TableLayoutPanel7.Controls.Add(RadGroupBox4, 0, 0)
        TableLayoutPanel7.Controls.Add(RadGroupBox3, 1, 0)
        TableLayoutPanel7.Dock = DockStyle.Fill
        TableLayoutPanel7.Location = New Point(3, 192)
        TableLayoutPanel7.Name = "TableLayoutPanel7"
        TableLayoutPanel7.RowCount = 1
        TableLayoutPanel7.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel7.Size = New Size(1094, 244)
        TableLayoutPanel7.TabIndex = 45
        ' 
        ' RadGroupBox4
        ' 
        RadGroupBox4.AccessibleRole = AccessibleRole.Grouping
        RadGroupBox4.Controls.Add(TableLayoutPanel9)
        RadGroupBox4.Dock = DockStyle.Fill
        RadGroupBox4.HeaderText = "Upload Documents to SafeEscrow"
        RadGroupBox4.Location = New Point(3, 3)
        RadGroupBox4.Name = "RadGroupBox4"
        RadGroupBox4.Size = New Size(814, 238)
        RadGroupBox4.TabIndex = 38
        RadGroupBox4.Text = "Upload Documents to SafeEscrow"
        ' 
        ' TableLayoutPanel9
        ' 
        TableLayoutPanel9.ColumnCount = 2
        TableLayoutPanel9.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 95.13382F))
        TableLayoutPanel9.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 4.86618F))
        TableLayoutPanel9.Controls.Add(btnUploadDocs, 1, 0)
        TableLayoutPanel9.Controls.Add(TableLayoutPanel8, 0, 0)
        TableLayoutPanel9.Dock = DockStyle.Fill
        TableLayoutPanel9.Location = New Point(2, 18)
        TableLayoutPanel9.Name = "TableLayoutPanel9"
        TableLayoutPanel9.RowCount = 1
        TableLayoutPanel9.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel9.Size = New Size(810, 218)
        TableLayoutPanel9.TabIndex = 0
        ' 
        ' btnUploadDocs
        ' 
        btnUploadDocs.Anchor = AnchorStyles.Top
        btnUploadDocs.AutoSize = True
        btnUploadDocs.BackColor = Color.FromArgb(CByte(191), CByte(219), CByte(255))
        btnUploadDocs.Image = My.Resources.Resources.attachment_icon
        btnUploadDocs.ImageAlignment = ContentAlignment.BottomLeft
        btnUploadDocs.Location = New Point(773, 1)
        btnUploadDocs.Margin = New Padding(1)
        btnUploadDocs.Name = "btnUploadDocs"
        btnUploadDocs.Size = New Size(34, 34)
        btnUploadDocs.TabIndex = 37
        btnUploadDocs.TabStop = False
        btnUploadDocs.TextAlignment = ContentAlignment.TopCenter
        ' 
        ' TableLayoutPanel8
        ' 
        TableLayoutPanel8.ColumnCount = 1
        TableLayoutPanel8.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel8.Controls.Add(btnSubmitDocs, 0, 0)
        TableLayoutPanel8.Controls.Add(uxDocs, 0, 0)
        TableLayoutPanel8.Dock = DockStyle.Fill
        TableLayoutPanel8.Location = New Point(3, 3)
        TableLayoutPanel8.Name = "TableLayoutPanel8"
        TableLayoutPanel8.RowCount = 2
        TableLayoutPanel8.RowStyles.Add(New RowStyle(SizeType.Percent, 87.5F))
        TableLayoutPanel8.RowStyles.Add(New RowStyle(SizeType.Percent, 12.5F))
        TableLayoutPanel8.Size = New Size(764, 212)
        TableLayoutPanel8.TabIndex = 38
        ' 
        ' btnSubmitDocs
        ' 
        btnSubmitDocs.Dock = DockStyle.Fill
        btnSubmitDocs.Font = New Font("Segoe UI", 10.25F)
        btnSubmitDocs.Location = New Point(3, 188)
        btnSubmitDocs.Name = "btnSubmitDocs"
        btnSubmitDocs.Size = New Size(758, 21)
        btnSubmitDocs.TabIndex = 39
        btnSubmitDocs.Text = "Upload Documents" & vbCr
        ' 
        ' uxDocs
        ' 
        uxDocs.Controls.Add(uxDocsWaitingBar)
        uxDocs.Dock = DockStyle.Fill
        uxDocs.Font = New Font("Segoe UI", 10F)
        uxDocs.Location = New Point(1, 1)
        uxDocs.Margin = New Padding(1)
        ' 
        ' uxDocs
        ' 
        uxDocs.MasterTemplate.AllowAddNewRow = False
        uxDocs.MasterTemplate.AllowColumnReorder = False
        uxDocs.MasterTemplate.AllowDeleteRow = False
        uxDocs.MasterTemplate.AllowRowResize = False
        uxDocs.MasterTemplate.AutoGenerateColumns = False
        uxDocs.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn15.FieldName = "Selected"
        GridViewCheckBoxColumn15.HeaderText = ""
        GridViewCheckBoxColumn15.Name = "Selected"
        GridViewCheckBoxColumn15.Width = 31
        GridViewTextBoxColumn14.FieldName = "DocName"
        GridViewTextBoxColumn14.HeaderText = "Document Name"
        GridViewTextBoxColumn14.Name = "DocName"
        GridViewTextBoxColumn14.ReadOnly = True
        GridViewTextBoxColumn14.Width = 374
        GridViewTextBoxColumn15.FieldName = "DocumentDate"
        GridViewTextBoxColumn15.HeaderText = "Last Sent Date"
        GridViewTextBoxColumn15.Name = "LastSentDate"
        GridViewTextBoxColumn15.ReadOnly = True
        GridViewTextBoxColumn15.Width = 108
        GridViewTextBoxColumn16.FieldName = "Path"
        GridViewTextBoxColumn16.HeaderText = "Path"
        GridViewTextBoxColumn16.IsVisible = False
        GridViewTextBoxColumn16.Name = "Path"
        GridViewTextBoxColumn16.ReadOnly = True
        GridViewTextBoxColumn16.VisibleInColumnChooser = False
        GridViewTextBoxColumn18.FieldName = "DocumentId"
        GridViewTextBoxColumn18.HeaderText = "Document ID"
        GridViewTextBoxColumn18.IsVisible = False
        GridViewTextBoxColumn18.Name = "DocumentId"
        GridViewTextBoxColumn18.ReadOnly = True
        GridViewComboBoxColumn2.FieldName = "DocumentType"
        GridViewComboBoxColumn2.HeaderText = "Document Type"
        GridViewComboBoxColumn2.Name = "DocumentType"
        GridViewComboBoxColumn2.Width = 251
        uxDocs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn15, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn18, GridViewComboBoxColumn2})
        uxDocs.MasterTemplate.EnableGrouping = False
        uxDocs.MasterTemplate.ShowFilteringRow = False
        uxDocs.MasterTemplate.ShowRowHeaderColumn = False
        uxDocs.MasterTemplate.ViewDefinition = TableViewDefinition4
        uxDocs.Name = "uxDocs"
        uxDocs.ShowGroupPanel = False
        uxDocs.ShowGroupPanelScrollbars = False
        uxDocs.Size = New Size(762, 183)
        uxDocs.TabIndex = 36
        ' 
        ' uxDocsWaitingBar
        ' 
        uxDocsWaitingBar.BackColor = Color.White
        uxDocsWaitingBar.Location = New Point(313, 34)
        uxDocsWaitingBar.Name = "uxDocsWaitingBar"
        uxDocsWaitingBar.Size = New Size(70, 70)
        uxDocsWaitingBar.TabIndex = 1
        uxDocsWaitingBar.Text = "RadWaitingBar1"
        uxDocsWaitingBar.WaitingIndicators.Add(DotsRingWaitingBarIndicatorElement4)
        uxDocsWaitingBar.WaitingSpeed = 50
        uxDocsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        ' 
        ' DotsRingWaitingBarIndicatorElement4
        ' 
        DotsRingWaitingBarIndicatorElement4.Name = "DotsRingWaitingBarIndicatorElement4"
        ' 
        ' RadGroupBox3
        ' 
        RadGroupBox3.AccessibleRole = AccessibleRole.Grouping
        RadGroupBox3.Controls.Add(lblFundsRelease)
        RadGroupBox3.Controls.Add(ckFinalLedger)
        RadGroupBox3.Controls.Add(RadLabel4)
        RadGroupBox3.Controls.Add(uxAvailableActions)
        RadGroupBox3.Controls.Add(btnActionSubmit)
        RadGroupBox3.Dock = DockStyle.Fill
        RadGroupBox3.HeaderText = "Actions"
        RadGroupBox3.Location = New Point(823, 3)
        RadGroupBox3.Name = "RadGroupBox3"
        RadGroupBox3.Size = New Size(268, 238)
        RadGroupBox3.TabIndex = 47
        RadGroupBox3.Text = "Actions"
        ' 
        ' lblFundsRelease
        ' 
        lblFundsRelease.AutoSize = False
        lblFundsRelease.Font = New Font("Segoe UI", 10F)
        lblFundsRelease.Location = New Point(13, 141)
        lblFundsRelease.Name = "lblFundsRelease"
        lblFundsRelease.Size = New Size(244, 89)
        lblFundsRelease.TabIndex = 36
        lblFundsRelease.Visible = False
        ' 
        ' ckFinalLedger
        ' 
        ckFinalLedger.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        ckFinalLedger.Font = New Font("Segoe UI", 11.25F)
        ckFinalLedger.Location = New Point(7, 84)
        ckFinalLedger.Name = "ckFinalLedger"
        ckFinalLedger.Size = New Size(104, 24)
        ckFinalLedger.TabIndex = 35
        ckFinalLedger.Text = "Final Ledger"
        ckFinalLedger.Visible = False
        ' 
        ' RadLabel4
        ' 
        RadLabel4.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        RadLabel4.Font = New Font("Segoe UI", 10.25F)
        RadLabel4.Location = New Point(2, 30)
        RadLabel4.Name = "RadLabel4"
        RadLabel4.Size = New Size(116, 22)
        RadLabel4.TabIndex = 32
        RadLabel4.Text = "Available Actions:"
        ' 
        ' uxAvailableActions
        ' 
        uxAvailableActions.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        uxAvailableActions.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        uxAvailableActions.Font = New Font("Segoe UI", 10F)
        uxAvailableActions.Location = New Point(5, 57)
        uxAvailableActions.Name = "uxAvailableActions"
        uxAvailableActions.Size = New Size(254, 23)
        uxAvailableActions.TabIndex = 33
        uxAvailableActions.Text = "RadDropDownList1"
        ' 
        ' btnActionSubmit
        ' 
        btnActionSubmit.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnActionSubmit.Font = New Font("Segoe UI", 10.25F)
        btnActionSubmit.Location = New Point(145, 84)
        btnActionSubmit.Name = "btnActionSubmit"
        btnActionSubmit.Size = New Size(92, 24)
        btnActionSubmit.TabIndex = 34
        btnActionSubmit.Text = "Submit"
        ' 
        ' popUpPrintChecks
        ' 
        popUpPrintChecks.Location = New Point(129, 101)
        popUpPrintChecks.Name = "popUpPrintChecks"
        ' 
        ' popUpPrintChecks.PanelContainer
        ' 
        popUpPrintChecks.PanelContainer.Controls.Add(TableLayoutPanel1)
        popUpPrintChecks.PanelContainer.Controls.Add(RadMenu1)
        popUpPrintChecks.PanelContainer.Size = New Size(398, 398)
        popUpPrintChecks.Size = New Size(400, 400)
        popUpPrintChecks.TabIndex = 40
        popUpPrintChecks.Visible = False
        ' 
        ' TableLayoutPanel1
        ' 
        TableLayoutPanel1.ColumnCount = 2
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 50F))
        TableLayoutPanel1.Controls.Add(uxPrintableChecksGrid, 0, 0)
        TableLayoutPanel1.Controls.Add(TableLayoutPanel2, 0, 1)
        TableLayoutPanel1.Dock = DockStyle.Fill
        TableLayoutPanel1.Location = New Point(0, 28)
        TableLayoutPanel1.Name = "TableLayoutPanel1"
        TableLayoutPanel1.RowCount = 2
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 85.42714F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Percent, 14.57286F))
        TableLayoutPanel1.RowStyles.Add(New RowStyle(SizeType.Absolute, 20F))
        TableLayoutPanel1.Size = New Size(398, 370)
        TableLayoutPanel1.TabIndex = 1
        ' 
        ' uxPrintableChecksGrid
        ' 
        uxPrintableChecksGrid.AutoSizeRows = True
        TableLayoutPanel1.SetColumnSpan(uxPrintableChecksGrid, 2)
        uxPrintableChecksGrid.Dock = DockStyle.Fill
        uxPrintableChecksGrid.Font = New Font("Segoe UI", 10F)
        uxPrintableChecksGrid.Location = New Point(3, 3)
        ' 
        ' uxPrintableChecksGrid
        ' 
        uxPrintableChecksGrid.MasterTemplate.AllowAddNewRow = False
        uxPrintableChecksGrid.MasterTemplate.AllowDeleteRow = False
        uxPrintableChecksGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn3.FieldName = "Selected"
        GridViewCheckBoxColumn3.HeaderText = ""
        GridViewCheckBoxColumn3.Name = "Selected"
        GridViewCheckBoxColumn3.Width = 20
        GridViewTextBoxColumn10.FieldName = "Payee"
        GridViewTextBoxColumn10.HeaderText = "Payee"
        GridViewTextBoxColumn10.Multiline = True
        GridViewTextBoxColumn10.Name = "Payee"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 106
        GridViewTextBoxColumn11.FieldName = "Amount"
        GridViewTextBoxColumn11.FormatString = "{0:C}"
        GridViewTextBoxColumn11.HeaderText = "Amount"
        GridViewTextBoxColumn11.Name = "Amount"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 49
        GridViewTextBoxColumn12.FieldName = "ID"
        GridViewTextBoxColumn12.HeaderText = "ID"
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.Name = "ID"
        GridViewTextBoxColumn12.ReadOnly = True
        GridViewTextBoxColumn13.FieldName = "Status"
        GridViewTextBoxColumn13.HeaderText = "Status"
        GridViewTextBoxColumn13.Name = "Status"
        GridViewTextBoxColumn13.Width = 41
        GridViewTextBoxColumn19.FieldName = "ErrMsg"
        GridViewTextBoxColumn19.HeaderText = "Message"
        GridViewTextBoxColumn19.Name = "ErrMsg"
        GridViewTextBoxColumn19.Width = 148
        GridViewCommandColumn11.HeaderText = ""
        GridViewCommandColumn11.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn11.Name = "Print"
        GridViewCommandColumn11.Width = 12
        uxPrintableChecksGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn3, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn19, GridViewCommandColumn11})
        uxPrintableChecksGrid.MasterTemplate.EnableGrouping = False
        uxPrintableChecksGrid.MasterTemplate.ViewDefinition = TableViewDefinition6
        uxPrintableChecksGrid.Name = "uxPrintableChecksGrid"
        uxPrintableChecksGrid.Size = New Size(392, 310)
        uxPrintableChecksGrid.TabIndex = 0
        ' 
        ' TableLayoutPanel2
        ' 
        TableLayoutPanel2.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        TableLayoutPanel2.ColumnCount = 3
        TableLayoutPanel1.SetColumnSpan(TableLayoutPanel2, 2)
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333F))
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333F))
        TableLayoutPanel2.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 33.33333F))
        TableLayoutPanel2.Controls.Add(btnPrintAll, 0, 0)
        TableLayoutPanel2.Controls.Add(btnClosePrintCheck, 2, 0)
        TableLayoutPanel2.Controls.Add(btnPrintCheck, 1, 0)
        TableLayoutPanel2.Location = New Point(93, 319)
        TableLayoutPanel2.Name = "TableLayoutPanel2"
        TableLayoutPanel2.RowCount = 1
        TableLayoutPanel2.RowStyles.Add(New RowStyle(SizeType.Percent, 100F))
        TableLayoutPanel2.Size = New Size(302, 23)
        TableLayoutPanel2.TabIndex = 1
        ' 
        ' btnPrintAll
        ' 
        btnPrintAll.Location = New Point(3, 3)
        btnPrintAll.Name = "btnPrintAll"
        btnPrintAll.Size = New Size(94, 17)
        btnPrintAll.TabIndex = 4
        btnPrintAll.Text = "Print All"
        ' 
        ' btnClosePrintCheck
        ' 
        btnClosePrintCheck.Location = New Point(203, 3)
        btnClosePrintCheck.Name = "btnClosePrintCheck"
        btnClosePrintCheck.Size = New Size(94, 17)
        btnClosePrintCheck.TabIndex = 3
        btnClosePrintCheck.Text = "Close"
        ' 
        ' btnPrintCheck
        ' 
        btnPrintCheck.Location = New Point(103, 3)
        btnPrintCheck.Name = "btnPrintCheck"
        btnPrintCheck.Size = New Size(94, 17)
        btnPrintCheck.TabIndex = 2
        btnPrintCheck.Text = "Print Selected"
        ' 
        ' RadMenu1
        ' 
        RadMenu1.Controls.Add(RadLabel7)
        RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {mnuClose})
        RadMenu1.Location = New Point(0, 0)
        RadMenu1.Name = "RadMenu1"
        RadMenu1.RightToLeft = RightToLeft.Yes
        RadMenu1.Size = New Size(398, 28)
        RadMenu1.TabIndex = 0
        ' 
        ' RadLabel7
        ' 
        RadLabel7.Font = New Font("Segoe UI", 8.25F, FontStyle.Bold)
        RadLabel7.Location = New Point(0, 4)
        RadLabel7.Name = "RadLabel7"
        RadLabel7.Size = New Size(138, 18)
        RadLabel7.TabIndex = 0
        RadLabel7.Text = "Available Checks to Print"
        ' 
        ' mnuClose
        ' 
        mnuClose.ButtonElement.ToolTipText = "Close"
        mnuClose.Font = New Font("Segoe UI", 9.25F)
        mnuClose.Name = "mnuClose"
        mnuClose.Text = "X"
        mnuClose.ToolTipText = "Close"
        CType(mnuClose.GetChildAt(2), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Close"
        ' 
        ' popupAuthCode
        ' 
        popupAuthCode.Location = New Point(534, 89)
        popupAuthCode.Name = "popupAuthCode"
        ' 
        ' popupAuthCode.PanelContainer
        ' 
        popupAuthCode.PanelContainer.Controls.Add(TableLayoutPanel3)
        popupAuthCode.PanelContainer.Size = New Size(495, 234)
        popupAuthCode.Size = New Size(497, 236)
        popupAuthCode.TabIndex = 38
        popupAuthCode.Visible = False
        ' 
        ' TableLayoutPanel3
        ' 
        TableLayoutPanel3.ColumnCount = 2
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 43.23232F))
        TableLayoutPanel3.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 56.76768F))
        TableLayoutPanel3.Controls.Add(RadMenu2, 0, 0)
        TableLayoutPanel3.Controls.Add(txtreleaseHoldMessage, 0, 1)
        TableLayoutPanel3.Controls.Add(txtAuthCode, 1, 2)
        TableLayoutPanel3.Controls.Add(RadLabel5, 0, 2)
        TableLayoutPanel3.Controls.Add(TableLayoutPanel4, 1, 3)
        TableLayoutPanel3.Dock = DockStyle.Fill
        TableLayoutPanel3.Location = New Point(0, 0)
        TableLayoutPanel3.Name = "TableLayoutPanel3"
        TableLayoutPanel3.RowCount = 4
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Percent, 18.71345F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Percent, 81.28655F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 31F))
        TableLayoutPanel3.RowStyles.Add(New RowStyle(SizeType.Absolute, 34F))
        TableLayoutPanel3.Size = New Size(495, 234)
        TableLayoutPanel3.TabIndex = 0
        ' 
        ' RadMenu2
        ' 
        TableLayoutPanel3.SetColumnSpan(RadMenu2, 2)
        RadMenu2.Controls.Add(RadLabel8)
        RadMenu2.Font = New Font("Segoe UI", 10F)
        RadMenu2.Items.AddRange(New Telerik.WinControls.RadItem() {mnuCloseReleaseFunds})
        RadMenu2.Location = New Point(3, 3)
        RadMenu2.Name = "RadMenu2"
        RadMenu2.RightToLeft = RightToLeft.Yes
        RadMenu2.Size = New Size(489, 28)
        RadMenu2.TabIndex = 0
        ' 
        ' RadLabel8
        ' 
        RadLabel8.Font = New Font("Segoe UI", 9.25F, FontStyle.Bold)
        RadLabel8.Location = New Point(1, 4)
        RadLabel8.Name = "RadLabel8"
        RadLabel8.Size = New Size(90, 20)
        RadLabel8.TabIndex = 0
        RadLabel8.Text = "Release Funds"
        ' 
        ' mnuCloseReleaseFunds
        ' 
        mnuCloseReleaseFunds.Font = New Font("Segoe UI", 9.25F)
        mnuCloseReleaseFunds.Name = "mnuCloseReleaseFunds"
        mnuCloseReleaseFunds.RightToLeft = True
        mnuCloseReleaseFunds.Text = "X"
        ' 
        ' txtreleaseHoldMessage
        ' 
        txtreleaseHoldMessage.AcceptsReturn = True
        txtreleaseHoldMessage.AcceptsTab = True
        txtreleaseHoldMessage.AutoScroll = True
        TableLayoutPanel3.SetColumnSpan(txtreleaseHoldMessage, 2)
        txtreleaseHoldMessage.Dock = DockStyle.Fill
        txtreleaseHoldMessage.Location = New Point(3, 34)
        txtreleaseHoldMessage.Multiline = True
        txtreleaseHoldMessage.Name = "txtreleaseHoldMessage"
        txtreleaseHoldMessage.RootElement.StretchVertically = True
        txtreleaseHoldMessage.Size = New Size(489, 131)
        txtreleaseHoldMessage.TabIndex = 1
        ' 
        ' txtAuthCode
        ' 
        txtAuthCode.Font = New Font("Segoe UI", 10.25F)
        txtAuthCode.Location = New Point(216, 171)
        txtAuthCode.Mask = "######"
        txtAuthCode.MaskType = Telerik.WinControls.UI.MaskType.Standard
        txtAuthCode.Name = "txtAuthCode"
        txtAuthCode.Size = New Size(97, 24)
        txtAuthCode.TabIndex = 35
        txtAuthCode.TabStop = False
        txtAuthCode.Text = "______"
        ' 
        ' RadLabel5
        ' 
        RadLabel5.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        RadLabel5.Font = New Font("Segoe UI", 10.25F)
        RadLabel5.Location = New Point(3, 171)
        RadLabel5.Name = "RadLabel5"
        RadLabel5.Size = New Size(207, 22)
        RadLabel5.TabIndex = 37
        RadLabel5.Text = "Two Factor Authentication Code:"
        RadLabel5.TextAlignment = ContentAlignment.TopLeft
        ' 
        ' TableLayoutPanel4
        ' 
        TableLayoutPanel4.ColumnCount = 2
        TableLayoutPanel4.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 62.31884F))
        TableLayoutPanel4.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 37.68116F))
        TableLayoutPanel4.Controls.Add(btnAuthCodeCancel, 1, 0)
        TableLayoutPanel4.Controls.Add(btnAuthCodeSubmit, 0, 0)
        TableLayoutPanel4.Dock = DockStyle.Fill
        TableLayoutPanel4.Location = New Point(216, 202)
        TableLayoutPanel4.Name = "TableLayoutPanel4"
        TableLayoutPanel4.RowCount = 1
        TableLayoutPanel4.RowStyles.Add(New RowStyle(SizeType.Percent, 50F))
        TableLayoutPanel4.Size = New Size(276, 29)
        TableLayoutPanel4.TabIndex = 38
        ' 
        ' btnAuthCodeCancel
        ' 
        btnAuthCodeCancel.Font = New Font("Segoe UI", 10.25F)
        btnAuthCodeCancel.Location = New Point(174, 3)
        btnAuthCodeCancel.Name = "btnAuthCodeCancel"
        btnAuthCodeCancel.Size = New Size(92, 23)
        btnAuthCodeCancel.TabIndex = 38
        btnAuthCodeCancel.Text = "Cancel"
        ' 
        ' btnAuthCodeSubmit
        ' 
        btnAuthCodeSubmit.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnAuthCodeSubmit.Font = New Font("Segoe UI", 10.25F)
        btnAuthCodeSubmit.Location = New Point(76, 3)
        btnAuthCodeSubmit.Name = "btnAuthCodeSubmit"
        btnAuthCodeSubmit.Size = New Size(92, 23)
        btnAuthCodeSubmit.TabIndex = 36
        btnAuthCodeSubmit.Text = "Submit"
        ' 
        ' btnCredentials
        ' 
        btnCredentials.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnCredentials.AutoSize = True
        btnCredentials.BackColor = Color.FromArgb(CByte(191), CByte(219), CByte(255))
        btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        btnCredentials.Image = My.Resources.Resources.credentials32
        btnCredentials.ImageAlignment = ContentAlignment.MiddleCenter
        btnCredentials.Location = New Point(1091, 31)
        btnCredentials.Name = "btnCredentials"
        btnCredentials.Size = New Size(34, 34)
        btnCredentials.TabIndex = 39
        btnCredentials.TabStop = False
        btnCredentials.Text = "RadButton1"
        CType(btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = ContentAlignment.MiddleCenter
        CType(btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "RadButton1"
        CType(btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "View/Update SafeEscrow Credentials"
        ' 
        ' RadStatusStrip1
        ' 
        RadStatusStrip1.Font = New Font("Segoe UI", 9.75F, FontStyle.Regular, GraphicsUnit.Point, CByte(0))
        RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {uxUserLabel, uxUser, CommandBarSeparator1, uxDocsInCloudLabel, uxDocsInCloud, uxPartnerLoginSep, uxPartnerLoginLabel, uxPartnerLogin, RadLabelElement1})
        RadStatusStrip1.Location = New Point(0, 714)
        RadStatusStrip1.Name = "RadStatusStrip1"
        RadStatusStrip1.Size = New Size(1125, 29)
        RadStatusStrip1.SizingGrip = False
        RadStatusStrip1.TabIndex = 63
        ' 
        ' uxUserLabel
        ' 
        uxUserLabel.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        uxUserLabel.Name = "uxUserLabel"
        RadStatusStrip1.SetSpring(uxUserLabel, False)
        uxUserLabel.Text = "User:"
        uxUserLabel.TextWrap = True
        uxUserLabel.UseCompatibleTextRendering = False
        ' 
        ' uxUser
        ' 
        uxUser.Name = "uxUser"
        RadStatusStrip1.SetSpring(uxUser, False)
        uxUser.Text = "uxUser"
        uxUser.TextWrap = True
        uxUser.UseCompatibleTextRendering = False
        ' 
        ' CommandBarSeparator1
        ' 
        CommandBarSeparator1.DisabledTextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        CommandBarSeparator1.Name = "CommandBarSeparator1"
        RadStatusStrip1.SetSpring(CommandBarSeparator1, False)
        CommandBarSeparator1.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        CommandBarSeparator1.UseCompatibleTextRendering = False
        CommandBarSeparator1.VisibleInOverflowMenu = False
        ' 
        ' uxDocsInCloudLabel
        ' 
        uxDocsInCloudLabel.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        RadStatusStrip1.SetSpring(uxDocsInCloudLabel, False)
        uxDocsInCloudLabel.Text = "Docs In Cloud:"
        uxDocsInCloudLabel.TextWrap = True
        uxDocsInCloudLabel.UseCompatibleTextRendering = False
        ' 
        ' uxDocsInCloud
        ' 
        uxDocsInCloud.Name = "uxDocsInCloud"
        RadStatusStrip1.SetSpring(uxDocsInCloud, False)
        uxDocsInCloud.Text = "uxDocsInCloud"
        uxDocsInCloud.TextAlignment = ContentAlignment.TopLeft
        uxDocsInCloud.TextWrap = True
        uxDocsInCloud.UseCompatibleTextRendering = False
        ' 
        ' uxPartnerLoginSep
        ' 
        uxPartnerLoginSep.DisabledTextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        RadStatusStrip1.SetSpring(uxPartnerLoginSep, False)
        uxPartnerLoginSep.TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        uxPartnerLoginSep.UseCompatibleTextRendering = False
        uxPartnerLoginSep.VisibleInOverflowMenu = False
        ' 
        ' uxPartnerLoginLabel
        ' 
        uxPartnerLoginLabel.Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        RadStatusStrip1.SetSpring(uxPartnerLoginLabel, False)
        uxPartnerLoginLabel.Text = "Login:"
        uxPartnerLoginLabel.TextWrap = True
        uxPartnerLoginLabel.UseCompatibleTextRendering = False
        ' 
        ' uxPartnerLogin
        ' 
        uxPartnerLogin.Name = "uxPartnerLogin"
        RadStatusStrip1.SetSpring(uxPartnerLogin, False)
        uxPartnerLogin.Text = "uxPartnerLogin"
        uxPartnerLogin.TextWrap = True
        uxPartnerLogin.UseCompatibleTextRendering = False
        ' 
        ' RadLabelElement1
        ' 
        RadLabelElement1.Name = "RadLabelElement1"
        RadStatusStrip1.SetSpring(RadLabelElement1, True)
        RadLabelElement1.Text = ""
        RadLabelElement1.TextWrap = True
        RadLabelElement1.UseCompatibleTextRendering = False
        ' 
        ' btnWebsite
        ' 
        btnWebsite.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnWebsite.Font = New Font("Segoe UI", 10.25F)
        btnWebsite.Location = New Point(972, 3)
        btnWebsite.Name = "btnWebsite"
        btnWebsite.Size = New Size(153, 24)
        btnWebsite.TabIndex = 64
        btnWebsite.Text = "SafeEscrow Website"
        ' 
        ' btnRefresh
        ' 
        btnRefresh.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnRefresh.Font = New Font("Segoe UI", 10.25F)
        btnRefresh.Location = New Point(909, 684)
        btnRefresh.Name = "btnRefresh"
        btnRefresh.Size = New Size(92, 24)
        btnRefresh.TabIndex = 65
        btnRefresh.Text = "Refresh"
        ' 
        ' OpenFileDialog2
        ' 
        OpenFileDialog2.FileName = "OpenFileDialog2"
        ' 
        ' RadButton1
        ' 
        RadButton1.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        RadButton1.Font = New Font("Segoe UI", 10.25F)
        RadButton1.Location = New Point(45, 685)
        RadButton1.Name = "RadButton1"
        RadButton1.Size = New Size(92, 24)
        RadButton1.TabIndex = 66
        RadButton1.Text = "XML"
        ' 
        ' SafeEscrow
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(1125, 743)
        Controls.Add(RadButton1)
        Controls.Add(btnRefresh)
        Controls.Add(popupAuthCode)
        Controls.Add(popUpPrintChecks)
        Controls.Add(btnWebsite)
        Controls.Add(RadStatusStrip1)
        Controls.Add(btnCredentials)
        Controls.Add(RadPageView1)
        Controls.Add(PictureBox1)
        Controls.Add(uxUnderwriter)
        Controls.Add(RadLabel2)
        Controls.Add(uxBranch)
        Controls.Add(RadLabel1)
        Controls.Add(btnClose)
        Name = "SafeEscrow"
        Text = "SafeEscrow"
        CType(uxDisbursements.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxDisbursements, ComponentModel.ISupportInitialize).EndInit()
        CType(GridWaitingBar, ComponentModel.ISupportInitialize).EndInit()
        CType(uxUploadDocumentsButton, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsLabel, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsGridView.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsGridView, ComponentModel.ISupportInitialize).EndInit()
        CType(btnSubmit, ComponentModel.ISupportInitialize).EndInit()
        CType(btnClose, ComponentModel.ISupportInitialize).EndInit()
        CType(RadLabel1, ComponentModel.ISupportInitialize).EndInit()
        CType(uxBranch, ComponentModel.ISupportInitialize).EndInit()
        CType(uxUnderwriter, ComponentModel.ISupportInitialize).EndInit()
        CType(RadLabel2, ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, ComponentModel.ISupportInitialize).EndInit()
        CType(RadPageView1, ComponentModel.ISupportInitialize).EndInit()
        RadPageView1.ResumeLayout(False)
        rpTransaction.ResumeLayout(False)
        rpTransaction.PerformLayout()
        CType(ckSubmitFinalLedger, ComponentModel.ISupportInitialize).EndInit()
        CType(RadPageView2, ComponentModel.ISupportInitialize).EndInit()
        RadPageView2.ResumeLayout(False)
        Proceeds.ResumeLayout(False)
        CType(uxReceipts.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxReceipts, ComponentModel.ISupportInitialize).EndInit()
        uxReceipts.ResumeLayout(False)
        Disbursements.ResumeLayout(False)
        rpHistory.ResumeLayout(False)
        TableLayoutPanel5.ResumeLayout(False)
        CType(uxSafeEscrowOrders.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxSafeEscrowOrders, ComponentModel.ISupportInitialize).EndInit()
        uxSafeEscrowOrders.ResumeLayout(False)
        CType(uxOrderswaitingBar, ComponentModel.ISupportInitialize).EndInit()
        CType(RadGroupBox2, ComponentModel.ISupportInitialize).EndInit()
        RadGroupBox2.ResumeLayout(False)
        TableLayoutPanel10.ResumeLayout(False)
        CType(btnReleaseAllHolds, ComponentModel.ISupportInitialize).EndInit()
        CType(btnReleaseHold, ComponentModel.ISupportInitialize).EndInit()
        CType(uxHoldsGrid.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxHoldsGrid, ComponentModel.ISupportInitialize).EndInit()
        uxHoldsGrid.ResumeLayout(False)
        CType(uxHoldsWaitingBar, ComponentModel.ISupportInitialize).EndInit()
        CType(RadGroupBox1, ComponentModel.ISupportInitialize).EndInit()
        RadGroupBox1.ResumeLayout(False)
        CType(uxExceptionsGrid.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxExceptionsGrid, ComponentModel.ISupportInitialize).EndInit()
        uxExceptionsGrid.ResumeLayout(False)
        CType(uxExceptionsWaitingBar, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel7.ResumeLayout(False)
        CType(RadGroupBox4, ComponentModel.ISupportInitialize).EndInit()
        RadGroupBox4.ResumeLayout(False)
        TableLayoutPanel9.ResumeLayout(False)
        TableLayoutPanel9.PerformLayout()
        CType(btnUploadDocs, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel8.ResumeLayout(False)
        CType(btnSubmitDocs, ComponentModel.ISupportInitialize).EndInit()
        CType(uxDocs.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxDocs, ComponentModel.ISupportInitialize).EndInit()
        uxDocs.ResumeLayout(False)
        CType(uxDocsWaitingBar, ComponentModel.ISupportInitialize).EndInit()
        CType(RadGroupBox3, ComponentModel.ISupportInitialize).EndInit()
        RadGroupBox3.ResumeLayout(False)
        RadGroupBox3.PerformLayout()
        CType(lblFundsRelease, ComponentModel.ISupportInitialize).EndInit()
        CType(ckFinalLedger, ComponentModel.ISupportInitialize).EndInit()
        CType(RadLabel4, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAvailableActions, ComponentModel.ISupportInitialize).EndInit()
        CType(btnActionSubmit, ComponentModel.ISupportInitialize).EndInit()
        popUpPrintChecks.PanelContainer.ResumeLayout(False)
        popUpPrintChecks.PanelContainer.PerformLayout()
        CType(popUpPrintChecks, ComponentModel.ISupportInitialize).EndInit()
        popUpPrintChecks.ResumeLayout(False)
        TableLayoutPanel1.ResumeLayout(False)
        CType(uxPrintableChecksGrid.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxPrintableChecksGrid, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel2.ResumeLayout(False)
        CType(btnPrintAll, ComponentModel.ISupportInitialize).EndInit()
        CType(btnClosePrintCheck, ComponentModel.ISupportInitialize).EndInit()
        CType(btnPrintCheck, ComponentModel.ISupportInitialize).EndInit()
        CType(RadMenu1, ComponentModel.ISupportInitialize).EndInit()
        RadMenu1.ResumeLayout(False)
        RadMenu1.PerformLayout()
        CType(RadLabel7, ComponentModel.ISupportInitialize).EndInit()
        popupAuthCode.PanelContainer.ResumeLayout(False)
        CType(popupAuthCode, ComponentModel.ISupportInitialize).EndInit()
        popupAuthCode.ResumeLayout(False)
        TableLayoutPanel3.ResumeLayout(False)
        TableLayoutPanel3.PerformLayout()
        CType(RadMenu2, ComponentModel.ISupportInitialize).EndInit()
        RadMenu2.ResumeLayout(False)
        RadMenu2.PerformLayout()
        CType(RadLabel8, ComponentModel.ISupportInitialize).EndInit()
        CType(txtreleaseHoldMessage, ComponentModel.ISupportInitialize).EndInit()
        CType(txtAuthCode, ComponentModel.ISupportInitialize).EndInit()
        CType(RadLabel5, ComponentModel.ISupportInitialize).EndInit()
        TableLayoutPanel4.ResumeLayout(False)
        CType(btnAuthCodeCancel, ComponentModel.ISupportInitialize).EndInit()
        CType(btnAuthCodeSubmit, ComponentModel.ISupportInitialize).EndInit()
        CType(btnCredentials, ComponentModel.ISupportInitialize).EndInit()
        CType(RadStatusStrip1, ComponentModel.ISupportInitialize).EndInit()
        CType(btnWebsite, ComponentModel.ISupportInitialize).EndInit()
        CType(btnRefresh, ComponentModel.ISupportInitialize).EndInit()
        CType(RadButton1, ComponentModel.ISupportInitialize).EndInit()
        CType(Me, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
