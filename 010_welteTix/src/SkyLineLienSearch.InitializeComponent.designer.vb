Partial Class SkyLineLienSearch
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxPropertyTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDateDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAssociationGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxJacketEndorsementsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.pnlDocuments = New Telerik.WinControls.UI.RadPanel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxGetLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAdditionContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSalesPriceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmountLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderwriterNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAccessCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLegalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelIdTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSubcondoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCountyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLienSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxAdditionContactLabel = New Telerik.WinControls.UI.RadLabel()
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
        Me.uxVideo = New Telerik.WinControls.UI.RadButtonElement()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxRush = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxPropertyTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAssociationGroupBox.SuspendLayout()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocuments.SuspendLayout()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSalesPriceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmountLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriterNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLienSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLienSearchDocumentsGridView.SuspendLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionContactLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRush, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxRush)
        Me.uxControlPanel.Controls.Add(Me.uxPropertyTypesDropDown)
        Me.uxControlPanel.Controls.Add(Me.RadLabel1)
        Me.uxControlPanel.Controls.Add(Me.uxClosingDateDatePicker)
        Me.uxControlPanel.Controls.Add(Me.RadLabel13)
        Me.uxControlPanel.Controls.Add(Me.uxAssociationGroupBox)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.pnlDocuments)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox3)
        Me.uxControlPanel.Controls.Add(Me.uxGetLienSearchButton)
        Me.uxControlPanel.Controls.Add(Me.uxAdditionContactTextBox)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsTextBox)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox7)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox4)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox2)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesDropDown)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsLabel)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDatePicker)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesLabel)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDateLabel)
        Me.uxControlPanel.Controls.Add(Me.uxLienSearchDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxAdditionContactLabel)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(995, 578)
        Me.uxControlPanel.TabIndex = 28
        '
        'uxPropertyTypesDropDown
        '
        Me.uxPropertyTypesDropDown.DropDownAnimationEnabled = False
        Me.uxPropertyTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyTypesDropDown.Location = New System.Drawing.Point(393, 162)
        Me.uxPropertyTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypesDropDown.Name = "uxPropertyTypesDropDown"
        Me.uxPropertyTypesDropDown.Size = New System.Drawing.Size(290, 23)
        Me.uxPropertyTypesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.uxPropertyTypesDropDown.TabIndex = 70
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(393, 142)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel1.TabIndex = 71
        Me.RadLabel1.Text = "Property Type:"
        '
        'uxClosingDateDatePicker
        '
        Me.uxClosingDateDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxClosingDateDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClosingDateDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDateDatePicker.Location = New System.Drawing.Point(287, 163)
        Me.uxClosingDateDatePicker.Name = "uxClosingDateDatePicker"
        Me.uxClosingDateDatePicker.Size = New System.Drawing.Size(96, 23)
        Me.uxClosingDateDatePicker.TabIndex = 68
        Me.uxClosingDateDatePicker.TabStop = False
        Me.uxClosingDateDatePicker.Value = New Date(0)
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(287, 144)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(87, 21)
        Me.RadLabel13.TabIndex = 69
        Me.RadLabel13.Text = "Closing Date:"
        '
        'uxAssociationGroupBox
        '
        Me.uxAssociationGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAssociationGroupBox.Controls.Add(Me.uxJacketEndorsementsRadGridView)
        Me.uxAssociationGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAssociationGroupBox.HeaderText = "Service Keys"
        Me.uxAssociationGroupBox.Location = New System.Drawing.Point(588, 1)
        Me.uxAssociationGroupBox.Name = "uxAssociationGroupBox"
        Me.uxAssociationGroupBox.Size = New System.Drawing.Size(399, 141)
        Me.uxAssociationGroupBox.TabIndex = 67
        Me.uxAssociationGroupBox.Text = "Service Keys"
        Me.uxAssociationGroupBox.Visible = False
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.AutoSizeRows = True
        Me.uxJacketEndorsementsRadGridView.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxJacketEndorsementsRadGridView.Location = New System.Drawing.Point(2, 21)
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowCellContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowRowHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "colSelected"
        GridViewCheckBoxColumn1.Width = 51
        GridViewTextBoxColumn1.FieldName = "Name"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.MinWidth = 25
        GridViewTextBoxColumn1.Name = "Name"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 324
        GridViewTextBoxColumn2.FieldName = "service_key"
        GridViewTextBoxColumn2.HeaderText = "ServiceKey"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "service_key"
        GridViewTextBoxColumn2.Width = 44
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableGrouping = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableSorting = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxJacketEndorsementsRadGridView.Name = "uxJacketEndorsementsRadGridView"
        Me.uxJacketEndorsementsRadGridView.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.None
        Me.uxJacketEndorsementsRadGridView.Size = New System.Drawing.Size(395, 115)
        Me.uxJacketEndorsementsRadGridView.TabIndex = 84
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(810, 152)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 66
        Me.btnCredentials.TabStop = False
        '
        'pnlDocuments
        '
        Me.pnlDocuments.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.pnlDocuments.Controls.Add(Me.uxUploadDocumentsButton)
        Me.pnlDocuments.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.pnlDocuments.Location = New System.Drawing.Point(589, 11)
        Me.pnlDocuments.Name = "pnlDocuments"
        Me.pnlDocuments.Size = New System.Drawing.Size(399, 125)
        Me.pnlDocuments.TabIndex = 30
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(3, 18)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn2.FieldName = "Selected"
        GridViewCheckBoxColumn2.HeaderText = String.Empty
        GridViewCheckBoxColumn2.Name = "Selected"
        GridViewCheckBoxColumn2.Width = 20
        GridViewTextBoxColumn3.FieldName = "DocName"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.Name = "DocName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 250
        GridViewTextBoxColumn4.FieldName = "Path"
        GridViewTextBoxColumn4.HeaderText = "Path"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Path"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.VisibleInColumnChooser = False
        GridViewTextBoxColumn5.FieldName = "DocumentId"
        GridViewTextBoxColumn5.HeaderText = "Document ID"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "DocumentId"
        GridViewTextBoxColumn5.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(349, 103)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(357, 21)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = False
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(-3, 0)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(127, 20)
        Me.uxAttachDocumentsLabel.TabIndex = 27
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoTextBox)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(304, 291)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(328, 115)
        Me.RadGroupBox3.TabIndex = 62
        Me.RadGroupBox3.TabStop = False
        Me.RadGroupBox3.Text = "Purchaser Information:"
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerEmail.Location = New System.Drawing.Point(5, 87)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(316, 23)
        Me.uxBuyerEmail.TabIndex = 38
        Me.uxBuyerEmail.TabStop = False
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = False
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(5, 18)
        Me.uxBuyerInfoTextBox.Multiline = True
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.ReadOnly = True
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(316, 71)
        Me.uxBuyerInfoTextBox.TabIndex = 37
        Me.uxBuyerInfoTextBox.TabStop = False
        '
        'uxGetLienSearchButton
        '
        Me.uxGetLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGetLienSearchButton.Location = New System.Drawing.Point(847, 152)
        Me.uxGetLienSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetLienSearchButton.Name = "uxGetLienSearchButton"
        Me.uxGetLienSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetLienSearchButton.TabIndex = 11
        Me.uxGetLienSearchButton.Text = "Get Lien Search"
        '
        'uxAdditionContactTextBox
        '
        Me.uxAdditionContactTextBox.AcceptsReturn = True
        Me.uxAdditionContactTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionContactTextBox.Location = New System.Drawing.Point(385, 62)
        Me.uxAdditionContactTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactTextBox.Name = "uxAdditionContactTextBox"
        Me.uxAdditionContactTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAdditionContactTextBox.Size = New System.Drawing.Size(190, 23)
        Me.uxAdditionContactTextBox.TabIndex = 2
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(285, 105)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(290, 36)
        Me.uxInstructionsTextBox.TabIndex = 3
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxSalesPrice)
        Me.RadGroupBox7.Controls.Add(Me.uxSalesPriceLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxListingAgent)
        Me.RadGroupBox7.Controls.Add(Me.uxSellingAgent)
        Me.RadGroupBox7.Controls.Add(Me.uxLoanAmount)
        Me.RadGroupBox7.Controls.Add(Me.uxLoanAmountLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxUnderwriterNameTextBox)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox7.Controls.Add(Me.uxLenderNameTextBox)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox7.HeaderText = "Additional Information:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(633, 291)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(354, 238)
        Me.RadGroupBox7.TabIndex = 65
        Me.RadGroupBox7.TabStop = False
        Me.RadGroupBox7.Text = "Additional Information:"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(72, 210)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = True
        Me.uxSalesPrice.Size = New System.Drawing.Size(90, 23)
        Me.uxSalesPrice.TabIndex = 42
        Me.uxSalesPrice.TabStop = False
        Me.uxSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxSalesPrice.Visible = False
        '
        'uxSalesPriceLabel
        '
        Me.uxSalesPriceLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSalesPriceLabel.Location = New System.Drawing.Point(2, 212)
        Me.uxSalesPriceLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPriceLabel.Name = "uxSalesPriceLabel"
        Me.uxSalesPriceLabel.Size = New System.Drawing.Size(74, 21)
        Me.uxSalesPriceLabel.TabIndex = 42
        Me.uxSalesPriceLabel.Text = "Sales Price:"
        Me.uxSalesPriceLabel.Visible = False
        '
        'uxListingAgent
        '
        Me.uxListingAgent.AutoSize = False
        Me.uxListingAgent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxListingAgent.Location = New System.Drawing.Point(8, 80)
        Me.uxListingAgent.Multiline = True
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxListingAgent.Size = New System.Drawing.Size(339, 56)
        Me.uxListingAgent.TabIndex = 41
        Me.uxListingAgent.TabStop = False
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.AutoSize = False
        Me.uxSellingAgent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellingAgent.Location = New System.Drawing.Point(8, 153)
        Me.uxSellingAgent.Multiline = True
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSellingAgent.Size = New System.Drawing.Size(339, 56)
        Me.uxSellingAgent.TabIndex = 46
        Me.uxSellingAgent.TabStop = False
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanAmount.Location = New System.Drawing.Point(259, 210)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(86, 23)
        Me.uxLoanAmount.TabIndex = 43
        Me.uxLoanAmount.TabStop = False
        Me.uxLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxLoanAmount.Visible = False
        '
        'uxLoanAmountLabel
        '
        Me.uxLoanAmountLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanAmountLabel.Location = New System.Drawing.Point(173, 212)
        Me.uxLoanAmountLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmountLabel.Name = "uxLoanAmountLabel"
        Me.uxLoanAmountLabel.Size = New System.Drawing.Size(92, 21)
        Me.uxLoanAmountLabel.TabIndex = 44
        Me.uxLoanAmountLabel.Text = "Loan Amount:"
        Me.uxLoanAmountLabel.Visible = False
        '
        'uxUnderwriterNameTextBox
        '
        Me.uxUnderwriterNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnderwriterNameTextBox.Location = New System.Drawing.Point(54, 40)
        Me.uxUnderwriterNameTextBox.Name = "uxUnderwriterNameTextBox"
        Me.uxUnderwriterNameTextBox.ReadOnly = True
        Me.uxUnderwriterNameTextBox.Size = New System.Drawing.Size(293, 23)
        Me.uxUnderwriterNameTextBox.TabIndex = 40
        Me.uxUnderwriterNameTextBox.TabStop = False
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(24, 41)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel16.TabIndex = 29
        Me.RadLabel16.Text = "UW:"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(54, 18)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = True
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(293, 23)
        Me.uxLenderNameTextBox.TabIndex = 39
        Me.uxLenderNameTextBox.TabStop = False
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(5, 19)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel17.TabIndex = 27
        Me.RadLabel17.Text = "Lender:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel18.Location = New System.Drawing.Point(3, 61)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(140, 21)
        Me.RadLabel18.TabIndex = 40
        Me.RadLabel18.Text = "Listing Agent Contact:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel20.Location = New System.Drawing.Point(3, 133)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(141, 21)
        Me.RadLabel20.TabIndex = 45
        Me.RadLabel20.Text = "Selling Agent Contact:"
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoTextBox)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(304, 410)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(328, 119)
        Me.RadGroupBox4.TabIndex = 63
        Me.RadGroupBox4.TabStop = False
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerEmail.Location = New System.Drawing.Point(7, 90)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(316, 23)
        Me.uxSellerEmail.TabIndex = 39
        Me.uxSellerEmail.TabStop = False
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = False
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(7, 18)
        Me.uxSellerInfoTextBox.Multiline = True
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.ReadOnly = True
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(316, 71)
        Me.uxSellerInfoTextBox.TabIndex = 38
        Me.uxSellerInfoTextBox.TabStop = False
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxAccessCode)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxLegalTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.uxParcelIdTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxSubcondoTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxZipTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCountyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxStateTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCityTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.uxStreetTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(4, 291)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 238)
        Me.RadGroupBox2.TabIndex = 61
        Me.RadGroupBox2.TabStop = False
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxAccessCode
        '
        Me.uxAccessCode.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAccessCode.Location = New System.Drawing.Point(91, 172)
        Me.uxAccessCode.Name = "uxAccessCode"
        Me.uxAccessCode.ReadOnly = True
        Me.uxAccessCode.Size = New System.Drawing.Size(203, 23)
        Me.uxAccessCode.TabIndex = 35
        Me.uxAccessCode.TabStop = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(43, 200)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel15.TabIndex = 37
        Me.RadLabel15.Text = "Legal:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = True
        Me.uxLegalTextBox.AutoSize = False
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(91, 194)
        Me.uxLegalTextBox.Multiline = True
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.ReadOnly = True
        Me.uxLegalTextBox.Size = New System.Drawing.Size(203, 40)
        Me.uxLegalTextBox.TabIndex = 36
        Me.uxLegalTextBox.TabStop = False
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(58, 83)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(23, 149)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel12.TabIndex = 35
        Me.RadLabel12.Text = "Parcel Id:"
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(91, 150)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.ReadOnly = True
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxParcelIdTextBox.TabIndex = 34
        Me.uxParcelIdTextBox.TabStop = False
        '
        'uxSubcondoTextBox
        '
        Me.uxSubcondoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubcondoTextBox.Location = New System.Drawing.Point(91, 128)
        Me.uxSubcondoTextBox.Name = "uxSubcondoTextBox"
        Me.uxSubcondoTextBox.ReadOnly = True
        Me.uxSubcondoTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxSubcondoTextBox.TabIndex = 33
        Me.uxSubcondoTextBox.TabStop = False
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 127)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(79, 21)
        Me.RadLabel11.TabIndex = 33
        Me.RadLabel11.Text = "Association:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(91, 84)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = True
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxZipTextBox.TabIndex = 31
        Me.uxZipTextBox.TabStop = False
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(91, 106)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.ReadOnly = True
        Me.uxCountyTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCountyTextBox.TabIndex = 32
        Me.uxCountyTextBox.TabStop = False
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(91, 62)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = True
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStateTextBox.TabIndex = 30
        Me.uxStateTextBox.TabStop = False
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(91, 40)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = True
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCityTextBox.TabIndex = 29
        Me.uxCityTextBox.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(34, 105)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel6.TabIndex = 31
        Me.RadLabel6.Text = "County:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(46, 62)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(54, 40)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(91, 18)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = True
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStreetTextBox.TabIndex = 28
        Me.uxStreetTextBox.TabStop = False
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(41, 18)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel19.Location = New System.Drawing.Point(2, 172)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(86, 21)
        Me.RadLabel19.TabIndex = 39
        Me.RadLabel19.Text = "Access Code:"
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.DropDownAnimationEnabled = False
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(285, 21)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(290, 23)
        Me.uxOrderTypesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.uxOrderTypesDropDown.TabIndex = 0
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(285, 85)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(175, 21)
        Me.uxInstructionsLabel.TabIndex = 1
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(285, 62)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(96, 23)
        Me.uxNeedByDatePicker.TabIndex = 1
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(0)
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(285, 1)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(78, 21)
        Me.uxOrderTypesLabel.TabIndex = 1
        Me.uxOrderTypesLabel.Text = "Order Type:"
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
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(285, 43)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(61, 21)
        Me.uxNeedByDateLabel.TabIndex = 26
        Me.uxNeedByDateLabel.Text = "Need By:"
        '
        'uxLienSearchDocumentsGroupBox
        '
        Me.uxLienSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLienSearchDocumentsGroupBox.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.uxLienSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGroupBox.HeaderText = "Search Info"
        Me.uxLienSearchDocumentsGroupBox.Location = New System.Drawing.Point(3, 181)
        Me.uxLienSearchDocumentsGroupBox.Name = "uxLienSearchDocumentsGroupBox"
        Me.uxLienSearchDocumentsGroupBox.Size = New System.Drawing.Size(984, 109)
        Me.uxLienSearchDocumentsGroupBox.TabIndex = 16
        Me.uxLienSearchDocumentsGroupBox.Text = "Search Info"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn6.FieldName = "OrderID"
        GridViewTextBoxColumn6.HeaderText = "Order ID"
        GridViewTextBoxColumn6.Name = "OrderID"
        GridViewTextBoxColumn6.Width = 45
        GridViewTextBoxColumn7.FieldName = "PartnerInvoiceNumber"
        GridViewTextBoxColumn7.HeaderText = "Invoice Number"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "PartnerInvoiceNumber"
        GridViewTextBoxColumn7.Width = 120
        GridViewTextBoxColumn8.FieldName = "PartnerOrderID"
        GridViewTextBoxColumn8.HeaderText = "PropLogix Order Number"
        GridViewTextBoxColumn8.Name = "PartnerOrderId"
        GridViewTextBoxColumn8.Width = 191
        GridViewTextBoxColumn9.FieldName = "DocumentType"
        GridViewTextBoxColumn9.HeaderText = "Search Type"
        GridViewTextBoxColumn9.Name = "DocumentType"
        GridViewTextBoxColumn9.Width = 225
        GridViewTextBoxColumn9.WrapText = True
        GridViewTextBoxColumn10.FieldName = "Partner"
        GridViewTextBoxColumn10.HeaderText = "Lien Search Partner"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "Partner"
        GridViewTextBoxColumn10.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 225
        GridViewTextBoxColumn11.FieldName = "OrderStatus"
        GridViewTextBoxColumn11.HeaderText = "Package Status"
        GridViewTextBoxColumn11.Name = "OrderStatus"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn11.Width = 101
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.StretchVertically = False
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.VisibleInColumnChooser = False
        GridViewCommandColumn1.Width = 40
        GridViewCommandColumn2.DefaultText = "Refresh"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Refresh"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 79
        GridViewTextBoxColumn12.FieldName = "Documentname"
        GridViewTextBoxColumn12.HeaderText = "Document Name"
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.MinWidth = 0
        GridViewTextBoxColumn12.Name = "Documentname"
        GridViewTextBoxColumn12.VisibleInColumnChooser = False
        GridViewTextBoxColumn13.FieldName = "CloudStorageId"
        GridViewTextBoxColumn13.HeaderText = "Document Id"
        GridViewTextBoxColumn13.IsVisible = False
        GridViewTextBoxColumn13.Name = "DocumentId"
        GridViewCommandColumn3.DefaultText = "Hold"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Hold"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 45
        GridViewCommandColumn4.DefaultText = "Cancel"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Name = "Cancel"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 67
        GridViewCommandColumn5.DefaultText = "AddDoc"
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "AddDocument"
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewDateTimeColumn1, GridViewTextBoxColumn11, GridViewCommandColumn1, GridViewCommandColumn2, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(972, 88)
        Me.uxLienSearchDocumentsGridView.TabIndex = 12
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(462, 29)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxAdditionContactLabel
        '
        Me.uxAdditionContactLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionContactLabel.Location = New System.Drawing.Point(385, 43)
        Me.uxAdditionContactLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactLabel.Name = "uxAdditionContactLabel"
        Me.uxAdditionContactLabel.Size = New System.Drawing.Size(159, 21)
        Me.uxAdditionContactLabel.TabIndex = 31
        Me.uxAdditionContactLabel.Text = "Additional Contact Email:"
        Me.uxAdditionContactLabel.TextWrap = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideo})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(995, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 29
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = String.Empty
        Me.RadLabelElement1.TextWrap = True
        '
        'uxVideo
        '
        Me.uxVideo.Name = "uxVideo"
        Me.RadStatusStrip1.SetSpring(Me.uxVideo, False)
        Me.uxVideo.Text = "View Tutorial"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxRush
        '
        Me.uxRush.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxRush.Location = New System.Drawing.Point(705, 162)
        Me.uxRush.Name = "uxRush"
        Me.uxRush.Size = New System.Drawing.Size(51, 22)
        Me.uxRush.TabIndex = 72
        Me.uxRush.Text = "Rush"
        '
        'SkyLineLienSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 607)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SkyLineLienSearch"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Search Order"
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxPropertyTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAssociationGroupBox.ResumeLayout(False)
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocuments.ResumeLayout(False)
        Me.pnlDocuments.PerformLayout()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        Me.RadGroupBox7.PerformLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSalesPriceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmountLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriterNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGridView.ResumeLayout(False)
        Me.uxLienSearchDocumentsGridView.PerformLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionContactLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRush, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
