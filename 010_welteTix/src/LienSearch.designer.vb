Partial Class LienSearch
    Inherits Telerik.WinControls.UI.RadForm
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxAddSurveyCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxAddEstoppelCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxGetLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAdditionContactTextBox = New Telerik.WinControls.UI.RadTextBox()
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
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCountyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAccessCode = New Telerik.WinControls.UI.RadTextBox()
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLegalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelIdTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSubcondoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxRushCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLienSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxAdditionContactLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAssociationGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAssociationPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAssociationName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAssociationEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAssociationNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAssociationContact = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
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
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddSurveyCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddEstoppelCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRushCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAssociationGroupBox.SuspendLayout()
        CType(Me.uxAssociationPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAttachDocumentsGroupBox.SuspendLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDatePicker)
        Me.uxControlPanel.Controls.Add(Me.uxAddSurveyCheckBox)
        Me.uxControlPanel.Controls.Add(Me.uxAddEstoppelCheckBox)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox3)
        Me.uxControlPanel.Controls.Add(Me.uxGetLienSearchButton)
        Me.uxControlPanel.Controls.Add(Me.uxAdditionContactTextBox)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox7)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox4)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox2)
        Me.uxControlPanel.Controls.Add(Me.uxRushCheckBox)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesDropDown)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsLabel)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesLabel)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByDateLabel)
        Me.uxControlPanel.Controls.Add(Me.uxLienSearchDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxAdditionContactLabel)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsTextBox)
        Me.uxControlPanel.Controls.Add(Me.uxAssociationGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxAttachDocumentsGroupBox)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(994, 600)
        Me.uxControlPanel.TabIndex = 28
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(286, 72)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(96, 23)
        Me.uxNeedByDatePicker.TabIndex = 1
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(0)
        '
        'uxAddSurveyCheckBox
        '
        Me.uxAddSurveyCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAddSurveyCheckBox.Location = New System.Drawing.Point(489, 167)
        Me.uxAddSurveyCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddSurveyCheckBox.Name = "uxAddSurveyCheckBox"
        Me.uxAddSurveyCheckBox.Size = New System.Drawing.Size(88, 21)
        Me.uxAddSurveyCheckBox.TabIndex = 69
        Me.uxAddSurveyCheckBox.Text = "Add Survey"
        Me.uxAddSurveyCheckBox.Visible = False
        '
        'uxAddEstoppelCheckBox
        '
        Me.uxAddEstoppelCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAddEstoppelCheckBox.Location = New System.Drawing.Point(380, 167)
        Me.uxAddEstoppelCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddEstoppelCheckBox.Name = "uxAddEstoppelCheckBox"
        Me.uxAddEstoppelCheckBox.Size = New System.Drawing.Size(100, 21)
        Me.uxAddEstoppelCheckBox.TabIndex = 68
        Me.uxAddEstoppelCheckBox.Text = "Add Estoppel"
        Me.uxAddEstoppelCheckBox.Visible = False
        '
        'btnCredentials
        '
        Me.btnCredentials.BackColor = System.Drawing.Color.Transparent
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(810, 168)
        Me.btnCredentials.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 66
        Me.btnCredentials.TabStop = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoTextBox)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(299, 321)
        Me.RadGroupBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox3.Size = New System.Drawing.Size(328, 140)
        Me.RadGroupBox3.TabIndex = 62
        Me.RadGroupBox3.TabStop = False
        Me.RadGroupBox3.Text = "Purchaser Information:"
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerEmail.Location = New System.Drawing.Point(5, 112)
        Me.uxBuyerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(318, 23)
        Me.uxBuyerEmail.TabIndex = 38
        Me.uxBuyerEmail.TabStop = False
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = False
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(5, 21)
        Me.uxBuyerInfoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerInfoTextBox.Multiline = True
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.ReadOnly = True
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(318, 90)
        Me.uxBuyerInfoTextBox.TabIndex = 37
        Me.uxBuyerInfoTextBox.TabStop = False
        '
        'uxGetLienSearchButton
        '
        Me.uxGetLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGetLienSearchButton.Location = New System.Drawing.Point(852, 168)
        Me.uxGetLienSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetLienSearchButton.Name = "uxGetLienSearchButton"
        Me.uxGetLienSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetLienSearchButton.TabIndex = 11
        Me.uxGetLienSearchButton.Text = "Get Lien Search"
        '
        'uxAdditionContactTextBox
        '
        Me.uxAdditionContactTextBox.AcceptsReturn = True
        Me.uxAdditionContactTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAdditionContactTextBox.Location = New System.Drawing.Point(387, 72)
        Me.uxAdditionContactTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactTextBox.Name = "uxAdditionContactTextBox"
        Me.uxAdditionContactTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAdditionContactTextBox.Size = New System.Drawing.Size(190, 23)
        Me.uxAdditionContactTextBox.TabIndex = 2
        Me.uxAdditionContactTextBox.Visible = False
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
        Me.RadGroupBox7.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox7.HeaderText = "Additional Information:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(627, 321)
        Me.RadGroupBox7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox7.Size = New System.Drawing.Size(365, 280)
        Me.RadGroupBox7.TabIndex = 65
        Me.RadGroupBox7.TabStop = False
        Me.RadGroupBox7.Text = "Additional Information:"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(77, 250)
        Me.uxSalesPrice.Margin = New System.Windows.Forms.Padding(1)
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
        Me.uxSalesPriceLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSalesPriceLabel.Location = New System.Drawing.Point(1, 250)
        Me.uxSalesPriceLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPriceLabel.Name = "uxSalesPriceLabel"
        Me.uxSalesPriceLabel.Size = New System.Drawing.Size(72, 21)
        Me.uxSalesPriceLabel.TabIndex = 42
        Me.uxSalesPriceLabel.Text = "Sales Price:"
        Me.uxSalesPriceLabel.Visible = False
        '
        'uxListingAgent
        '
        Me.uxListingAgent.AutoSize = False
        Me.uxListingAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxListingAgent.Location = New System.Drawing.Point(7, 96)
        Me.uxListingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingAgent.Multiline = True
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxListingAgent.Size = New System.Drawing.Size(350, 66)
        Me.uxListingAgent.TabIndex = 41
        Me.uxListingAgent.TabStop = False
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.AutoSize = False
        Me.uxSellingAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellingAgent.Location = New System.Drawing.Point(7, 183)
        Me.uxSellingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingAgent.Multiline = True
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSellingAgent.Size = New System.Drawing.Size(350, 66)
        Me.uxSellingAgent.TabIndex = 46
        Me.uxSellingAgent.TabStop = False
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanAmount.Location = New System.Drawing.Point(265, 250)
        Me.uxLoanAmount.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(90, 23)
        Me.uxLoanAmount.TabIndex = 43
        Me.uxLoanAmount.TabStop = False
        Me.uxLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxLoanAmount.Visible = False
        '
        'uxLoanAmountLabel
        '
        Me.uxLoanAmountLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanAmountLabel.Location = New System.Drawing.Point(171, 252)
        Me.uxLoanAmountLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmountLabel.Name = "uxLoanAmountLabel"
        Me.uxLoanAmountLabel.Size = New System.Drawing.Size(90, 21)
        Me.uxLoanAmountLabel.TabIndex = 44
        Me.uxLoanAmountLabel.Text = "Loan Amount:"
        Me.uxLoanAmountLabel.Visible = False
        '
        'uxUnderwriterNameTextBox
        '
        Me.uxUnderwriterNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUnderwriterNameTextBox.Location = New System.Drawing.Point(52, 47)
        Me.uxUnderwriterNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderwriterNameTextBox.Name = "uxUnderwriterNameTextBox"
        Me.uxUnderwriterNameTextBox.ReadOnly = True
        Me.uxUnderwriterNameTextBox.Size = New System.Drawing.Size(303, 23)
        Me.uxUnderwriterNameTextBox.TabIndex = 40
        Me.uxUnderwriterNameTextBox.TabStop = False
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel16.Location = New System.Drawing.Point(18, 47)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(31, 21)
        Me.RadLabel16.TabIndex = 29
        Me.RadLabel16.Text = "UW:"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(52, 21)
        Me.uxLenderNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = True
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(303, 23)
        Me.uxLenderNameTextBox.TabIndex = 39
        Me.uxLenderNameTextBox.TabStop = False
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel17.Location = New System.Drawing.Point(-1, 22)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(50, 21)
        Me.RadLabel17.TabIndex = 27
        Me.RadLabel17.Text = "Lender:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel18.Location = New System.Drawing.Point(2, 75)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(137, 21)
        Me.RadLabel18.TabIndex = 40
        Me.RadLabel18.Text = "Listing Agent Contact:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel20.Location = New System.Drawing.Point(2, 162)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(138, 21)
        Me.RadLabel20.TabIndex = 45
        Me.RadLabel20.Text = "Selling Agent Contact:"
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoTextBox)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(299, 461)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox4.Size = New System.Drawing.Size(328, 140)
        Me.RadGroupBox4.TabIndex = 63
        Me.RadGroupBox4.TabStop = False
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellerEmail.Location = New System.Drawing.Point(5, 112)
        Me.uxSellerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(316, 23)
        Me.uxSellerEmail.TabIndex = 39
        Me.uxSellerEmail.TabStop = False
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = False
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(5, 21)
        Me.uxSellerInfoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerInfoTextBox.Multiline = True
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.ReadOnly = True
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(316, 90)
        Me.uxSellerInfoTextBox.TabIndex = 38
        Me.uxSellerInfoTextBox.TabStop = False
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxCityTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCountyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxAccessCode)
        Me.RadGroupBox2.Controls.Add(Me.uxStreetTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxLegalTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.uxParcelIdTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxSubcondoTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxZipTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox2.Controls.Add(Me.uxStateTextBox)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 321)
        Me.RadGroupBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 280)
        Me.RadGroupBox2.TabIndex = 61
        Me.RadGroupBox2.TabStop = False
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(89, 48)
        Me.uxCityTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = True
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCityTextBox.TabIndex = 29
        Me.uxCityTextBox.TabStop = False
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(89, 126)
        Me.uxCountyTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.ReadOnly = True
        Me.uxCountyTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCountyTextBox.TabIndex = 32
        Me.uxCountyTextBox.TabStop = False
        '
        'uxAccessCode
        '
        Me.uxAccessCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAccessCode.Location = New System.Drawing.Point(89, 204)
        Me.uxAccessCode.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAccessCode.Name = "uxAccessCode"
        Me.uxAccessCode.ReadOnly = True
        Me.uxAccessCode.Size = New System.Drawing.Size(203, 23)
        Me.uxAccessCode.TabIndex = 35
        Me.uxAccessCode.TabStop = False
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(89, 22)
        Me.uxStreetTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = True
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStreetTextBox.TabIndex = 28
        Me.uxStreetTextBox.TabStop = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel15.Location = New System.Drawing.Point(45, 232)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel15.TabIndex = 37
        Me.RadLabel15.Text = "Legal:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = True
        Me.uxLegalTextBox.AutoSize = False
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(89, 230)
        Me.uxLegalTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLegalTextBox.Multiline = True
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.ReadOnly = True
        Me.uxLegalTextBox.Size = New System.Drawing.Size(203, 40)
        Me.uxLegalTextBox.TabIndex = 36
        Me.uxLegalTextBox.TabStop = False
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(58, 98)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel12.Location = New System.Drawing.Point(25, 173)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(60, 21)
        Me.RadLabel12.TabIndex = 35
        Me.RadLabel12.Text = "Parcel Id:"
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(89, 178)
        Me.uxParcelIdTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.ReadOnly = True
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxParcelIdTextBox.TabIndex = 34
        Me.uxParcelIdTextBox.TabStop = False
        '
        'uxSubcondoTextBox
        '
        Me.uxSubcondoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSubcondoTextBox.Location = New System.Drawing.Point(89, 152)
        Me.uxSubcondoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubcondoTextBox.Name = "uxSubcondoTextBox"
        Me.uxSubcondoTextBox.ReadOnly = True
        Me.uxSubcondoTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxSubcondoTextBox.TabIndex = 33
        Me.uxSubcondoTextBox.TabStop = False
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 148)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel11.TabIndex = 33
        Me.RadLabel11.Text = "Association:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(89, 100)
        Me.uxZipTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = True
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxZipTextBox.TabIndex = 31
        Me.uxZipTextBox.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(34, 123)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(52, 21)
        Me.RadLabel6.TabIndex = 31
        Me.RadLabel6.Text = "County:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel8.Location = New System.Drawing.Point(46, 73)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel9.Location = New System.Drawing.Point(54, 48)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel10.Location = New System.Drawing.Point(41, 23)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel19.Location = New System.Drawing.Point(1, 198)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(84, 21)
        Me.RadLabel19.TabIndex = 39
        Me.RadLabel19.Text = "Access Code:"
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(89, 74)
        Me.uxStateTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = True
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStateTextBox.TabIndex = 30
        Me.uxStateTextBox.TabStop = False
        '
        'uxRushCheckBox
        '
        Me.uxRushCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxRushCheckBox.Location = New System.Drawing.Point(286, 167)
        Me.uxRushCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRushCheckBox.Name = "uxRushCheckBox"
        Me.uxRushCheckBox.Size = New System.Drawing.Size(88, 21)
        Me.uxRushCheckBox.TabIndex = 4
        Me.uxRushCheckBox.Text = "Rush Order"
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.DropDownAnimationEnabled = True
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(285, 24)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(290, 23)
        Me.uxOrderTypesDropDown.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.uxOrderTypesDropDown.TabIndex = 0
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(285, 99)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(171, 21)
        Me.uxInstructionsLabel.TabIndex = 1
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(285, 3)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(76, 21)
        Me.uxOrderTypesLabel.TabIndex = 1
        Me.uxOrderTypesLabel.Text = "Order Type:"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(285, 51)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(59, 21)
        Me.uxNeedByDateLabel.TabIndex = 26
        Me.uxNeedByDateLabel.Text = "Need By:"
        '
        'uxLienSearchDocumentsGroupBox
        '
        Me.uxLienSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLienSearchDocumentsGroupBox.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.uxLienSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLienSearchDocumentsGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxLienSearchDocumentsGroupBox.HeaderText = "Lien Search Documents"
        Me.uxLienSearchDocumentsGroupBox.Location = New System.Drawing.Point(0, 206)
        Me.uxLienSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLienSearchDocumentsGroupBox.Name = "uxLienSearchDocumentsGroupBox"
        Me.uxLienSearchDocumentsGroupBox.Size = New System.Drawing.Size(992, 110)
        Me.uxLienSearchDocumentsGroupBox.TabIndex = 16
        Me.uxLienSearchDocumentsGroupBox.Text = "Lien Search Documents"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        '
        '
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 70
        GridViewTextBoxColumn2.FieldName = "PartnerInvoiceNumber"
        GridViewTextBoxColumn2.HeaderText = "Invoice Number"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "PartnerInvoiceNumber"
        GridViewTextBoxColumn2.Width = 120
        GridViewTextBoxColumn3.FieldName = "PartnerOrderID"
        GridViewTextBoxColumn3.HeaderText = "PropLogix Order Number"
        GridViewTextBoxColumn3.Name = "PartnerOrderId"
        GridViewTextBoxColumn3.Width = 200
        GridViewTextBoxColumn4.FieldName = "DocumentType"
        GridViewTextBoxColumn4.HeaderText = "Document Type"
        GridViewTextBoxColumn4.Name = "DocumentType"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 200
        GridViewTextBoxColumn4.WrapText = True
        GridViewTextBoxColumn5.FieldName = "Partner"
        GridViewTextBoxColumn5.HeaderText = "Lien Search Partner"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "Partner"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 200
        GridViewTextBoxColumn6.FieldName = "OrderStatus"
        GridViewTextBoxColumn6.HeaderText = "Package Status"
        GridViewTextBoxColumn6.Name = "OrderStatus"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 120
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 60
        GridViewTextBoxColumn7.FieldName = "Documentname"
        GridViewTextBoxColumn7.HeaderText = "Document Name"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.MinWidth = 0
        GridViewTextBoxColumn7.Name = "Documentname"
        GridViewTextBoxColumn7.VisibleInColumnChooser = False
        GridViewTextBoxColumn8.FieldName = "CloudStorageId"
        GridViewTextBoxColumn8.HeaderText = "Document Id"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Hold"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Hold"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 60
        GridViewCommandColumn3.DefaultText = "Cancel"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Cancel"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 60
        GridViewCommandColumn4.DefaultText = "AddDoc"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "AddDocument"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 60
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn6, GridViewCommandColumn1, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(977, 88)
        Me.uxLienSearchDocumentsGridView.TabIndex = 12
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(462, 29)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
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
        Me.uxAdditionContactLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAdditionContactLabel.Location = New System.Drawing.Point(387, 51)
        Me.uxAdditionContactLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionContactLabel.Name = "uxAdditionContactLabel"
        Me.uxAdditionContactLabel.Size = New System.Drawing.Size(155, 21)
        Me.uxAdditionContactLabel.TabIndex = 31
        Me.uxAdditionContactLabel.Text = "Additional Contact Email:"
        Me.uxAdditionContactLabel.TextWrap = False
        Me.uxAdditionContactLabel.Visible = False
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(285, 120)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(290, 44)
        Me.uxInstructionsTextBox.TabIndex = 3
        '
        'uxAssociationGroupBox
        '
        Me.uxAssociationGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAssociationGroupBox.Controls.Add(Me.uxAssociationPhone)
        Me.uxAssociationGroupBox.Controls.Add(Me.uxAssociationName)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel5)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxAssociationGroupBox.Controls.Add(Me.uxAssociationEmail)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel4)
        Me.uxAssociationGroupBox.Controls.Add(Me.uxAssociationNumber)
        Me.uxAssociationGroupBox.Controls.Add(Me.uxAssociationContact)
        Me.uxAssociationGroupBox.Controls.Add(Me.RadLabel3)
        Me.uxAssociationGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAssociationGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationGroupBox.HeaderText = "Association Details"
        Me.uxAssociationGroupBox.Location = New System.Drawing.Point(588, 1)
        Me.uxAssociationGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationGroupBox.Name = "uxAssociationGroupBox"
        Me.uxAssociationGroupBox.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.uxAssociationGroupBox.Size = New System.Drawing.Size(404, 163)
        Me.uxAssociationGroupBox.TabIndex = 67
        Me.uxAssociationGroupBox.Text = "Association Details"
        Me.uxAssociationGroupBox.Visible = False
        '
        'uxAssociationPhone
        '
        Me.uxAssociationPhone.AcceptsReturn = True
        Me.uxAssociationPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationPhone.Location = New System.Drawing.Point(65, 125)
        Me.uxAssociationPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationPhone.Name = "uxAssociationPhone"
        Me.uxAssociationPhone.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAssociationPhone.Size = New System.Drawing.Size(323, 23)
        Me.uxAssociationPhone.TabIndex = 40
        '
        'uxAssociationName
        '
        Me.uxAssociationName.AcceptsReturn = True
        Me.uxAssociationName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationName.Location = New System.Drawing.Point(65, 21)
        Me.uxAssociationName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationName.Name = "uxAssociationName"
        Me.uxAssociationName.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAssociationName.Size = New System.Drawing.Size(323, 23)
        Me.uxAssociationName.TabIndex = 32
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(15, 122)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel5.TabIndex = 41
        Me.RadLabel5.Text = "Phone:"
        Me.RadLabel5.TextWrap = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(17, 22)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "Name:"
        Me.RadLabel1.TextWrap = False
        '
        'uxAssociationEmail
        '
        Me.uxAssociationEmail.AcceptsReturn = True
        Me.uxAssociationEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationEmail.Location = New System.Drawing.Point(65, 99)
        Me.uxAssociationEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationEmail.Name = "uxAssociationEmail"
        Me.uxAssociationEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAssociationEmail.Size = New System.Drawing.Size(323, 23)
        Me.uxAssociationEmail.TabIndex = 38
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(3, 47)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(58, 21)
        Me.RadLabel2.TabIndex = 35
        Me.RadLabel2.Text = "Number:"
        Me.RadLabel2.TextWrap = False
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(21, 97)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel4.TabIndex = 39
        Me.RadLabel4.Text = "Email:"
        Me.RadLabel4.TextWrap = False
        '
        'uxAssociationNumber
        '
        Me.uxAssociationNumber.AcceptsReturn = True
        Me.uxAssociationNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationNumber.Location = New System.Drawing.Point(65, 47)
        Me.uxAssociationNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationNumber.Name = "uxAssociationNumber"
        Me.uxAssociationNumber.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAssociationNumber.Size = New System.Drawing.Size(323, 23)
        Me.uxAssociationNumber.TabIndex = 34
        '
        'uxAssociationContact
        '
        Me.uxAssociationContact.AcceptsReturn = True
        Me.uxAssociationContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationContact.Location = New System.Drawing.Point(65, 73)
        Me.uxAssociationContact.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationContact.Name = "uxAssociationContact"
        Me.uxAssociationContact.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAssociationContact.Size = New System.Drawing.Size(323, 23)
        Me.uxAssociationContact.TabIndex = 36
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(6, 72)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel3.TabIndex = 37
        Me.RadLabel3.Text = "Contact:"
        Me.RadLabel3.TextWrap = False
        '
        'uxAttachDocumentsGroupBox
        '
        Me.uxAttachDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxUploadDocumentsButton)
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.uxAttachDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachDocumentsGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.HeaderText = "Attach Documents:"
        Me.uxAttachDocumentsGroupBox.HeaderTextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxAttachDocumentsGroupBox.Location = New System.Drawing.Point(588, 1)
        Me.uxAttachDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.Name = "uxAttachDocumentsGroupBox"
        Me.uxAttachDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(4, 18, 32, 4)
        Me.uxAttachDocumentsGroupBox.Size = New System.Drawing.Size(404, 163)
        Me.uxAttachDocumentsGroupBox.TabIndex = 70
        Me.uxAttachDocumentsGroupBox.TabStop = False
        Me.uxAttachDocumentsGroupBox.Text = "Attach Documents:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.Transparent
        Me.uxUploadDocumentsButton.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxUploadDocumentsButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(373, 17)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(29, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(4, 18)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn9.FieldName = "DocName"
        GridViewTextBoxColumn9.HeaderText = "Document Name"
        GridViewTextBoxColumn9.Name = "DocName"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 250
        GridViewTextBoxColumn10.FieldName = "Path"
        GridViewTextBoxColumn10.HeaderText = "Path"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "Path"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.VisibleInColumnChooser = False
        GridViewTextBoxColumn11.FieldName = "DocumentId"
        GridViewTextBoxColumn11.HeaderText = "Document ID"
        GridViewTextBoxColumn11.IsVisible = False
        GridViewTextBoxColumn11.Name = "DocumentId"
        GridViewTextBoxColumn11.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(368, 141)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideo})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 600)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(994, 29)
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
        Me.uxVideo.ShowBorder = False
        Me.RadStatusStrip1.SetSpring(Me.uxVideo, False)
        Me.uxVideo.Text = "View Tutorial"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'LienSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(994, 629)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "LienSearch"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lien Search"
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddSurveyCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddEstoppelCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRushCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGridView.ResumeLayout(False)
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionContactLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAssociationGroupBox.ResumeLayout(False)
        Me.uxAssociationGroupBox.PerformLayout()
        CType(Me.uxAssociationPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAttachDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
