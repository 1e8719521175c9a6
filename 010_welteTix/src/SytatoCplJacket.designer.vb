Partial Class SytatoCplJacket
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn13 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn4 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxGetCplJacket = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.documentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.popupVoid = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxVoidReason = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnCancelVoid = New Telerik.WinControls.UI.RadButton()
        Me.btnVoid = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.ordersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxCplGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPrintAttorney = New System.Windows.Forms.CheckBox()
        Me.uxCPLForm = New Telerik.WinControls.UI.RadDropDownList()
        Me.rgSettlementCompany = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnClearSetlComp = New Telerik.WinControls.UI.RadButton()
        Me.uxSetlCompSelect = New Telerik.WinControls.UI.RadButton()
        Me.lblsettlementComp = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.rgApprovedAtty = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnClearApprovedAtty = New Telerik.WinControls.UI.RadButton()
        Me.lblApprovedAttorney = New Telerik.WinControls.UI.RadLabel()
        Me.uxApprovedAttyselect = New Telerik.WinControls.UI.RadButton()
        Me.rgsecondAgency = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnClearSecAgency = New Telerik.WinControls.UI.RadButton()
        Me.uxSecAgcyselect = New Telerik.WinControls.UI.RadButton()
        Me.lblSecAgency = New Telerik.WinControls.UI.RadLabel()
        Me.txtCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCplPropertyTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplCoveredParty = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUseCplName = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxCplBranch = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBranchLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplLocations = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplAgencyDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCPLRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxJacketGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxMunicipalCodesDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxMunicipalCodeLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLiabilityAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.lblLiabilityAmount = New Telerik.WinControls.UI.RadLabel()
        Me.uxFromFileButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSelectSuccessor = New Telerik.WinControls.UI.RadButton()
        Me.uxSuccessorTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSuccessorDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFormSelection = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFormSelectionLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGridView.SuspendLayout()
        CType(Me.documentsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupVoid.PanelContainer.SuspendLayout()
        Me.popupVoid.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGridView.SuspendLayout()
        CType(Me.ordersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCplGroupBox.SuspendLayout()
        CType(Me.uxCPLForm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSettlementCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgSettlementCompany.SuspendLayout()
        CType(Me.btnClearSetlComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSetlCompSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblsettlementComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgApprovedAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgApprovedAtty.SuspendLayout()
        CType(Me.btnClearApprovedAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxApprovedAttyselect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgsecondAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgsecondAgency.SuspendLayout()
        CType(Me.btnClearSecAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSecAgcyselect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecAgency, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplPropertyTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplCoveredParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplBranch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplLocations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplAgencyDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxJacketGroupBox.SuspendLayout()
        CType(Me.uxMunicipalCodesDropdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMunicipalCodeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLiabilityAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiabilityAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromFileButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectSuccessor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSuccessorTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSuccessorDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFormSelection, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFormSelectionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(981, 416)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 85
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxGetCplJacket
        '
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(981, 454)
        Me.uxGetCplJacket.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetCplJacket.Name = "uxGetCplJacket"
        Me.uxGetCplJacket.Size = New System.Drawing.Size(108, 34)
        Me.uxGetCplJacket.TabIndex = 11
        Me.uxGetCplJacket.Text = "Get CPL"
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 543)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(1089, 181)
        Me.RadGroupBox4.TabIndex = 86
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.documentsWaitingBar)
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(8, 24)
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
        GridViewDateTimeColumn13.FieldName = "ModifiedDateTime"
        GridViewDateTimeColumn13.HeaderText = "Saved Date"
        GridViewDateTimeColumn13.MaxWidth = 160
        GridViewDateTimeColumn13.MinWidth = 160
        GridViewDateTimeColumn13.Name = "ModifiedDateTime"
        GridViewDateTimeColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn13.Width = 160
        GridViewTextBoxColumn15.FieldName = "DocType"
        GridViewTextBoxColumn15.HeaderText = "Document Type"
        GridViewTextBoxColumn15.MaxWidth = 120
        GridViewTextBoxColumn15.MinWidth = 120
        GridViewTextBoxColumn15.Name = "DocType"
        GridViewTextBoxColumn15.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn15.Width = 120
        GridViewTextBoxColumn16.FieldName = "FileSize"
        GridViewTextBoxColumn16.HeaderText = "Size"
        GridViewTextBoxColumn16.MaxWidth = 80
        GridViewTextBoxColumn16.MinWidth = 80
        GridViewTextBoxColumn16.Name = "Size"
        GridViewTextBoxColumn16.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn16.Width = 80
        GridViewCommandColumn2.AllowResize = False
        GridViewCommandColumn2.DefaultText = "View"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "View"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 40
        GridViewCommandColumn4.AllowResize = False
        GridViewCommandColumn4.DefaultText = "Save"
        GridViewCommandColumn4.EnableExpressionEditor = False
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "Save"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn13, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewCommandColumn2, GridViewCommandColumn4})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        '
        '
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(1069, 149)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'documentsWaitingBar
        '
        Me.documentsWaitingBar.BackColor = System.Drawing.Color.White
        Me.documentsWaitingBar.Location = New System.Drawing.Point(470, 41)
        Me.documentsWaitingBar.Name = "documentsWaitingBar"
        Me.documentsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.documentsWaitingBar.TabIndex = 2
        Me.documentsWaitingBar.Text = "RadWaitingBar1"
        Me.documentsWaitingBar.Visible = False
        Me.documentsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.documentsWaitingBar.WaitingSpeed = 50
        Me.documentsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'popupVoid
        '
        Me.popupVoid.Location = New System.Drawing.Point(601, 462)
        Me.popupVoid.Name = "popupVoid"
        '
        'popupVoid.PanelContainer
        '
        Me.popupVoid.PanelContainer.Controls.Add(Me.RadGroupBox1)
        Me.popupVoid.PanelContainer.Size = New System.Drawing.Size(435, 162)
        Me.popupVoid.Size = New System.Drawing.Size(437, 164)
        Me.popupVoid.TabIndex = 28
        Me.popupVoid.Visible = False
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxVoidReason)
        Me.RadGroupBox1.Controls.Add(Me.btnCancelVoid)
        Me.RadGroupBox1.Controls.Add(Me.btnVoid)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Void"
        Me.RadGroupBox1.Location = New System.Drawing.Point(2, 3)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(430, 158)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Void"
        '
        'uxVoidReason
        '
        Me.uxVoidReason.AllowShowFocusCues = True
        Me.uxVoidReason.AutoSize = False
        Me.uxVoidReason.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxVoidReason.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxVoidReason.Location = New System.Drawing.Point(10, 46)
        Me.uxVoidReason.Name = "uxVoidReason"
        Me.uxVoidReason.Size = New System.Drawing.Size(386, 26)
        Me.uxVoidReason.TabIndex = 36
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
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(6, 24)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(54, 21)
        Me.RadLabel7.TabIndex = 0
        Me.RadLabel7.Text = "Reason:"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 361)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(975, 180)
        Me.RadGroupBox3.TabIndex = 87
        Me.RadGroupBox3.Text = "Orders"
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Controls.Add(Me.ordersWaitingBar)
        Me.uxOrdersGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(8, 24)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "PolicyId"
        GridViewTextBoxColumn2.HeaderText = "Order Number"
        GridViewTextBoxColumn2.Name = "PolicyId"
        GridViewTextBoxColumn2.Width = 171
        GridViewDateTimeColumn4.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn4.HeaderText = "Date Created"
        GridViewDateTimeColumn4.MaxWidth = 160
        GridViewDateTimeColumn4.MinWidth = 160
        GridViewDateTimeColumn4.Name = "CreatedDateTime"
        GridViewDateTimeColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn4.Width = 160
        GridViewTextBoxColumn3.FieldName = "CreatedBy"
        GridViewTextBoxColumn3.HeaderText = "Ordered By"
        GridViewTextBoxColumn3.Name = "OrderedBy"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 129
        GridViewTextBoxColumn10.FieldName = "CPLorJacket"
        GridViewTextBoxColumn10.HeaderText = "Order Type"
        GridViewTextBoxColumn10.MaxWidth = 110
        GridViewTextBoxColumn10.MinWidth = 110
        GridViewTextBoxColumn10.Name = "OrderType"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 110
        GridViewCommandColumn1.DefaultText = "Void"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Void"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 103
        GridViewCommandColumn3.DefaultText = "Revise"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "Revise"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 78
        GridViewTextBoxColumn9.FieldName = "policyType"
        GridViewTextBoxColumn9.HeaderText = "Covered Party/Form Type"
        GridViewTextBoxColumn9.Name = "policyType"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 216
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn2, GridViewDateTimeColumn4, GridViewTextBoxColumn3, GridViewTextBoxColumn10, GridViewCommandColumn1, GridViewCommandColumn3, GridViewTextBoxColumn9})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        '
        '
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(962, 149)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'ordersWaitingBar
        '
        Me.ordersWaitingBar.BackColor = System.Drawing.Color.White
        Me.ordersWaitingBar.Location = New System.Drawing.Point(470, 50)
        Me.ordersWaitingBar.Name = "ordersWaitingBar"
        Me.ordersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.ordersWaitingBar.TabIndex = 1
        Me.ordersWaitingBar.Text = "RadWaitingBar1"
        Me.ordersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.ordersWaitingBar.WaitingSpeed = 50
        Me.ordersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 737)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1094, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 82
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
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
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
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'PictureBox1
        '
        Me.PictureBox1.InitialImage = My.Resources.Resources.sytato_logo_wh_150
        Me.PictureBox1.Location = New System.Drawing.Point(1, 4)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 81
        Me.PictureBox1.TabStop = False
        '
        'uxCplGroupBox
        '
        Me.uxCplGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxCplGroupBox.Controls.Add(Me.uxPrintAttorney)
        Me.uxCplGroupBox.Controls.Add(Me.uxCPLForm)
        Me.uxCplGroupBox.Controls.Add(Me.rgSettlementCompany)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxCplGroupBox.Controls.Add(Me.rgApprovedAtty)
        Me.uxCplGroupBox.Controls.Add(Me.rgsecondAgency)
        Me.uxCplGroupBox.Controls.Add(Me.txtCPLAddress)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplPropertyTypes)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel4)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplCoveredParty)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel3)
        Me.uxCplGroupBox.Controls.Add(Me.uxUseCplName)
        Me.uxCplGroupBox.HeaderText = ""
        Me.uxCplGroupBox.Location = New System.Drawing.Point(272, 103)
        Me.uxCplGroupBox.Name = "uxCplGroupBox"
        Me.uxCplGroupBox.Size = New System.Drawing.Size(817, 252)
        Me.uxCplGroupBox.TabIndex = 90
        '
        'uxPrintAttorney
        '
        Me.uxPrintAttorney.AutoSize = True
        Me.uxPrintAttorney.Location = New System.Drawing.Point(434, 58)
        Me.uxPrintAttorney.Name = "uxPrintAttorney"
        Me.uxPrintAttorney.Size = New System.Drawing.Size(124, 17)
        Me.uxPrintAttorney.TabIndex = 94
        Me.uxPrintAttorney.Text = "Print Attorney Only"
        Me.uxPrintAttorney.UseVisualStyleBackColor = True
        Me.uxPrintAttorney.Visible = False
        '
        'uxCPLForm
        '
        Me.uxCPLForm.AllowShowFocusCues = True
        Me.uxCPLForm.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCPLForm.AutoScroll = True
        Me.uxCPLForm.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCPLForm.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCPLForm.Location = New System.Drawing.Point(110, 5)
        Me.uxCPLForm.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCPLForm.Name = "uxCPLForm"
        Me.uxCPLForm.Size = New System.Drawing.Size(315, 23)
        Me.uxCPLForm.TabIndex = 5
        '
        'rgSettlementCompany
        '
        Me.rgSettlementCompany.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgSettlementCompany.Controls.Add(Me.btnClearSetlComp)
        Me.rgSettlementCompany.Controls.Add(Me.uxSetlCompSelect)
        Me.rgSettlementCompany.Controls.Add(Me.lblsettlementComp)
        Me.rgSettlementCompany.Enabled = False
        Me.rgSettlementCompany.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rgSettlementCompany.HeaderText = "Settlement Company"
        Me.rgSettlementCompany.Location = New System.Drawing.Point(543, 84)
        Me.rgSettlementCompany.Name = "rgSettlementCompany"
        Me.rgSettlementCompany.Size = New System.Drawing.Size(269, 163)
        Me.rgSettlementCompany.TabIndex = 93
        Me.rgSettlementCompany.Text = "Settlement Company"
        '
        'btnClearSetlComp
        '
        Me.btnClearSetlComp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSetlComp.Location = New System.Drawing.Point(220, 0)
        Me.btnClearSetlComp.Name = "btnClearSetlComp"
        Me.btnClearSetlComp.Size = New System.Drawing.Size(47, 20)
        Me.btnClearSetlComp.TabIndex = 37
        Me.btnClearSetlComp.Text = "Clear"
        Me.btnClearSetlComp.Visible = False
        '
        'uxSetlCompSelect
        '
        Me.uxSetlCompSelect.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSetlCompSelect.Location = New System.Drawing.Point(172, 0)
        Me.uxSetlCompSelect.Name = "uxSetlCompSelect"
        Me.uxSetlCompSelect.Size = New System.Drawing.Size(47, 20)
        Me.uxSetlCompSelect.TabIndex = 10
        Me.uxSetlCompSelect.Text = "Select"
        '
        'lblsettlementComp
        '
        Me.lblsettlementComp.AutoSize = False
        Me.lblsettlementComp.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblsettlementComp.Location = New System.Drawing.Point(5, 27)
        Me.lblsettlementComp.Margin = New System.Windows.Forms.Padding(6)
        Me.lblsettlementComp.Name = "lblsettlementComp"
        Me.lblsettlementComp.Padding = New System.Windows.Forms.Padding(2)
        Me.lblsettlementComp.Size = New System.Drawing.Size(258, 133)
        Me.lblsettlementComp.TabIndex = 36
        Me.lblsettlementComp.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(66, 7)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel2.TabIndex = 88
        Me.RadLabel2.Text = "Form:"
        '
        'rgApprovedAtty
        '
        Me.rgApprovedAtty.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgApprovedAtty.Controls.Add(Me.btnClearApprovedAtty)
        Me.rgApprovedAtty.Controls.Add(Me.lblApprovedAttorney)
        Me.rgApprovedAtty.Controls.Add(Me.uxApprovedAttyselect)
        Me.rgApprovedAtty.Enabled = False
        Me.rgApprovedAtty.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rgApprovedAtty.HeaderText = "Approved Attorney"
        Me.rgApprovedAtty.Location = New System.Drawing.Point(3, 84)
        Me.rgApprovedAtty.Name = "rgApprovedAtty"
        Me.rgApprovedAtty.Size = New System.Drawing.Size(269, 163)
        Me.rgApprovedAtty.TabIndex = 91
        Me.rgApprovedAtty.Text = "Approved Attorney"
        '
        'btnClearApprovedAtty
        '
        Me.btnClearApprovedAtty.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearApprovedAtty.Location = New System.Drawing.Point(219, 0)
        Me.btnClearApprovedAtty.Name = "btnClearApprovedAtty"
        Me.btnClearApprovedAtty.Size = New System.Drawing.Size(47, 20)
        Me.btnClearApprovedAtty.TabIndex = 36
        Me.btnClearApprovedAtty.Text = "Clear"
        Me.btnClearApprovedAtty.Visible = False
        '
        'lblApprovedAttorney
        '
        Me.lblApprovedAttorney.AutoSize = False
        Me.lblApprovedAttorney.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblApprovedAttorney.Location = New System.Drawing.Point(5, 27)
        Me.lblApprovedAttorney.Margin = New System.Windows.Forms.Padding(6)
        Me.lblApprovedAttorney.Name = "lblApprovedAttorney"
        Me.lblApprovedAttorney.Padding = New System.Windows.Forms.Padding(2)
        Me.lblApprovedAttorney.Size = New System.Drawing.Size(258, 133)
        Me.lblApprovedAttorney.TabIndex = 35
        Me.lblApprovedAttorney.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxApprovedAttyselect
        '
        Me.uxApprovedAttyselect.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxApprovedAttyselect.Location = New System.Drawing.Point(171, 0)
        Me.uxApprovedAttyselect.Name = "uxApprovedAttyselect"
        Me.uxApprovedAttyselect.Size = New System.Drawing.Size(47, 20)
        Me.uxApprovedAttyselect.TabIndex = 8
        Me.uxApprovedAttyselect.Text = "Select"
        '
        'rgsecondAgency
        '
        Me.rgsecondAgency.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgsecondAgency.Controls.Add(Me.btnClearSecAgency)
        Me.rgsecondAgency.Controls.Add(Me.uxSecAgcyselect)
        Me.rgsecondAgency.Controls.Add(Me.lblSecAgency)
        Me.rgsecondAgency.Enabled = False
        Me.rgsecondAgency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rgsecondAgency.HeaderText = "Secondary Agency"
        Me.rgsecondAgency.Location = New System.Drawing.Point(273, 84)
        Me.rgsecondAgency.Name = "rgsecondAgency"
        Me.rgsecondAgency.Size = New System.Drawing.Size(269, 163)
        Me.rgsecondAgency.TabIndex = 92
        Me.rgsecondAgency.Text = "Secondary Agency"
        '
        'btnClearSecAgency
        '
        Me.btnClearSecAgency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSecAgency.Location = New System.Drawing.Point(219, 0)
        Me.btnClearSecAgency.Name = "btnClearSecAgency"
        Me.btnClearSecAgency.Size = New System.Drawing.Size(47, 20)
        Me.btnClearSecAgency.TabIndex = 37
        Me.btnClearSecAgency.Text = "Clear"
        Me.btnClearSecAgency.Visible = False
        '
        'uxSecAgcyselect
        '
        Me.uxSecAgcyselect.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSecAgcyselect.Location = New System.Drawing.Point(171, 0)
        Me.uxSecAgcyselect.Name = "uxSecAgcyselect"
        Me.uxSecAgcyselect.Size = New System.Drawing.Size(47, 20)
        Me.uxSecAgcyselect.TabIndex = 9
        Me.uxSecAgcyselect.Text = "Select"
        '
        'lblSecAgency
        '
        Me.lblSecAgency.AutoSize = False
        Me.lblSecAgency.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecAgency.Location = New System.Drawing.Point(5, 27)
        Me.lblSecAgency.Margin = New System.Windows.Forms.Padding(6)
        Me.lblSecAgency.Name = "lblSecAgency"
        Me.lblSecAgency.Padding = New System.Windows.Forms.Padding(2)
        Me.lblSecAgency.Size = New System.Drawing.Size(258, 133)
        Me.lblSecAgency.TabIndex = 36
        Me.lblSecAgency.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'txtCPLAddress
        '
        Me.txtCPLAddress.AcceptsReturn = True
        Me.txtCPLAddress.Location = New System.Drawing.Point(513, 5)
        Me.txtCPLAddress.Multiline = True
        Me.txtCPLAddress.Name = "txtCPLAddress"
        Me.txtCPLAddress.ReadOnly = True
        Me.txtCPLAddress.RootElement.StretchVertically = True
        Me.txtCPLAddress.Size = New System.Drawing.Size(248, 51)
        Me.txtCPLAddress.TabIndex = 87
        '
        'uxCplPropertyTypes
        '
        Me.uxCplPropertyTypes.AllowShowFocusCues = True
        Me.uxCplPropertyTypes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplPropertyTypes.AutoScroll = True
        Me.uxCplPropertyTypes.DropDownSizingMode = Telerik.WinControls.UI.SizingMode.RightBottom
        Me.uxCplPropertyTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplPropertyTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplPropertyTypes.Location = New System.Drawing.Point(110, 30)
        Me.uxCplPropertyTypes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplPropertyTypes.Name = "uxCplPropertyTypes"
        Me.uxCplPropertyTypes.Size = New System.Drawing.Size(315, 23)
        Me.uxCplPropertyTypes.TabIndex = 6
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(15, 30)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel4.TabIndex = 83
        Me.RadLabel4.Text = "Property Type:"
        '
        'uxCplCoveredParty
        '
        Me.uxCplCoveredParty.AllowShowFocusCues = True
        Me.uxCplCoveredParty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplCoveredParty.AutoScroll = True
        Me.uxCplCoveredParty.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplCoveredParty.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplCoveredParty.Location = New System.Drawing.Point(110, 55)
        Me.uxCplCoveredParty.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplCoveredParty.Name = "uxCplCoveredParty"
        Me.uxCplCoveredParty.Size = New System.Drawing.Size(315, 23)
        Me.uxCplCoveredParty.TabIndex = 4
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(17, 56)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel3.TabIndex = 49
        Me.RadLabel3.Text = "Covered Party:"
        '
        'uxUseCplName
        '
        Me.uxUseCplName.BackColor = System.Drawing.Color.Transparent
        Me.uxUseCplName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUseCplName.Location = New System.Drawing.Point(595, 58)
        Me.uxUseCplName.Name = "uxUseCplName"
        Me.uxUseCplName.Size = New System.Drawing.Size(164, 21)
        Me.uxUseCplName.TabIndex = 7
        Me.uxUseCplName.Text = "Use CPL Lender Address"
        '
        'uxCplBranch
        '
        Me.uxCplBranch.AllowShowFocusCues = True
        Me.uxCplBranch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplBranch.AutoScroll = True
        Me.uxCplBranch.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplBranch.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplBranch.Location = New System.Drawing.Point(377, 78)
        Me.uxCplBranch.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplBranch.Name = "uxCplBranch"
        Me.uxCplBranch.Size = New System.Drawing.Size(619, 23)
        Me.uxCplBranch.TabIndex = 3
        '
        'uxBranchLabel
        '
        Me.uxBranchLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBranchLabel.Location = New System.Drawing.Point(325, 79)
        Me.uxBranchLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBranchLabel.Name = "uxBranchLabel"
        Me.uxBranchLabel.Size = New System.Drawing.Size(51, 21)
        Me.uxBranchLabel.TabIndex = 47
        Me.uxBranchLabel.Text = "Branch:"
        '
        'uxCplLocations
        '
        Me.uxCplLocations.AllowShowFocusCues = True
        Me.uxCplLocations.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplLocations.AutoScroll = True
        Me.uxCplLocations.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplLocations.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplLocations.Location = New System.Drawing.Point(377, 53)
        Me.uxCplLocations.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplLocations.Name = "uxCplLocations"
        Me.uxCplLocations.Size = New System.Drawing.Size(619, 23)
        Me.uxCplLocations.TabIndex = 2
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(316, 54)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel16.TabIndex = 43
        Me.RadLabel16.Text = "Location:"
        '
        'uxCplAgencyDropDown
        '
        Me.uxCplAgencyDropDown.AllowShowFocusCues = True
        Me.uxCplAgencyDropDown.AutoScroll = True
        Me.uxCplAgencyDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplAgencyDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplAgencyDropDown.Location = New System.Drawing.Point(377, 28)
        Me.uxCplAgencyDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplAgencyDropDown.Name = "uxCplAgencyDropDown"
        Me.uxCplAgencyDropDown.Size = New System.Drawing.Size(619, 23)
        Me.uxCplAgencyDropDown.TabIndex = 1
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(323, 30)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel15.TabIndex = 41
        Me.RadLabel15.Text = "Agency:"
        '
        'uxCPLRadioButton
        '
        Me.uxCPLRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxCPLRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxCPLRadioButton.Location = New System.Drawing.Point(532, -1)
        Me.uxCPLRadioButton.Name = "uxCPLRadioButton"
        Me.uxCPLRadioButton.Size = New System.Drawing.Size(55, 30)
        Me.uxCPLRadioButton.TabIndex = 88
        Me.uxCPLRadioButton.Text = "CPL"
        '
        'uxJacketsRadioButton
        '
        Me.uxJacketsRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(619, -1)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(75, 30)
        Me.uxJacketsRadioButton.TabIndex = 89
        Me.uxJacketsRadioButton.Text = "Jacket"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxJacketGroupBox
        '
        Me.uxJacketGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxJacketGroupBox.Controls.Add(Me.uxMunicipalCodesDropdown)
        Me.uxJacketGroupBox.Controls.Add(Me.uxMunicipalCodeLabel)
        Me.uxJacketGroupBox.Controls.Add(Me.uxLiabilityAmount)
        Me.uxJacketGroupBox.Controls.Add(Me.lblLiabilityAmount)
        Me.uxJacketGroupBox.Controls.Add(Me.uxFromFileButton)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel6)
        Me.uxJacketGroupBox.Controls.Add(Me.uxSelectSuccessor)
        Me.uxJacketGroupBox.Controls.Add(Me.uxSuccessorTextBox)
        Me.uxJacketGroupBox.Controls.Add(Me.uxSuccessorDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJType)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel5)
        Me.uxJacketGroupBox.HeaderText = ""
        Me.uxJacketGroupBox.Location = New System.Drawing.Point(272, 103)
        Me.uxJacketGroupBox.Name = "uxJacketGroupBox"
        Me.uxJacketGroupBox.Size = New System.Drawing.Size(817, 104)
        Me.uxJacketGroupBox.TabIndex = 94
        '
        'uxMunicipalCodesDropdown
        '
        Me.uxMunicipalCodesDropdown.DefaultItemsCountInDropDown = 15
        Me.uxMunicipalCodesDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxMunicipalCodesDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMunicipalCodesDropdown.Location = New System.Drawing.Point(634, 3)
        Me.uxMunicipalCodesDropdown.Name = "uxMunicipalCodesDropdown"
        Me.uxMunicipalCodesDropdown.Size = New System.Drawing.Size(161, 23)
        Me.uxMunicipalCodesDropdown.TabIndex = 94
        '
        'uxMunicipalCodeLabel
        '
        Me.uxMunicipalCodeLabel.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMunicipalCodeLabel.Location = New System.Drawing.Point(526, 4)
        Me.uxMunicipalCodeLabel.Name = "uxMunicipalCodeLabel"
        Me.uxMunicipalCodeLabel.Size = New System.Drawing.Size(107, 22)
        Me.uxMunicipalCodeLabel.TabIndex = 93
        Me.uxMunicipalCodeLabel.Text = "Municipal Code:"
        '
        'uxLiabilityAmount
        '
        Me.uxLiabilityAmount.DecimalPlaces = 2
        Me.uxLiabilityAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLiabilityAmount.Location = New System.Drawing.Point(380, 3)
        Me.uxLiabilityAmount.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.uxLiabilityAmount.Name = "uxLiabilityAmount"
        Me.uxLiabilityAmount.Size = New System.Drawing.Size(138, 23)
        Me.uxLiabilityAmount.TabIndex = 91
        Me.uxLiabilityAmount.ThousandsSeparator = True
        '
        'lblLiabilityAmount
        '
        Me.lblLiabilityAmount.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLiabilityAmount.Location = New System.Drawing.Point(267, 4)
        Me.lblLiabilityAmount.Name = "lblLiabilityAmount"
        Me.lblLiabilityAmount.Size = New System.Drawing.Size(111, 22)
        Me.lblLiabilityAmount.TabIndex = 92
        Me.lblLiabilityAmount.Text = "Liability Amount:"
        '
        'uxFromFileButton
        '
        Me.uxFromFileButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxFromFileButton.Location = New System.Drawing.Point(764, 31)
        Me.uxFromFileButton.Name = "uxFromFileButton"
        Me.uxFromFileButton.Size = New System.Drawing.Size(46, 41)
        Me.uxFromFileButton.TabIndex = 90
        Me.uxFromFileButton.Text = "From File"
        Me.uxFromFileButton.TextWrap = True
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(32, 28)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(69, 21)
        Me.RadLabel6.TabIndex = 89
        Me.RadLabel6.Text = "Successor:"
        '
        'uxSelectSuccessor
        '
        Me.uxSelectSuccessor.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSelectSuccessor.Location = New System.Drawing.Point(764, 75)
        Me.uxSelectSuccessor.Name = "uxSelectSuccessor"
        Me.uxSelectSuccessor.Size = New System.Drawing.Size(46, 19)
        Me.uxSelectSuccessor.TabIndex = 88
        Me.uxSelectSuccessor.Text = "Select"
        '
        'uxSuccessorTextBox
        '
        Me.uxSuccessorTextBox.AutoSize = False
        Me.uxSuccessorTextBox.Location = New System.Drawing.Point(105, 30)
        Me.uxSuccessorTextBox.Multiline = True
        Me.uxSuccessorTextBox.Name = "uxSuccessorTextBox"
        Me.uxSuccessorTextBox.Size = New System.Drawing.Size(654, 41)
        Me.uxSuccessorTextBox.TabIndex = 0
        '
        'uxSuccessorDropDown
        '
        Me.uxSuccessorDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSuccessorDropDown.Location = New System.Drawing.Point(105, 73)
        Me.uxSuccessorDropDown.Name = "uxSuccessorDropDown"
        Me.uxSuccessorDropDown.Size = New System.Drawing.Size(656, 20)
        Me.uxSuccessorDropDown.TabIndex = 87
        '
        'uxJType
        '
        Me.uxJType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJType.Location = New System.Drawing.Point(105, 4)
        Me.uxJType.Name = "uxJType"
        Me.uxJType.Size = New System.Drawing.Size(156, 23)
        Me.uxJType.TabIndex = 86
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(21, 7)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel5.TabIndex = 85
        Me.RadLabel5.Text = "Jacket Type:"
        '
        'uxFormSelection
        '
        Me.uxFormSelection.AutoSizeItems = True
        Me.uxFormSelection.DefaultItemsCountInDropDown = 10
        Me.uxFormSelection.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFormSelection.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFormSelection.Location = New System.Drawing.Point(377, 78)
        Me.uxFormSelection.Name = "uxFormSelection"
        Me.uxFormSelection.Size = New System.Drawing.Size(619, 24)
        Me.uxFormSelection.TabIndex = 95
        Me.uxFormSelection.Visible = False
        '
        'uxFormSelectionLabel
        '
        Me.uxFormSelectionLabel.Font = New System.Drawing.Font("Segoe UI", 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFormSelectionLabel.Location = New System.Drawing.Point(275, 78)
        Me.uxFormSelectionLabel.Name = "uxFormSelectionLabel"
        Me.uxFormSelectionLabel.Size = New System.Drawing.Size(102, 22)
        Me.uxFormSelectionLabel.TabIndex = 96
        Me.uxFormSelectionLabel.Text = "Form Selection:"
        Me.uxFormSelectionLabel.Visible = False
        '
        'SytatoCplJacket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1094, 766)
        Me.Controls.Add(Me.popupVoid)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.uxGetCplJacket)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.uxCplLocations)
        Me.Controls.Add(Me.RadLabel16)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxCplAgencyDropDown)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadLabel15)
        Me.Controls.Add(Me.uxCPLRadioButton)
        Me.Controls.Add(Me.uxJacketsRadioButton)
        Me.Controls.Add(Me.uxFormSelection)
        Me.Controls.Add(Me.uxFormSelectionLabel)
        Me.Controls.Add(Me.uxCplBranch)
        Me.Controls.Add(Me.uxBranchLabel)
        Me.Controls.Add(Me.uxCplGroupBox)
        Me.Controls.Add(Me.uxJacketGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SytatoCplJacket"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cpl / Jackets (Sytato)"
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        Me.uxDocumentsGridView.PerformLayout()
        CType(Me.documentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.PanelContainer.ResumeLayout(False)
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGridView.ResumeLayout(False)
        Me.uxOrdersGridView.PerformLayout()
        CType(Me.ordersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCplGroupBox.ResumeLayout(False)
        Me.uxCplGroupBox.PerformLayout()
        CType(Me.uxCPLForm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSettlementCompany, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgSettlementCompany.ResumeLayout(False)
        CType(Me.btnClearSetlComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSetlCompSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblsettlementComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgApprovedAtty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgApprovedAtty.ResumeLayout(False)
        CType(Me.btnClearApprovedAtty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxApprovedAttyselect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgsecondAgency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgsecondAgency.ResumeLayout(False)
        CType(Me.btnClearSecAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSecAgcyselect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecAgency, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplPropertyTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplCoveredParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplBranch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplLocations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplAgencyDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxJacketGroupBox.ResumeLayout(False)
        Me.uxJacketGroupBox.PerformLayout()
        CType(Me.uxMunicipalCodesDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMunicipalCodeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLiabilityAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiabilityAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromFileButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectSuccessor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSuccessorTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSuccessorDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFormSelection, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFormSelectionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
