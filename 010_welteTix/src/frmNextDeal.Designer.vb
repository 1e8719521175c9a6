<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNextDeal
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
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
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxSurveyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxAccessCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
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
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAgentCityStateZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhoneNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAgentStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.ckDigitalDocsonly = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNextDealOrders = New Telerik.WinControls.UI.RadGridView()
        Me.uxSubmitLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnNextDealURI = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyersListBox = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSellersListBox = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.uxCreateTriggerDocument = New Telerik.WinControls.UI.RadButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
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
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSurveyPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox8.SuspendLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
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
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.ckDigitalDocsonly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.uxNextDealOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNextDealOrders.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.btnNextDealURI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxBuyersListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox9.SuspendLayout()
        CType(Me.uxSellersListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCreateTriggerDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.DigitalDocs_b
        Me.PictureBox1.Location = New System.Drawing.Point(2, 64)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(300, 46)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 78
        Me.PictureBox1.TabStop = False
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(72, 215)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = True
        Me.uxSalesPrice.Size = New System.Drawing.Size(71, 23)
        Me.uxSalesPrice.TabIndex = 42
        Me.uxSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxSalesPrice.Visible = False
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
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox7.HeaderText = "Additional Information:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(2, 463)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(297, 243)
        Me.RadGroupBox7.TabIndex = 92
        Me.RadGroupBox7.Text = "Additional Information:"
        '
        'uxSalesPriceLabel
        '
        Me.uxSalesPriceLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSalesPriceLabel.Location = New System.Drawing.Point(2, 217)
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
        Me.uxListingAgent.Location = New System.Drawing.Point(8, 81)
        Me.uxListingAgent.Multiline = True
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxListingAgent.Size = New System.Drawing.Size(284, 58)
        Me.uxListingAgent.TabIndex = 41
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.AutoSize = False
        Me.uxSellingAgent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellingAgent.Location = New System.Drawing.Point(8, 156)
        Me.uxSellingAgent.Multiline = True
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSellingAgent.Size = New System.Drawing.Size(284, 58)
        Me.uxSellingAgent.TabIndex = 46
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanAmount.Location = New System.Drawing.Point(230, 215)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(62, 23)
        Me.uxLoanAmount.TabIndex = 43
        Me.uxLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxLoanAmount.Visible = False
        '
        'uxLoanAmountLabel
        '
        Me.uxLoanAmountLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanAmountLabel.Location = New System.Drawing.Point(146, 217)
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
        Me.uxUnderwriterNameTextBox.Location = New System.Drawing.Point(54, 41)
        Me.uxUnderwriterNameTextBox.Name = "uxUnderwriterNameTextBox"
        Me.uxUnderwriterNameTextBox.ReadOnly = True
        Me.uxUnderwriterNameTextBox.Size = New System.Drawing.Size(238, 23)
        Me.uxUnderwriterNameTextBox.TabIndex = 40
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(24, 42)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel16.TabIndex = 29
        Me.RadLabel16.Text = "UW:"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(54, 19)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = True
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(238, 23)
        Me.uxLenderNameTextBox.TabIndex = 39
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(5, 20)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel17.TabIndex = 27
        Me.RadLabel17.Text = "Lender:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel18.Location = New System.Drawing.Point(3, 62)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(140, 21)
        Me.RadLabel18.TabIndex = 40
        Me.RadLabel18.Text = "Listing Agent Contact:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel20.Location = New System.Drawing.Point(3, 136)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(141, 21)
        Me.RadLabel20.TabIndex = 45
        Me.RadLabel20.Text = "Selling Agent Contact:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(7, 21)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 404
        GridViewTextBoxColumn2.FieldName = "Path"
        GridViewTextBoxColumn2.HeaderText = "Path"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "Path"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.VisibleInColumnChooser = False
        GridViewTextBoxColumn3.FieldName = "DocumentId"
        GridViewTextBoxColumn3.HeaderText = "Document ID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "DocumentId"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewComboBoxColumn1.FieldName = "DocType"
        GridViewComboBoxColumn1.HeaderText = "Document Type"
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 158
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewComboBoxColumn1})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(581, 225)
        Me.uxAttachDocumentsGridView.TabIndex = 45
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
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
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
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
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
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
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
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
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 712)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(940, 29)
        Me.RadStatusStrip1.TabIndex = 102
        '
        'uxSurveyPanel
        '
        Me.uxSurveyPanel.AutoSize = True
        Me.uxSurveyPanel.Location = New System.Drawing.Point(567, 54)
        Me.uxSurveyPanel.Name = "uxSurveyPanel"
        Me.uxSurveyPanel.Size = New System.Drawing.Size(2, 2)
        Me.uxSurveyPanel.TabIndex = 101
        Me.uxSurveyPanel.Visible = False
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
        'RadGroupBox8
        '
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.RadGroupBox8.Controls.Add(Me.uxUploadDocumentsButton)
        Me.RadGroupBox8.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox8.HeaderText = "Documents"
        Me.RadGroupBox8.Location = New System.Drawing.Point(305, 259)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(625, 257)
        Me.RadGroupBox8.TabIndex = 94
        Me.RadGroupBox8.Text = "Documents"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(588, 22)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 46
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(305, 671)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 103
        Me.btnCredentials.TabStop = False
        '
        'uxAccessCode
        '
        Me.uxAccessCode.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAccessCode.Location = New System.Drawing.Point(91, 178)
        Me.uxAccessCode.Name = "uxAccessCode"
        Me.uxAccessCode.Size = New System.Drawing.Size(203, 23)
        Me.uxAccessCode.TabIndex = 35
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(43, 206)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel15.TabIndex = 37
        Me.RadLabel15.Text = "Legal:"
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
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 213)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 244)
        Me.RadGroupBox2.TabIndex = 83
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = True
        Me.uxLegalTextBox.AutoSize = False
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(91, 200)
        Me.uxLegalTextBox.Multiline = True
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.ReadOnly = True
        Me.uxLegalTextBox.Size = New System.Drawing.Size(203, 40)
        Me.uxLegalTextBox.TabIndex = 36
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(58, 89)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(23, 155)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(62, 21)
        Me.RadLabel12.TabIndex = 35
        Me.RadLabel12.Text = "Parcel Id:"
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(91, 156)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.ReadOnly = True
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxParcelIdTextBox.TabIndex = 34
        '
        'uxSubcondoTextBox
        '
        Me.uxSubcondoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubcondoTextBox.Location = New System.Drawing.Point(91, 134)
        Me.uxSubcondoTextBox.Name = "uxSubcondoTextBox"
        Me.uxSubcondoTextBox.ReadOnly = True
        Me.uxSubcondoTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxSubcondoTextBox.TabIndex = 33
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 133)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(79, 21)
        Me.RadLabel11.TabIndex = 33
        Me.RadLabel11.Text = "Association:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(91, 90)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = True
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxZipTextBox.TabIndex = 31
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(91, 112)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.ReadOnly = True
        Me.uxCountyTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCountyTextBox.TabIndex = 32
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(91, 68)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = True
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStateTextBox.TabIndex = 30
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(91, 46)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = True
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCityTextBox.TabIndex = 29
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(34, 111)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel6.TabIndex = 31
        Me.RadLabel6.Text = "County:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(46, 68)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(54, 46)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(91, 24)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = True
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStreetTextBox.TabIndex = 28
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(41, 24)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel19.Location = New System.Drawing.Point(2, 178)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(86, 21)
        Me.RadLabel19.TabIndex = 39
        Me.RadLabel19.Text = "Access Code:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(40, 153)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel5.TabIndex = 13
        Me.RadLabel5.Text = "File No.:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(48, 133)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(48, 21)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "Phone:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(53, 110)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel3.TabIndex = 9
        Me.RadLabel3.Text = "Email:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(40, 88)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(57, 21)
        Me.RadLabel2.TabIndex = 7
        Me.RadLabel2.Text = "Contact:"
        '
        'uxNameTextBox
        '
        Me.uxNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNameTextBox.Location = New System.Drawing.Point(97, 21)
        Me.uxNameTextBox.Name = "uxNameTextBox"
        Me.uxNameTextBox.ReadOnly = True
        Me.uxNameTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxNameTextBox.TabIndex = 2
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(50, 22)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Name:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(3, 65)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(97, 21)
        Me.RadLabel13.TabIndex = 5
        Me.RadLabel13.Text = "City, State, Zip:"
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(97, 109)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxEmailTextBox.TabIndex = 10
        '
        'uxAgentCityStateZipTextBox
        '
        Me.uxAgentCityStateZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentCityStateZipTextBox.Location = New System.Drawing.Point(97, 65)
        Me.uxAgentCityStateZipTextBox.Name = "uxAgentCityStateZipTextBox"
        Me.uxAgentCityStateZipTextBox.ReadOnly = True
        Me.uxAgentCityStateZipTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxAgentCityStateZipTextBox.TabIndex = 6
        '
        'uxPhoneNumberTextBox
        '
        Me.uxPhoneNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPhoneNumberTextBox.Location = New System.Drawing.Point(97, 131)
        Me.uxPhoneNumberTextBox.Name = "uxPhoneNumberTextBox"
        Me.uxPhoneNumberTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxPhoneNumberTextBox.TabIndex = 12
        '
        'uxFileNumberTextBox
        '
        Me.uxFileNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(97, 153)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.ReadOnly = True
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxFileNumberTextBox.TabIndex = 14
        '
        'uxAgentStreetTextBox
        '
        Me.uxAgentStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentStreetTextBox.Location = New System.Drawing.Point(97, 43)
        Me.uxAgentStreetTextBox.Name = "uxAgentStreetTextBox"
        Me.uxAgentStreetTextBox.ReadOnly = True
        Me.uxAgentStreetTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxAgentStreetTextBox.TabIndex = 4
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(50, 44)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel14.TabIndex = 3
        Me.RadLabel14.Text = "Street:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.ckDigitalDocsonly)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentCityStateZipTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxPhoneNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxFileNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentStreetTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox1.Controls.Add(Me.uxEmailTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxContactTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.uxNameTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox1.HeaderText = "Client Information:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(311, 6)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(287, 252)
        Me.RadGroupBox1.TabIndex = 77
        Me.RadGroupBox1.Text = "Client Information:"
        '
        'ckDigitalDocsonly
        '
        Me.ckDigitalDocsonly.BackColor = System.Drawing.Color.Transparent
        Me.ckDigitalDocsonly.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ckDigitalDocsonly.Location = New System.Drawing.Point(80, 185)
        Me.ckDigitalDocsonly.Name = "ckDigitalDocsonly"
        Me.ckDigitalDocsonly.Size = New System.Drawing.Size(123, 21)
        Me.ckDigitalDocsonly.TabIndex = 105
        Me.ckDigitalDocsonly.Text = "Digital Docs only"
        '
        'uxContactTextBox
        '
        Me.uxContactTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxContactTextBox.Location = New System.Drawing.Point(97, 87)
        Me.uxContactTextBox.Name = "uxContactTextBox"
        Me.uxContactTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxContactTextBox.TabIndex = 8
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.uxNextDealOrders)
        Me.RadGroupBox6.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox6.HeaderText = "Current Orders"
        Me.RadGroupBox6.Location = New System.Drawing.Point(305, 525)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(622, 139)
        Me.RadGroupBox6.TabIndex = 88
        Me.RadGroupBox6.Text = "Current Orders"
        '
        'uxNextDealOrders
        '
        Me.uxNextDealOrders.Location = New System.Drawing.Point(5, 22)
        '
        'uxNextDealOrders
        '
        Me.uxNextDealOrders.MasterTemplate.AllowDeleteRow = False
        Me.uxNextDealOrders.MasterTemplate.AllowEditRow = False
        Me.uxNextDealOrders.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.FieldName = "orderID"
        GridViewTextBoxColumn4.HeaderText = "Order ID"
        GridViewTextBoxColumn4.Name = "orderID"
        GridViewTextBoxColumn4.Width = 156
        GridViewTextBoxColumn5.FieldName = "orderStatus"
        GridViewTextBoxColumn5.HeaderText = "Order Status"
        GridViewTextBoxColumn5.Name = "orderStatus"
        GridViewTextBoxColumn5.Width = 129
        GridViewTextBoxColumn6.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn6.HeaderText = "Created Date"
        GridViewTextBoxColumn6.Name = "CreatedDateTime"
        GridViewTextBoxColumn6.Width = 304
        Me.uxNextDealOrders.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6})
        Me.uxNextDealOrders.MasterTemplate.EnableGrouping = False
        Me.uxNextDealOrders.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxNextDealOrders.Name = "uxNextDealOrders"
        Me.uxNextDealOrders.ReadOnly = True
        Me.uxNextDealOrders.Size = New System.Drawing.Size(608, 112)
        Me.uxNextDealOrders.TabIndex = 0
        '
        'uxSubmitLienSearchButton
        '
        Me.uxSubmitLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubmitLienSearchButton.Location = New System.Drawing.Point(795, 670)
        Me.uxSubmitLienSearchButton.Name = "uxSubmitLienSearchButton"
        Me.uxSubmitLienSearchButton.Size = New System.Drawing.Size(126, 34)
        Me.uxSubmitLienSearchButton.TabIndex = 89
        Me.uxSubmitLienSearchButton.Text = "Submit Order"
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerEmail.Location = New System.Drawing.Point(7, 65)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(253, 23)
        Me.uxSellerEmail.TabIndex = 39
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = False
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(7, 22)
        Me.uxSellerInfoTextBox.Multiline = True
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.ReadOnly = True
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(253, 44)
        Me.uxSellerInfoTextBox.TabIndex = 38
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoTextBox)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(919, 108)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(264, 92)
        Me.RadGroupBox4.TabIndex = 85
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        Me.RadGroupBox4.Visible = False
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerEmail.Location = New System.Drawing.Point(7, 67)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(253, 23)
        Me.uxBuyerEmail.TabIndex = 38
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = False
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(7, 24)
        Me.uxBuyerInfoTextBox.Multiline = True
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.ReadOnly = True
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(253, 44)
        Me.uxBuyerInfoTextBox.TabIndex = 37
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoTextBox)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(917, 12)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(264, 93)
        Me.RadGroupBox3.TabIndex = 84
        Me.RadGroupBox3.Text = "Purchaser Information:"
        Me.RadGroupBox3.Visible = False
        '
        'btnNextDealURI
        '
        Me.btnNextDealURI.Location = New System.Drawing.Point(348, 671)
        Me.btnNextDealURI.Name = "btnNextDealURI"
        Me.btnNextDealURI.Size = New System.Drawing.Size(110, 34)
        Me.btnNextDealURI.TabIndex = 104
        Me.btnNextDealURI.Text = "Go to NextDeal"
        Me.btnNextDealURI.Visible = False
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxBuyersListBox)
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox5.HeaderText = "Purchaser Information:"
        Me.RadGroupBox5.Location = New System.Drawing.Point(603, 6)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(331, 129)
        Me.RadGroupBox5.TabIndex = 111
        Me.RadGroupBox5.Text = "Purchaser Information:"
        '
        'uxBuyersListBox
        '
        Me.uxBuyersListBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyersListBox.Location = New System.Drawing.Point(5, 21)
        Me.uxBuyersListBox.Name = "uxBuyersListBox"
        Me.uxBuyersListBox.Size = New System.Drawing.Size(321, 102)
        Me.uxBuyersListBox.TabIndex = 0
        '
        'RadGroupBox9
        '
        Me.RadGroupBox9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox9.Controls.Add(Me.uxSellersListBox)
        Me.RadGroupBox9.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox9.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox9.Location = New System.Drawing.Point(603, 132)
        Me.RadGroupBox9.Name = "RadGroupBox9"
        Me.RadGroupBox9.Size = New System.Drawing.Size(331, 127)
        Me.RadGroupBox9.TabIndex = 112
        Me.RadGroupBox9.Text = "Seller/Owner Information:"
        '
        'uxSellersListBox
        '
        Me.uxSellersListBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellersListBox.Location = New System.Drawing.Point(5, 21)
        Me.uxSellersListBox.Name = "uxSellersListBox"
        Me.uxSellersListBox.Size = New System.Drawing.Size(321, 102)
        Me.uxSellersListBox.TabIndex = 1
        '
        'uxCreateTriggerDocument
        '
        Me.uxCreateTriggerDocument.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCreateTriggerDocument.Location = New System.Drawing.Point(608, 670)
        Me.uxCreateTriggerDocument.Name = "uxCreateTriggerDocument"
        Me.uxCreateTriggerDocument.Size = New System.Drawing.Size(181, 34)
        Me.uxCreateTriggerDocument.TabIndex = 113
        Me.uxCreateTriggerDocument.Text = "Create Trigger Document"
        '
        'frmNextDeal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(940, 741)
        Me.Controls.Add(Me.uxCreateTriggerDocument)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox9)
        Me.Controls.Add(Me.btnNextDealURI)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxSurveyPanel)
        Me.Controls.Add(Me.RadGroupBox8)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadGroupBox6)
        Me.Controls.Add(Me.uxSubmitLienSearchButton)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmNextDeal"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmNextDeal"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        Me.RadGroupBox7.PerformLayout()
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
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSurveyPanel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox8.ResumeLayout(False)
        Me.RadGroupBox8.PerformLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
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
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.ckDigitalDocsonly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        CType(Me.uxNextDealOrders.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNextDealOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.btnNextDealURI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        CType(Me.uxBuyersListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox9.ResumeLayout(False)
        CType(Me.uxSellersListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCreateTriggerDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxSalesPrice As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSalesPriceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingAgent As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellingAgent As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanAmount As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanAmountLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderwriterNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLenderNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxSurveyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents RadGroupBox8 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAccessCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLegalTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcelIdTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSubcondoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCountyTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxStateTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCityTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAgentCityStateZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPhoneNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxFileNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAgentStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxContactTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSubmitLienSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSellerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellerInfoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxBuyerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxBuyerInfoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxNextDealOrders As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnNextDealURI As Telerik.WinControls.UI.RadButton
    Friend WithEvents ckDigitalDocsonly As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxBuyersListBox As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents RadGroupBox9 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSellersListBox As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents uxCreateTriggerDocument As Telerik.WinControls.UI.RadButton
End Class
