Partial Class EPRSurvey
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxAddSurveyCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxAddEstoppelCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxAssociationGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSurveyType = New System.Windows.Forms.ComboBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTitleInsurance = New Telerik.WinControls.UI.RadTextBox()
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
        Me.uxRushCheckBox = New Telerik.WinControls.UI.RadCheckBox()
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
        CType(Me.uxControlPanel,System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout
        CType(Me.uxAddSurveyCheckBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAddEstoppelCheckBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAssociationGroupBox,System.ComponentModel.ISupportInitialize).BeginInit
        Me.uxAssociationGroupBox.SuspendLayout
        CType(Me.RadLabel1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxTitleInsurance,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.btnCredentials,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.pnlDocuments,System.ComponentModel.ISupportInitialize).BeginInit
        Me.pnlDocuments.SuspendLayout
        CType(Me.uxAttachDocumentsGridView,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAttachDocumentsGridView.MasterTemplate,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxUploadDocumentsButton,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAttachDocumentsLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGroupBox3,System.ComponentModel.ISupportInitialize).BeginInit
        Me.RadGroupBox3.SuspendLayout
        CType(Me.uxBuyerEmail,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxBuyerInfoTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxGetLienSearchButton,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAdditionContactTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxInstructionsTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGroupBox7,System.ComponentModel.ISupportInitialize).BeginInit
        Me.RadGroupBox7.SuspendLayout
        CType(Me.uxSalesPrice,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxSalesPriceLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxListingAgent,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxSellingAgent,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLoanAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLoanAmountLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxUnderwriterNameTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLenderNameTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel20,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGroupBox4,System.ComponentModel.ISupportInitialize).BeginInit
        Me.RadGroupBox4.SuspendLayout
        CType(Me.uxSellerEmail,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxSellerInfoTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadGroupBox2,System.ComponentModel.ISupportInitialize).BeginInit
        Me.RadGroupBox2.SuspendLayout
        CType(Me.uxAccessCode,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLegalTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxParcelIdTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxSubcondoTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxZipTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxCountyTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxStateTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxCityTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxStreetTextBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadLabel19,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxRushCheckBox,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxOrderTypesDropDown,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxInstructionsLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxNeedByDatePicker,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxOrderTypesLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxNeedByDateLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLienSearchDocumentsGroupBox,System.ComponentModel.ISupportInitialize).BeginInit
        Me.uxLienSearchDocumentsGroupBox.SuspendLayout
        CType(Me.uxLienSearchDocumentsGridView,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate,System.ComponentModel.ISupportInitialize).BeginInit
        Me.uxLienSearchDocumentsGridView.SuspendLayout
        CType(Me.uxFilesWaitingBar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.uxAdditionContactLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.RadStatusStrip1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxAddSurveyCheckBox)
        Me.uxControlPanel.Controls.Add(Me.uxAddEstoppelCheckBox)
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
        Me.uxControlPanel.Controls.Add(Me.uxRushCheckBox)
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
        'uxAddSurveyCheckBox
        '
        Me.uxAddSurveyCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAddSurveyCheckBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAddSurveyCheckBox.Location = New System.Drawing.Point(486, 143)
        Me.uxAddSurveyCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddSurveyCheckBox.Name = "uxAddSurveyCheckBox"
        Me.uxAddSurveyCheckBox.Size = New System.Drawing.Size(90, 21)
        Me.uxAddSurveyCheckBox.TabIndex = 69
        Me.uxAddSurveyCheckBox.Text = "Add Survey"
        Me.uxAddSurveyCheckBox.Visible = false
        '
        'uxAddEstoppelCheckBox
        '
        Me.uxAddEstoppelCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAddEstoppelCheckBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAddEstoppelCheckBox.Location = New System.Drawing.Point(380, 143)
        Me.uxAddEstoppelCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddEstoppelCheckBox.Name = "uxAddEstoppelCheckBox"
        Me.uxAddEstoppelCheckBox.Size = New System.Drawing.Size(102, 21)
        Me.uxAddEstoppelCheckBox.TabIndex = 68
        Me.uxAddEstoppelCheckBox.Text = "Add Estoppel"
        Me.uxAddEstoppelCheckBox.Visible = false
        '
        'uxAssociationGroupBox
        '
        Me.uxAssociationGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAssociationGroupBox.Controls.Add(Me.uxSurveyType)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxAssociationGroupBox.Controls.Add(Me.uxTitleInsurance)
        Me.uxAssociationGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxAssociationGroupBox.HeaderText = "Survey Details"
        Me.uxAssociationGroupBox.Location = New System.Drawing.Point(588, 1)
        Me.uxAssociationGroupBox.Name = "uxAssociationGroupBox"
        Me.uxAssociationGroupBox.Size = New System.Drawing.Size(399, 150)
        Me.uxAssociationGroupBox.TabIndex = 67
        Me.uxAssociationGroupBox.Text = "Survey Details"
        '
        'uxSurveyType
        '
        Me.uxSurveyType.FormattingEnabled = true
        Me.uxSurveyType.Location = New System.Drawing.Point(130, 44)
        Me.uxSurveyType.Name = "uxSurveyType"
        Me.uxSurveyType.Size = New System.Drawing.Size(254, 24)
        Me.uxSurveyType.TabIndex = 36
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel1.Location = New System.Drawing.Point(41, 44)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "Survey Type"
        Me.RadLabel1.TextWrap = false
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel2.Location = New System.Drawing.Point(31, 82)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(94, 21)
        Me.RadLabel2.TabIndex = 35
        Me.RadLabel2.Text = "Title Insurance"
        Me.RadLabel2.TextWrap = false
        '
        'uxTitleInsurance
        '
        Me.uxTitleInsurance.AcceptsReturn = true
        Me.uxTitleInsurance.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxTitleInsurance.Location = New System.Drawing.Point(130, 77)
        Me.uxTitleInsurance.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTitleInsurance.Name = "uxTitleInsurance"
        Me.uxTitleInsurance.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxTitleInsurance.Size = New System.Drawing.Size(254, 28)
        Me.uxTitleInsurance.TabIndex = 34
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = true
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(219,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(810, 152)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 66
        Me.btnCredentials.TabStop = false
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
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(3, 18)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = false
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = false
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = false
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = false
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = true
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn2.FieldName = "Path"
        GridViewTextBoxColumn2.HeaderText = "Path"
        GridViewTextBoxColumn2.IsVisible = false
        GridViewTextBoxColumn2.Name = "Path"
        GridViewTextBoxColumn2.ReadOnly = true
        GridViewTextBoxColumn2.VisibleInColumnChooser = false
        GridViewTextBoxColumn3.FieldName = "DocumentId"
        GridViewTextBoxColumn3.HeaderText = "Document ID"
        GridViewTextBoxColumn3.IsVisible = false
        GridViewTextBoxColumn3.Name = "DocumentId"
        GridViewTextBoxColumn3.ReadOnly = true
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = false
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = false
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = false
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = false
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = false
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(349, 103)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = true
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(219,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(357, 21)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = false
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = false
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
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
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(304, 291)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(328, 115)
        Me.RadGroupBox3.TabIndex = 62
        Me.RadGroupBox3.TabStop = false
        Me.RadGroupBox3.Text = "Purchaser Information:"
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxBuyerEmail.Location = New System.Drawing.Point(5, 87)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = true
        Me.uxBuyerEmail.Size = New System.Drawing.Size(316, 28)
        Me.uxBuyerEmail.TabIndex = 38
        Me.uxBuyerEmail.TabStop = false
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = false
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(5, 18)
        Me.uxBuyerInfoTextBox.Multiline = true
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.ReadOnly = true
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(316, 71)
        Me.uxBuyerInfoTextBox.TabIndex = 37
        Me.uxBuyerInfoTextBox.TabStop = false
        '
        'uxGetLienSearchButton
        '
        Me.uxGetLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxGetLienSearchButton.Location = New System.Drawing.Point(847, 152)
        Me.uxGetLienSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetLienSearchButton.Name = "uxGetLienSearchButton"
        Me.uxGetLienSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetLienSearchButton.TabIndex = 11
        Me.uxGetLienSearchButton.Text = "Get Survey"
        '
        'uxAdditionContactTextBox
        '
        Me.uxAdditionContactTextBox.AcceptsReturn = true
        Me.uxAdditionContactTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAdditionContactTextBox.Location = New System.Drawing.Point(385, 62)
        Me.uxAdditionContactTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactTextBox.Name = "uxAdditionContactTextBox"
        Me.uxAdditionContactTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAdditionContactTextBox.Size = New System.Drawing.Size(190, 28)
        Me.uxAdditionContactTextBox.TabIndex = 2
        Me.uxAdditionContactTextBox.Visible = false
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = true
        Me.uxInstructionsTextBox.AutoSize = false
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(285, 105)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = true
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
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.RadGroupBox7.HeaderText = "Additional Information:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(633, 291)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(354, 238)
        Me.RadGroupBox7.TabIndex = 65
        Me.RadGroupBox7.TabStop = false
        Me.RadGroupBox7.Text = "Additional Information:"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(72, 210)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = true
        Me.uxSalesPrice.Size = New System.Drawing.Size(90, 28)
        Me.uxSalesPrice.TabIndex = 42
        Me.uxSalesPrice.TabStop = false
        Me.uxSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxSalesPrice.Visible = false
        '
        'uxSalesPriceLabel
        '
        Me.uxSalesPriceLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSalesPriceLabel.Location = New System.Drawing.Point(2, 212)
        Me.uxSalesPriceLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPriceLabel.Name = "uxSalesPriceLabel"
        Me.uxSalesPriceLabel.Size = New System.Drawing.Size(74, 21)
        Me.uxSalesPriceLabel.TabIndex = 42
        Me.uxSalesPriceLabel.Text = "Sales Price:"
        Me.uxSalesPriceLabel.Visible = false
        '
        'uxListingAgent
        '
        Me.uxListingAgent.AutoSize = false
        Me.uxListingAgent.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxListingAgent.Location = New System.Drawing.Point(8, 80)
        Me.uxListingAgent.Multiline = true
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = true
        Me.uxListingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxListingAgent.Size = New System.Drawing.Size(339, 56)
        Me.uxListingAgent.TabIndex = 41
        Me.uxListingAgent.TabStop = false
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.AutoSize = false
        Me.uxSellingAgent.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSellingAgent.Location = New System.Drawing.Point(8, 153)
        Me.uxSellingAgent.Multiline = true
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = true
        Me.uxSellingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSellingAgent.Size = New System.Drawing.Size(339, 56)
        Me.uxSellingAgent.TabIndex = 46
        Me.uxSellingAgent.TabStop = false
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLoanAmount.Location = New System.Drawing.Point(259, 210)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = true
        Me.uxLoanAmount.Size = New System.Drawing.Size(86, 28)
        Me.uxLoanAmount.TabIndex = 43
        Me.uxLoanAmount.TabStop = false
        Me.uxLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxLoanAmount.Visible = false
        '
        'uxLoanAmountLabel
        '
        Me.uxLoanAmountLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLoanAmountLabel.Location = New System.Drawing.Point(173, 212)
        Me.uxLoanAmountLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmountLabel.Name = "uxLoanAmountLabel"
        Me.uxLoanAmountLabel.Size = New System.Drawing.Size(92, 21)
        Me.uxLoanAmountLabel.TabIndex = 44
        Me.uxLoanAmountLabel.Text = "Loan Amount:"
        Me.uxLoanAmountLabel.Visible = false
        '
        'uxUnderwriterNameTextBox
        '
        Me.uxUnderwriterNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxUnderwriterNameTextBox.Location = New System.Drawing.Point(54, 40)
        Me.uxUnderwriterNameTextBox.Name = "uxUnderwriterNameTextBox"
        Me.uxUnderwriterNameTextBox.ReadOnly = true
        Me.uxUnderwriterNameTextBox.Size = New System.Drawing.Size(293, 28)
        Me.uxUnderwriterNameTextBox.TabIndex = 40
        Me.uxUnderwriterNameTextBox.TabStop = false
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel16.Location = New System.Drawing.Point(24, 41)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel16.TabIndex = 29
        Me.RadLabel16.Text = "UW:"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(54, 18)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = true
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(293, 28)
        Me.uxLenderNameTextBox.TabIndex = 39
        Me.uxLenderNameTextBox.TabStop = false
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel17.Location = New System.Drawing.Point(5, 19)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel17.TabIndex = 27
        Me.RadLabel17.Text = "Lender:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel18.Location = New System.Drawing.Point(3, 61)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(140, 21)
        Me.RadLabel18.TabIndex = 40
        Me.RadLabel18.Text = "Listing Agent Contact:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10!)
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
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(304, 410)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(328, 119)
        Me.RadGroupBox4.TabIndex = 63
        Me.RadGroupBox4.TabStop = false
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSellerEmail.Location = New System.Drawing.Point(7, 90)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = true
        Me.uxSellerEmail.Size = New System.Drawing.Size(316, 28)
        Me.uxSellerEmail.TabIndex = 39
        Me.uxSellerEmail.TabStop = false
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = false
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(7, 18)
        Me.uxSellerInfoTextBox.Multiline = true
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.ReadOnly = true
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(316, 71)
        Me.uxSellerInfoTextBox.TabIndex = 38
        Me.uxSellerInfoTextBox.TabStop = false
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
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(4, 291)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 238)
        Me.RadGroupBox2.TabIndex = 61
        Me.RadGroupBox2.TabStop = false
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxAccessCode
        '
        Me.uxAccessCode.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAccessCode.Location = New System.Drawing.Point(91, 172)
        Me.uxAccessCode.Name = "uxAccessCode"
        Me.uxAccessCode.ReadOnly = true
        Me.uxAccessCode.Size = New System.Drawing.Size(203, 28)
        Me.uxAccessCode.TabIndex = 35
        Me.uxAccessCode.TabStop = false
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel15.Location = New System.Drawing.Point(43, 200)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel15.TabIndex = 37
        Me.RadLabel15.Text = "Legal:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = true
        Me.uxLegalTextBox.AutoSize = false
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(91, 194)
        Me.uxLegalTextBox.Multiline = true
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.ReadOnly = true
        Me.uxLegalTextBox.Size = New System.Drawing.Size(203, 40)
        Me.uxLegalTextBox.TabIndex = 36
        Me.uxLegalTextBox.TabStop = false
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel7.Location = New System.Drawing.Point(58, 83)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel12.Location = New System.Drawing.Point(23, 149)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel12.TabIndex = 35
        Me.RadLabel12.Text = "Parcel Id:"
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(91, 150)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.ReadOnly = true
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxParcelIdTextBox.TabIndex = 34
        Me.uxParcelIdTextBox.TabStop = false
        '
        'uxSubcondoTextBox
        '
        Me.uxSubcondoTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxSubcondoTextBox.Location = New System.Drawing.Point(91, 128)
        Me.uxSubcondoTextBox.Name = "uxSubcondoTextBox"
        Me.uxSubcondoTextBox.ReadOnly = true
        Me.uxSubcondoTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxSubcondoTextBox.TabIndex = 33
        Me.uxSubcondoTextBox.TabStop = false
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 127)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(79, 21)
        Me.RadLabel11.TabIndex = 33
        Me.RadLabel11.Text = "Association:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(91, 84)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = true
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxZipTextBox.TabIndex = 31
        Me.uxZipTextBox.TabStop = false
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(91, 106)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.ReadOnly = true
        Me.uxCountyTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxCountyTextBox.TabIndex = 32
        Me.uxCountyTextBox.TabStop = false
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(91, 62)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = true
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxStateTextBox.TabIndex = 30
        Me.uxStateTextBox.TabStop = false
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(91, 40)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = true
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxCityTextBox.TabIndex = 29
        Me.uxCityTextBox.TabStop = false
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel6.Location = New System.Drawing.Point(34, 105)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel6.TabIndex = 31
        Me.RadLabel6.Text = "County:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel8.Location = New System.Drawing.Point(46, 62)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel9.Location = New System.Drawing.Point(54, 40)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(91, 18)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = true
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 28)
        Me.uxStreetTextBox.TabIndex = 28
        Me.uxStreetTextBox.TabStop = false
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel10.Location = New System.Drawing.Point(41, 18)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.RadLabel19.Location = New System.Drawing.Point(2, 172)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(86, 21)
        Me.RadLabel19.TabIndex = 39
        Me.RadLabel19.Text = "Access Code:"
        '
        'uxRushCheckBox
        '
        Me.uxRushCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxRushCheckBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxRushCheckBox.Location = New System.Drawing.Point(286, 143)
        Me.uxRushCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRushCheckBox.Name = "uxRushCheckBox"
        Me.uxRushCheckBox.Size = New System.Drawing.Size(89, 21)
        Me.uxRushCheckBox.TabIndex = 4
        Me.uxRushCheckBox.Text = "Rush Order"
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.DropDownAnimationEnabled = false
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(285, 21)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(290, 27)
        Me.uxOrderTypesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.Ascending
        Me.uxOrderTypesDropDown.TabIndex = 0
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(285, 85)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(175, 21)
        Me.uxInstructionsLabel.TabIndex = 1
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = false
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(285, 62)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(96, 27)
        Me.uxNeedByDatePicker.TabIndex = 1
        Me.uxNeedByDatePicker.TabStop = false
        Me.uxNeedByDatePicker.Value = New Date(0L)
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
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
        Me.PictureBox1.TabStop = false
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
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
        Me.uxLienSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLienSearchDocumentsGroupBox.HeaderText = "Lien Search Documents"
        Me.uxLienSearchDocumentsGroupBox.Location = New System.Drawing.Point(3, 181)
        Me.uxLienSearchDocumentsGroupBox.Name = "uxLienSearchDocumentsGroupBox"
        Me.uxLienSearchDocumentsGroupBox.Size = New System.Drawing.Size(984, 109)
        Me.uxLienSearchDocumentsGroupBox.TabIndex = 16
        Me.uxLienSearchDocumentsGroupBox.Text = "Lien Search Documents"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = true
        Me.uxLienSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = false
        GridViewTextBoxColumn4.FieldName = "OrderID"
        GridViewTextBoxColumn4.HeaderText = "Order ID"
        GridViewTextBoxColumn4.Name = "OrderID"
        GridViewTextBoxColumn4.Width = 40
        GridViewTextBoxColumn5.FieldName = "PartnerInvoiceNumber"
        GridViewTextBoxColumn5.HeaderText = "Invoice Number"
        GridViewTextBoxColumn5.IsVisible = false
        GridViewTextBoxColumn5.Name = "PartnerInvoiceNumber"
        GridViewTextBoxColumn5.Width = 120
        GridViewTextBoxColumn6.FieldName = "PartnerOrderID"
        GridViewTextBoxColumn6.HeaderText = "PropLogix Order Number"
        GridViewTextBoxColumn6.Name = "PartnerOrderId"
        GridViewTextBoxColumn6.Width = 170
        GridViewTextBoxColumn7.FieldName = "DocumentType"
        GridViewTextBoxColumn7.HeaderText = "Document Type"
        GridViewTextBoxColumn7.Name = "DocumentType"
        GridViewTextBoxColumn7.Width = 200
        GridViewTextBoxColumn7.WrapText = true
        GridViewTextBoxColumn8.FieldName = "Partner"
        GridViewTextBoxColumn8.HeaderText = "Lien Search Partner"
        GridViewTextBoxColumn8.IsVisible = false
        GridViewTextBoxColumn8.Name = "Partner"
        GridViewTextBoxColumn8.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 200
        GridViewTextBoxColumn9.FieldName = "OrderStatus"
        GridViewTextBoxColumn9.HeaderText = "Package Status"
        GridViewTextBoxColumn9.Name = "OrderStatus"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 120
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.StretchVertically = false
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn10.FieldName = "Documentname"
        GridViewTextBoxColumn10.HeaderText = "Document Name"
        GridViewTextBoxColumn10.IsVisible = false
        GridViewTextBoxColumn10.MinWidth = 0
        GridViewTextBoxColumn10.Name = "Documentname"
        GridViewTextBoxColumn10.VisibleInColumnChooser = false
        GridViewTextBoxColumn11.FieldName = "CloudStorageId"
        GridViewTextBoxColumn11.HeaderText = "Document Id"
        GridViewTextBoxColumn11.IsVisible = false
        GridViewTextBoxColumn11.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Hold"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Hold"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = true
        GridViewCommandColumn2.Width = 40
        GridViewCommandColumn3.DefaultText = "Cancel"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Cancel"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = true
        GridViewCommandColumn3.Width = 60
        GridViewCommandColumn4.DefaultText = "AddDoc"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.IsVisible = false
        GridViewCommandColumn4.Name = "AddDocument"
        GridViewCommandColumn4.UseDefaultText = true
        GridViewCommandColumn4.Width = 60
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewDateTimeColumn1, GridViewTextBoxColumn9, CType(GridViewCommandColumn1,Telerik.WinControls.UI.GridViewDataColumn), GridViewTextBoxColumn10, GridViewTextBoxColumn11, CType(GridViewCommandColumn2,Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewCommandColumn3,Telerik.WinControls.UI.GridViewDataColumn), CType(GridViewCommandColumn4,Telerik.WinControls.UI.GridViewDataColumn)})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = false
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = true
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = false
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = false
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(972, 88)
        Me.uxLienSearchDocumentsGridView.TabIndex = 12
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(462, 29)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = true
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = false
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0),Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0),Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0),Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = false
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = false
        '
        'uxAdditionContactLabel
        '
        Me.uxAdditionContactLabel.Font = New System.Drawing.Font("Segoe UI", 10!)
        Me.uxAdditionContactLabel.Location = New System.Drawing.Point(385, 43)
        Me.uxAdditionContactLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactLabel.Name = "uxAdditionContactLabel"
        Me.uxAdditionContactLabel.Size = New System.Drawing.Size(159, 21)
        Me.uxAdditionContactLabel.TabIndex = 31
        Me.uxAdditionContactLabel.Text = "Additional Contact Email:"
        Me.uxAdditionContactLabel.TextWrap = false
        Me.uxAdditionContactLabel.Visible = false
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideo})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(995, 29)
        Me.RadStatusStrip1.SizingGrip = false
        Me.RadStatusStrip1.TabIndex = 29
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, false)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = true
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, false)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = true
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, false)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = false
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, false)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = true
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, false)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = true
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, false)
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = false
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, false)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = true
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, false)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = true
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, true)
        Me.RadLabelElement1.Text = String.Empty
        Me.RadLabelElement1.TextWrap = true
        '
        'uxVideo
        '
        Me.uxVideo.Name = "uxVideo"
        Me.RadStatusStrip1.SetSpring(Me.uxVideo, false)
        Me.uxVideo.Text = "View Tutorial"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'EPRSurvey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(995, 607)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point,CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EPRSurvey"
        Me.RootElement.ApplyShapeToControl = true
        Me.ShowIcon = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lien Search"
        CType(Me.uxControlPanel,System.ComponentModel.ISupportInitialize).EndInit
        Me.uxControlPanel.ResumeLayout(false)
        Me.uxControlPanel.PerformLayout
        CType(Me.uxAddSurveyCheckBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAddEstoppelCheckBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAssociationGroupBox,System.ComponentModel.ISupportInitialize).EndInit
        Me.uxAssociationGroupBox.ResumeLayout(false)
        Me.uxAssociationGroupBox.PerformLayout
        CType(Me.RadLabel1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel2,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxTitleInsurance,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.btnCredentials,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.pnlDocuments,System.ComponentModel.ISupportInitialize).EndInit
        Me.pnlDocuments.ResumeLayout(false)
        Me.pnlDocuments.PerformLayout
        CType(Me.uxAttachDocumentsGridView.MasterTemplate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAttachDocumentsGridView,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxUploadDocumentsButton,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAttachDocumentsLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGroupBox3,System.ComponentModel.ISupportInitialize).EndInit
        Me.RadGroupBox3.ResumeLayout(false)
        Me.RadGroupBox3.PerformLayout
        CType(Me.uxBuyerEmail,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxBuyerInfoTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxGetLienSearchButton,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAdditionContactTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxInstructionsTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGroupBox7,System.ComponentModel.ISupportInitialize).EndInit
        Me.RadGroupBox7.ResumeLayout(false)
        Me.RadGroupBox7.PerformLayout
        CType(Me.uxSalesPrice,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxSalesPriceLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxListingAgent,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxSellingAgent,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLoanAmount,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLoanAmountLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxUnderwriterNameTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel16,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLenderNameTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel17,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel18,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel20,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGroupBox4,System.ComponentModel.ISupportInitialize).EndInit
        Me.RadGroupBox4.ResumeLayout(false)
        Me.RadGroupBox4.PerformLayout
        CType(Me.uxSellerEmail,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxSellerInfoTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadGroupBox2,System.ComponentModel.ISupportInitialize).EndInit
        Me.RadGroupBox2.ResumeLayout(false)
        Me.RadGroupBox2.PerformLayout
        CType(Me.uxAccessCode,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel15,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLegalTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel7,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel12,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxParcelIdTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxSubcondoTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel11,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxZipTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxCountyTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxStateTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxCityTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel6,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel8,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel9,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxStreetTextBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel10,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadLabel19,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxRushCheckBox,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxOrderTypesDropDown,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxInstructionsLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxNeedByDatePicker,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxOrderTypesLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxNeedByDateLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLienSearchDocumentsGroupBox,System.ComponentModel.ISupportInitialize).EndInit
        Me.uxLienSearchDocumentsGroupBox.ResumeLayout(false)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxLienSearchDocumentsGridView,System.ComponentModel.ISupportInitialize).EndInit
        Me.uxLienSearchDocumentsGridView.ResumeLayout(false)
        Me.uxLienSearchDocumentsGridView.PerformLayout
        CType(Me.uxFilesWaitingBar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.uxAdditionContactLabel,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.RadStatusStrip1,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

End Class
