Partial Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GarbeTix))
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxJacketEndorsementsRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketEndorsementsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxStateCountyGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxInvestorCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInvestorUseCPL = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBranchesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxProductCategoryDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxProductTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFileTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTransactionTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCountyDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxStateDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.popupVoid = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxVoidReason = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnCancelVoid = New Telerik.WinControls.UI.RadButton()
        Me.btnVoid = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.uxGetCplJacket = New Telerik.WinControls.UI.RadButton()
        Me.uxDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGarbeTixGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsGarbeTixWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement5 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxPendingCompletedGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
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
        Me.waitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement7 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateCountyGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxStateCountyGroupBox.SuspendLayout()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductCategoryDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCountyDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupVoid.SuspendLayout()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGroupBox.SuspendLayout()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGarbeTixGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGarbeTixGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGarbeTixGridView.SuspendLayout()
        CType(Me.uxDocumentsGarbeTixWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPendingCompletedGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPendingCompletedGroupBox.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.waitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxJacketEndorsementsRadLabel)
        Me.uxControlPanel.Controls.Add(Me.uxJacketEndorsementsRadGridView)
        Me.uxControlPanel.Controls.Add(Me.uxStateCountyGroupBox)
        Me.uxControlPanel.Controls.Add(Me.popupVoid)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.uxRefreshOrders)
        Me.uxControlPanel.Controls.Add(Me.uxGetCplJacket)
        Me.uxControlPanel.Controls.Add(Me.uxDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxPendingCompletedGroupBox)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(1397, 658)
        Me.uxControlPanel.TabIndex = 0
        '
        'uxJacketEndorsementsRadLabel
        '
        Me.uxJacketEndorsementsRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketEndorsementsRadLabel.Location = New System.Drawing.Point(732, 3)
        Me.uxJacketEndorsementsRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketEndorsementsRadLabel.Name = "uxJacketEndorsementsRadLabel"
        Me.uxJacketEndorsementsRadLabel.Size = New System.Drawing.Size(96, 21)
        Me.uxJacketEndorsementsRadLabel.TabIndex = 86
        Me.uxJacketEndorsementsRadLabel.Text = "Endorsements:"
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.AutoSizeRows = True
        Me.uxJacketEndorsementsRadGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxJacketEndorsementsRadGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxJacketEndorsementsRadGridView.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxJacketEndorsementsRadGridView.ForeColor = System.Drawing.Color.Black
        Me.uxJacketEndorsementsRadGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxJacketEndorsementsRadGridView.Location = New System.Drawing.Point(732, 25)
        '
        '
        '
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowCellContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowRowHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "colSelected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "product_type"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.MinWidth = 25
        GridViewTextBoxColumn1.Name = "Name"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 450
        GridViewDecimalColumn1.EnableExpressionEditor = False
        GridViewDecimalColumn1.HeaderText = "Gross"
        GridViewDecimalColumn1.IsVisible = False
        GridViewDecimalColumn1.Name = "colGross"
        GridViewDecimalColumn1.Width = 75
        GridViewDecimalColumn2.EnableExpressionEditor = False
        GridViewDecimalColumn2.HeaderText = "Discount"
        GridViewDecimalColumn2.IsVisible = False
        GridViewDecimalColumn2.Name = "colDiscount"
        GridViewDecimalColumn2.Width = 75
        GridViewDecimalColumn3.EnableExpressionEditor = False
        GridViewDecimalColumn3.HeaderText = "Net"
        GridViewDecimalColumn3.Name = "colNet"
        GridViewDecimalColumn3.Width = 75
        GridViewDecimalColumn4.EnableExpressionEditor = False
        GridViewDecimalColumn4.HeaderText = "Retained"
        GridViewDecimalColumn4.IsVisible = False
        GridViewDecimalColumn4.Name = "colRetained"
        GridViewDecimalColumn4.Width = 75
        GridViewDecimalColumn5.EnableExpressionEditor = False
        GridViewDecimalColumn5.HeaderText = "Remittance"
        GridViewDecimalColumn5.Name = "colRemittance"
        GridViewDecimalColumn5.Width = 75
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "product_id"
        GridViewTextBoxColumn2.HeaderText = "ID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "colID"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "product_type_id"
        GridViewTextBoxColumn3.HeaderText = "ProductTypeID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "colProductTypeID"
        GridViewTextBoxColumn3.Width = 80
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewDecimalColumn5, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableGrouping = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableSorting = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxJacketEndorsementsRadGridView.Name = "uxJacketEndorsementsRadGridView"
        Me.uxJacketEndorsementsRadGridView.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.None
        Me.uxJacketEndorsementsRadGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxJacketEndorsementsRadGridView.Size = New System.Drawing.Size(653, 621)
        Me.uxJacketEndorsementsRadGridView.TabIndex = 85
        '
        'uxStateCountyGroupBox
        '
        Me.uxStateCountyGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxInvestorCPLAddress)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxInvestorUseCPL)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel5)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxBranchesDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxProductCategoryDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel3)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel4)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxProductTypeDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxFileTypeDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxAgentDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel17)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxTransactionTypeDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel16)
        Me.uxStateCountyGroupBox.Controls.Add(Me.RadLabel15)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxCountyDropDown)
        Me.uxStateCountyGroupBox.Controls.Add(Me.uxStateDropDown)
        Me.uxStateCountyGroupBox.HeaderText = ""
        Me.uxStateCountyGroupBox.Location = New System.Drawing.Point(255, 3)
        Me.uxStateCountyGroupBox.Name = "uxStateCountyGroupBox"
        Me.uxStateCountyGroupBox.Size = New System.Drawing.Size(473, 282)
        Me.uxStateCountyGroupBox.TabIndex = 25
        Me.uxStateCountyGroupBox.Visible = False
        '
        'uxInvestorCPLAddress
        '
        Me.uxInvestorCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInvestorCPLAddress.Location = New System.Drawing.Point(143, 247)
        Me.uxInvestorCPLAddress.Name = "uxInvestorCPLAddress"
        Me.uxInvestorCPLAddress.ReadOnly = True
        Me.uxInvestorCPLAddress.Size = New System.Drawing.Size(318, 22)
        Me.uxInvestorCPLAddress.TabIndex = 48
        '
        'uxInvestorUseCPL
        '
        Me.uxInvestorUseCPL.BackColor = System.Drawing.Color.Transparent
        Me.uxInvestorUseCPL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInvestorUseCPL.Location = New System.Drawing.Point(20, 246)
        Me.uxInvestorUseCPL.Name = "uxInvestorUseCPL"
        Me.uxInvestorUseCPL.Size = New System.Drawing.Size(120, 21)
        Me.uxInvestorUseCPL.TabIndex = 47
        Me.uxInvestorUseCPL.Text = "Use CPL Address"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(19, 42)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel5.TabIndex = 15
        Me.RadLabel5.Text = "Branches:"
        '
        'uxBranchesDropDown
        '
        Me.uxBranchesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBranchesDropDown.Location = New System.Drawing.Point(140, 42)
        Me.uxBranchesDropDown.Name = "uxBranchesDropDown"
        Me.uxBranchesDropDown.Size = New System.Drawing.Size(322, 23)
        Me.uxBranchesDropDown.TabIndex = 14
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(19, 189)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(116, 21)
        Me.RadLabel2.TabIndex = 13
        Me.RadLabel2.Text = "Product Category:"
        '
        'uxProductCategoryDropDown
        '
        Me.uxProductCategoryDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductCategoryDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxProductCategoryDropDown.Location = New System.Drawing.Point(141, 191)
        Me.uxProductCategoryDropDown.Name = "uxProductCategoryDropDown"
        Me.uxProductCategoryDropDown.Size = New System.Drawing.Size(320, 23)
        Me.uxProductCategoryDropDown.TabIndex = 12
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(19, 216)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(90, 21)
        Me.RadLabel3.TabIndex = 11
        Me.RadLabel3.Text = "Product Type:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(19, 162)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel4.TabIndex = 10
        Me.RadLabel4.Text = "File Type:"
        '
        'uxProductTypeDropDown
        '
        Me.uxProductTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxProductTypeDropDown.Location = New System.Drawing.Point(141, 218)
        Me.uxProductTypeDropDown.Name = "uxProductTypeDropDown"
        Me.uxProductTypeDropDown.Size = New System.Drawing.Size(320, 23)
        Me.uxProductTypeDropDown.TabIndex = 9
        '
        'uxFileTypeDropDown
        '
        Me.uxFileTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFileTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxFileTypeDropDown.Location = New System.Drawing.Point(140, 162)
        Me.uxFileTypeDropDown.Name = "uxFileTypeDropDown"
        Me.uxFileTypeDropDown.Size = New System.Drawing.Size(322, 23)
        Me.uxFileTypeDropDown.TabIndex = 8
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(19, 9)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel1.TabIndex = 7
        Me.RadLabel1.Text = "Agent:"
        '
        'uxAgentDropDown
        '
        Me.uxAgentDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxAgentDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAgentDropDown.Location = New System.Drawing.Point(140, 9)
        Me.uxAgentDropDown.Name = "uxAgentDropDown"
        Me.uxAgentDropDown.Size = New System.Drawing.Size(322, 23)
        Me.uxAgentDropDown.TabIndex = 6
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(19, 130)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel17.TabIndex = 5
        Me.RadLabel17.Text = "Transaction Type:"
        '
        'uxTransactionTypeDropDown
        '
        Me.uxTransactionTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTransactionTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxTransactionTypeDropDown.Location = New System.Drawing.Point(141, 132)
        Me.uxTransactionTypeDropDown.Name = "uxTransactionTypeDropDown"
        Me.uxTransactionTypeDropDown.Size = New System.Drawing.Size(320, 23)
        Me.uxTransactionTypeDropDown.TabIndex = 4
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(19, 100)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel16.TabIndex = 3
        Me.RadLabel16.Text = "County:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(19, 71)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel15.TabIndex = 2
        Me.RadLabel15.Text = "State:"
        '
        'uxCountyDropDown
        '
        Me.uxCountyDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCountyDropDown.Enabled = False
        Me.uxCountyDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxCountyDropDown.Location = New System.Drawing.Point(141, 102)
        Me.uxCountyDropDown.Name = "uxCountyDropDown"
        Me.uxCountyDropDown.ReadOnly = True
        Me.uxCountyDropDown.Size = New System.Drawing.Size(320, 23)
        Me.uxCountyDropDown.TabIndex = 1
        '
        'uxStateDropDown
        '
        Me.uxStateDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxStateDropDown.Enabled = False
        Me.uxStateDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStateDropDown.Location = New System.Drawing.Point(140, 71)
        Me.uxStateDropDown.Name = "uxStateDropDown"
        Me.uxStateDropDown.ReadOnly = True
        Me.uxStateDropDown.Size = New System.Drawing.Size(322, 23)
        Me.uxStateDropDown.TabIndex = 0
        '
        'popupVoid
        '
        Me.popupVoid.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.popupVoid.Controls.Add(Me.uxVoidReason)
        Me.popupVoid.Controls.Add(Me.btnCancelVoid)
        Me.popupVoid.Controls.Add(Me.btnVoid)
        Me.popupVoid.Controls.Add(Me.RadLabel7)
        Me.popupVoid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.popupVoid.HeaderText = "Void"
        Me.popupVoid.Location = New System.Drawing.Point(107, 41)
        Me.popupVoid.Name = "popupVoid"
        Me.popupVoid.Size = New System.Drawing.Size(430, 158)
        Me.popupVoid.TabIndex = 26
        Me.popupVoid.Text = "Void"
        Me.popupVoid.Visible = False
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
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = CType(Resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(69, 227)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 15
        Me.btnCredentials.TabStop = False
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = CType(Resources.GetObject("uxRefreshOrders.Image"), System.Drawing.Image)
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(541, 159)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 16
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(Resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxGetCplJacket
        '
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(116, 227)
        Me.uxGetCplJacket.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetCplJacket.Name = "uxGetCplJacket"
        Me.uxGetCplJacket.Size = New System.Drawing.Size(135, 34)
        Me.uxGetCplJacket.TabIndex = 17
        Me.uxGetCplJacket.Text = "Order"
        '
        'uxDocumentsGroupBox
        '
        Me.uxDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox3)
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox4)
        Me.uxDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGroupBox.HeaderText = ""
        Me.uxDocumentsGroupBox.Location = New System.Drawing.Point(3, 288)
        Me.uxDocumentsGroupBox.Name = "uxDocumentsGroupBox"
        Me.uxDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.uxDocumentsGroupBox.Size = New System.Drawing.Size(719, 367)
        Me.uxDocumentsGroupBox.TabIndex = 22
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(5, 0)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(738, 158)
        Me.RadGroupBox3.TabIndex = 21
        Me.RadGroupBox3.Text = "Orders"
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        '
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn4.FieldName = "PolicyId"
        GridViewTextBoxColumn4.HeaderText = "PolicyID"
        GridViewTextBoxColumn4.Name = "PolicyID"
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "PolicyNumber"
        GridViewTextBoxColumn5.HeaderText = "Policy Number"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "PolicyNumber"
        GridViewTextBoxColumn5.Width = 246
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Date Created"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "CreatedBy"
        GridViewTextBoxColumn6.HeaderText = "Ordered By"
        GridViewTextBoxColumn6.Name = "OrderedBy"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 117
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "CPLorJacket"
        GridViewTextBoxColumn7.HeaderText = "Order Type"
        GridViewTextBoxColumn7.MaxWidth = 110
        GridViewTextBoxColumn7.MinWidth = 110
        GridViewTextBoxColumn7.Name = "OrderType"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn7.Width = 110
        GridViewCommandColumn1.DefaultText = "Void"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.Name = "Void"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn2.DefaultText = "Revise"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Revise"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 70
        GridViewCommandColumn3.DefaultText = "Resubmit"
        GridViewCommandColumn3.EnableExpressionEditor = False
        GridViewCommandColumn3.IsVisible = False
        GridViewCommandColumn3.Name = "Resubmit"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 85
        GridViewCommandColumn4.EnableExpressionEditor = False
        GridViewCommandColumn4.Image = CType(Resources.GetObject("GridViewCommandColumn11.Image"), System.Drawing.Image)
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "xml"
        GridViewCommandColumn5.DefaultText = "Update"
        GridViewCommandColumn5.EnableExpressionEditor = False
        GridViewCommandColumn5.Name = "Update"
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn1, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5})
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
        Me.uxOrdersGridView.Size = New System.Drawing.Size(709, 156)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGarbeTixGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(5, 162)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(733, 202)
        Me.RadGroupBox4.TabIndex = 18
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGarbeTixGridView
        '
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
        '
        '
        '
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "DocumentName"
        GridViewTextBoxColumn8.HeaderText = "Document Name"
        GridViewTextBoxColumn8.Name = "DocumentName"
        GridViewTextBoxColumn8.Width = 210
        GridViewDateTimeColumn2.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Saved Date"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "CreatedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn9.FieldName = "DocType"
        GridViewTextBoxColumn9.HeaderText = "Document Type"
        GridViewTextBoxColumn9.MaxWidth = 110
        GridViewTextBoxColumn9.MinWidth = 110
        GridViewTextBoxColumn9.Name = "DocType"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 110
        GridViewTextBoxColumn10.FieldName = "FileSize"
        GridViewTextBoxColumn10.HeaderText = "Size"
        GridViewTextBoxColumn10.MaxWidth = 85
        GridViewTextBoxColumn10.MinWidth = 85
        GridViewTextBoxColumn10.Name = "Size"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn10.Width = 85
        GridViewCommandColumn6.AllowResize = False
        GridViewCommandColumn6.DefaultText = "View"
        GridViewCommandColumn6.EnableExpressionEditor = False
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Name = "View"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 40
        GridViewCommandColumn7.AllowResize = False
        GridViewCommandColumn7.DefaultText = "Save"
        GridViewCommandColumn7.EnableExpressionEditor = False
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.IsVisible = False
        GridViewCommandColumn7.Name = "Save"
        GridViewCommandColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn7.UseDefaultText = True
        GridViewCommandColumn7.Width = 40
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn8, GridViewDateTimeColumn2, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewCommandColumn6, GridViewCommandColumn7})
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGarbeTixGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxDocumentsGarbeTixGridView.Name = "uxDocumentsGarbeTixGridView"
        Me.uxDocumentsGarbeTixGridView.ReadOnly = True
        Me.uxDocumentsGarbeTixGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGarbeTixGridView.RootElement.AutoSize = False
        Me.uxDocumentsGarbeTixGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGarbeTixGridView.ShowGroupPanel = False
        Me.uxDocumentsGarbeTixGridView.Size = New System.Drawing.Size(709, 179)
        Me.uxDocumentsGarbeTixGridView.TabIndex = 26
        '
        'uxDocumentsGarbeTixWaitingBar
        '
        Me.uxDocumentsGarbeTixWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocumentsGarbeTixWaitingBar.Location = New System.Drawing.Point(306, 55)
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
        '
        'DotsRingWaitingBarIndicatorElement5
        '
        Me.DotsRingWaitingBarIndicatorElement5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.Name = "DotsRingWaitingBarIndicatorElement5"
        Me.DotsRingWaitingBarIndicatorElement5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.UseCompatibleTextRendering = False
        '
        'uxPendingCompletedGroupBox
        '
        Me.uxPendingCompletedGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxPendingCompletedGroupBox.Controls.Add(Me.RadGroupBox1)
        Me.uxPendingCompletedGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPendingCompletedGroupBox.HeaderText = ""
        Me.uxPendingCompletedGroupBox.Location = New System.Drawing.Point(3, 291)
        Me.uxPendingCompletedGroupBox.Name = "uxPendingCompletedGroupBox"
        Me.uxPendingCompletedGroupBox.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.uxPendingCompletedGroupBox.Size = New System.Drawing.Size(719, 360)
        Me.uxPendingCompletedGroupBox.TabIndex = 20
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Documents"
        Me.RadGroupBox1.Location = New System.Drawing.Point(5, 220)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(673, 163)
        Me.RadGroupBox1.TabIndex = 25
        Me.RadGroupBox1.Text = "Documents"
        '
        'uxOrdersWaitingBar
        '
        Me.uxOrdersWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxOrdersWaitingBar.Location = New System.Drawing.Point(306, 61)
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
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.s, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 658)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1397, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 62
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
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'waitingBar
        '
        Me.waitingBar.BackColor = System.Drawing.Color.White
        Me.waitingBar.Location = New System.Drawing.Point(406, 57)
        Me.waitingBar.Name = "waitingBar"
        Me.waitingBar.Size = New System.Drawing.Size(70, 70)
        Me.waitingBar.TabIndex = 25
        Me.waitingBar.Text = "RadWaitingBar1"
        Me.waitingBar.Visible = False
        Me.waitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement7)
        Me.waitingBar.WaitingSpeed = 50
        Me.waitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement7
        '
        Me.DotsRingWaitingBarIndicatorElement7.Name = "DotsRingWaitingBarIndicatorElement7"
        '
        'GarbeTix
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1397, 687)
        Me.ControlBox = False
        Me.Controls.Add(Me.waitingBar)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "GarbeTix"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CPL / Jackets (GarbeTix)"
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateCountyGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxStateCountyGroupBox.ResumeLayout(False)
        Me.uxStateCountyGroupBox.PerformLayout()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductCategoryDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCountyDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.ResumeLayout(False)
        Me.popupVoid.PerformLayout()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGroupBox.ResumeLayout(False)
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGarbeTixGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGarbeTixGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGarbeTixGridView.ResumeLayout(False)
        Me.uxDocumentsGarbeTixGridView.PerformLayout()
        CType(Me.uxDocumentsGarbeTixWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPendingCompletedGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPendingCompletedGroupBox.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.waitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
