Partial Class OrderExpressClassicImport
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLenderContact = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel35 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellingBroker = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingBroker = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel34 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelID = New Telerik.WinControls.UI.RadTextBox()
        Me.uxShortLegal = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderedBy = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanType = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentFileNo = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderType = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRefinance = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSsn = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerFullName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMiddleNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxFullNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerLast = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLastNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerMiddle = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyers = New Telerik.WinControls.UI.RadListControl()
        Me.uxBuyerFirst = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFirstNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerSsn = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerFullName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFullNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerLast = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLastNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerMiddle = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMiddleNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellers = New Telerik.WinControls.UI.RadListControl()
        Me.uxSellerFirst = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFirstNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel39 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel36 = New Telerik.WinControls.UI.RadLabel()
        Me.uxReceivedBy = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxHighPriority = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxReject = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptOrder = New Telerik.WinControls.UI.RadButton()
        Me.uxNextFileNumber = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel37 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel38 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxLenderContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingBroker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingBroker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShortLegal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFullNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerSsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFullNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMiddleNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.RadLabel39, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReceivedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNextFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel37, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxLenderContact)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel35)
        Me.RadGroupBox5.Controls.Add(Me.uxSellingAgent)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel24)
        Me.RadGroupBox5.Controls.Add(Me.uxListingAgent)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox5.Controls.Add(Me.uxSellingBroker)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel31)
        Me.RadGroupBox5.Controls.Add(Me.uxListingBroker)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel30)
        Me.RadGroupBox5.Controls.Add(Me.uxLenderName)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel34)
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox5.HeaderText = "Parties"
        Me.RadGroupBox5.Location = New System.Drawing.Point(396, 314)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(393, 151)
        Me.RadGroupBox5.TabIndex = 102
        Me.RadGroupBox5.Text = "Parties"
        '
        'uxLenderContact
        '
        Me.uxLenderContact.Location = New System.Drawing.Point(134, 40)
        Me.uxLenderContact.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderContact.Name = "uxLenderContact"
        Me.uxLenderContact.ReadOnly = True
        Me.uxLenderContact.Size = New System.Drawing.Size(253, 20)
        Me.uxLenderContact.TabIndex = 88
        '
        'RadLabel35
        '
        Me.RadLabel35.Location = New System.Drawing.Point(85, 41)
        Me.RadLabel35.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel35.Name = "RadLabel35"
        Me.RadLabel35.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel35.TabIndex = 87
        Me.RadLabel35.Text = "Contact:"
        Me.RadLabel35.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.Location = New System.Drawing.Point(123, 116)
        Me.uxSellingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.Size = New System.Drawing.Size(264, 20)
        Me.uxSellingAgent.TabIndex = 96
        '
        'RadLabel24
        '
        Me.RadLabel24.Location = New System.Drawing.Point(85, 117)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(39, 18)
        Me.RadLabel24.TabIndex = 95
        Me.RadLabel24.Text = "Agent:"
        Me.RadLabel24.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxListingAgent
        '
        Me.uxListingAgent.Location = New System.Drawing.Point(123, 78)
        Me.uxListingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.Size = New System.Drawing.Size(264, 20)
        Me.uxListingAgent.TabIndex = 92
        '
        'RadLabel23
        '
        Me.RadLabel23.Location = New System.Drawing.Point(85, 79)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(39, 18)
        Me.RadLabel23.TabIndex = 91
        Me.RadLabel23.Text = "Agent:"
        Me.RadLabel23.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellingBroker
        '
        Me.uxSellingBroker.Location = New System.Drawing.Point(87, 97)
        Me.uxSellingBroker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingBroker.Name = "uxSellingBroker"
        Me.uxSellingBroker.ReadOnly = True
        Me.uxSellingBroker.Size = New System.Drawing.Size(300, 20)
        Me.uxSellingBroker.TabIndex = 94
        '
        'RadLabel31
        '
        Me.RadLabel31.Location = New System.Drawing.Point(8, 97)
        Me.RadLabel31.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(78, 18)
        Me.RadLabel31.TabIndex = 93
        Me.RadLabel31.Text = "Selling Broker:"
        Me.RadLabel31.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxListingBroker
        '
        Me.uxListingBroker.Location = New System.Drawing.Point(87, 59)
        Me.uxListingBroker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingBroker.Name = "uxListingBroker"
        Me.uxListingBroker.ReadOnly = True
        Me.uxListingBroker.Size = New System.Drawing.Size(300, 20)
        Me.uxListingBroker.TabIndex = 90
        '
        'RadLabel30
        '
        Me.RadLabel30.Location = New System.Drawing.Point(8, 60)
        Me.RadLabel30.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel30.TabIndex = 89
        Me.RadLabel30.Text = "Listing Broker:"
        Me.RadLabel30.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLenderName
        '
        Me.uxLenderName.Location = New System.Drawing.Point(87, 21)
        Me.uxLenderName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderName.Name = "uxLenderName"
        Me.uxLenderName.ReadOnly = True
        Me.uxLenderName.Size = New System.Drawing.Size(300, 20)
        Me.uxLenderName.TabIndex = 86
        '
        'RadLabel34
        '
        Me.RadLabel34.Location = New System.Drawing.Point(9, 23)
        Me.RadLabel34.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel34.Name = "RadLabel34"
        Me.RadLabel34.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel34.TabIndex = 85
        Me.RadLabel34.Text = "Lender Name:"
        Me.RadLabel34.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.RadLabel32)
        Me.RadGroupBox1.Controls.Add(Me.uxParcelID)
        Me.RadGroupBox1.Controls.Add(Me.uxShortLegal)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyStreet)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyZip)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyState)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyCity)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Property Information"
        Me.RadGroupBox1.Location = New System.Drawing.Point(2, 314)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(393, 151)
        Me.RadGroupBox1.TabIndex = 99
        Me.RadGroupBox1.Text = "Property Information"
        '
        'RadLabel32
        '
        Me.RadLabel32.Location = New System.Drawing.Point(17, 60)
        Me.RadLabel32.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel32.TabIndex = 32
        Me.RadLabel32.Text = "Parcel Id:"
        Me.RadLabel32.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxParcelID
        '
        Me.uxParcelID.Location = New System.Drawing.Point(72, 59)
        Me.uxParcelID.Margin = New System.Windows.Forms.Padding(1)
        Me.uxParcelID.Name = "uxParcelID"
        Me.uxParcelID.ReadOnly = True
        Me.uxParcelID.Size = New System.Drawing.Size(206, 20)
        Me.uxParcelID.TabIndex = 33
        '
        'uxShortLegal
        '
        Me.uxShortLegal.AutoSize = False
        Me.uxShortLegal.Location = New System.Drawing.Point(72, 78)
        Me.uxShortLegal.Margin = New System.Windows.Forms.Padding(1)
        Me.uxShortLegal.Multiline = True
        Me.uxShortLegal.Name = "uxShortLegal"
        Me.uxShortLegal.ReadOnly = True
        Me.uxShortLegal.Size = New System.Drawing.Size(314, 69)
        Me.uxShortLegal.TabIndex = 35
        '
        'uxPropertyStreet
        '
        Me.uxPropertyStreet.Location = New System.Drawing.Point(42, 21)
        Me.uxPropertyStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyStreet.Name = "uxPropertyStreet"
        Me.uxPropertyStreet.ReadOnly = True
        Me.uxPropertyStreet.Size = New System.Drawing.Size(344, 20)
        Me.uxPropertyStreet.TabIndex = 25
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(3, 78)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel5.TabIndex = 34
        Me.RadLabel5.Text = "Short Legal:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(2, 23)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel1.TabIndex = 24
        Me.RadLabel1.Text = "Street:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPropertyZip
        '
        Me.uxPropertyZip.Location = New System.Drawing.Point(306, 40)
        Me.uxPropertyZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyZip.Name = "uxPropertyZip"
        Me.uxPropertyZip.ReadOnly = True
        Me.uxPropertyZip.Size = New System.Drawing.Size(80, 20)
        Me.uxPropertyZip.TabIndex = 31
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(12, 41)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel2.TabIndex = 26
        Me.RadLabel2.Text = "City:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(280, 41)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel4.TabIndex = 30
        Me.RadLabel4.Text = "Zip:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPropertyState
        '
        Me.uxPropertyState.Location = New System.Drawing.Point(186, 40)
        Me.uxPropertyState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyState.Name = "uxPropertyState"
        Me.uxPropertyState.ReadOnly = True
        Me.uxPropertyState.Size = New System.Drawing.Size(92, 20)
        Me.uxPropertyState.TabIndex = 29
        '
        'uxPropertyCity
        '
        Me.uxPropertyCity.Location = New System.Drawing.Point(42, 40)
        Me.uxPropertyCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyCity.Name = "uxPropertyCity"
        Me.uxPropertyCity.ReadOnly = True
        Me.uxPropertyCity.Size = New System.Drawing.Size(107, 20)
        Me.uxPropertyCity.TabIndex = 27
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(150, 41)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel3.TabIndex = 28
        Me.RadLabel3.Text = "State:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSalesPrice)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel29)
        Me.RadGroupBox4.Controls.Add(Me.uxOrderedBy)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanNumber)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanType)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel28)
        Me.RadGroupBox4.Controls.Add(Me.uxAgentFileNo)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanAmount)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel27)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel26)
        Me.RadGroupBox4.Controls.Add(Me.uxOrderType)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel25)
        Me.RadGroupBox4.Controls.Add(Me.uxClosingDate)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel33)
        Me.RadGroupBox4.Controls.Add(Me.uxRefinance)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox4.HeaderText = "File Information"
        Me.RadGroupBox4.Location = New System.Drawing.Point(396, 2)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(393, 132)
        Me.RadGroupBox4.TabIndex = 98
        Me.RadGroupBox4.Text = "File Information"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Location = New System.Drawing.Point(80, 72)
        Me.uxSalesPrice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = True
        Me.uxSalesPrice.Size = New System.Drawing.Size(114, 20)
        Me.uxSalesPrice.TabIndex = 15
        '
        'RadLabel29
        '
        Me.RadLabel29.Location = New System.Drawing.Point(205, 73)
        Me.RadLabel29.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel29.TabIndex = 98
        Me.RadLabel29.Text = "Ordered By:"
        Me.RadLabel29.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxOrderedBy
        '
        Me.uxOrderedBy.Location = New System.Drawing.Point(272, 72)
        Me.uxOrderedBy.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderedBy.Name = "uxOrderedBy"
        Me.uxOrderedBy.ReadOnly = True
        Me.uxOrderedBy.Size = New System.Drawing.Size(114, 20)
        Me.uxOrderedBy.TabIndex = 97
        '
        'RadLabel22
        '
        Me.RadLabel22.Location = New System.Drawing.Point(219, 18)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel22.TabIndex = 16
        Me.RadLabel22.Text = "Loan No:"
        Me.RadLabel22.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLoanNumber
        '
        Me.uxLoanNumber.Location = New System.Drawing.Point(272, 16)
        Me.uxLoanNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanNumber.Name = "uxLoanNumber"
        Me.uxLoanNumber.ReadOnly = True
        Me.uxLoanNumber.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanNumber.TabIndex = 17
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(210, 55)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(60, 18)
        Me.RadLabel8.TabIndex = 20
        Me.RadLabel8.Text = "Loan Type:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLoanType
        '
        Me.uxLoanType.Location = New System.Drawing.Point(272, 53)
        Me.uxLoanType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanType.Name = "uxLoanType"
        Me.uxLoanType.ReadOnly = True
        Me.uxLoanType.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanType.TabIndex = 21
        '
        'RadLabel28
        '
        Me.RadLabel28.Location = New System.Drawing.Point(17, 73)
        Me.RadLabel28.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(61, 18)
        Me.RadLabel28.TabIndex = 14
        Me.RadLabel28.Text = "Sales Price:"
        Me.RadLabel28.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAgentFileNo
        '
        Me.uxAgentFileNo.Location = New System.Drawing.Point(80, 53)
        Me.uxAgentFileNo.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAgentFileNo.Name = "uxAgentFileNo"
        Me.uxAgentFileNo.ReadOnly = True
        Me.uxAgentFileNo.Size = New System.Drawing.Size(114, 20)
        Me.uxAgentFileNo.TabIndex = 13
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Location = New System.Drawing.Point(272, 35)
        Me.uxLoanAmount.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanAmount.TabIndex = 19
        '
        'RadLabel27
        '
        Me.RadLabel27.Location = New System.Drawing.Point(195, 36)
        Me.RadLabel27.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel27.TabIndex = 18
        Me.RadLabel27.Text = "Loan Amount:"
        Me.RadLabel27.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel26
        '
        Me.RadLabel26.Location = New System.Drawing.Point(13, 36)
        Me.RadLabel26.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel26.TabIndex = 10
        Me.RadLabel26.Text = "Order Type:"
        Me.RadLabel26.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxOrderType
        '
        Me.uxOrderType.Location = New System.Drawing.Point(80, 35)
        Me.uxOrderType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderType.Name = "uxOrderType"
        Me.uxOrderType.ReadOnly = True
        Me.uxOrderType.Size = New System.Drawing.Size(114, 20)
        Me.uxOrderType.TabIndex = 11
        '
        'RadLabel25
        '
        Me.RadLabel25.Location = New System.Drawing.Point(5, 18)
        Me.RadLabel25.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(72, 18)
        Me.RadLabel25.TabIndex = 8
        Me.RadLabel25.Text = "Closing Date:"
        Me.RadLabel25.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxClosingDate
        '
        Me.uxClosingDate.Location = New System.Drawing.Point(80, 17)
        Me.uxClosingDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.ReadOnly = True
        Me.uxClosingDate.Size = New System.Drawing.Size(114, 20)
        Me.uxClosingDate.TabIndex = 9
        '
        'RadLabel33
        '
        Me.RadLabel33.Location = New System.Drawing.Point(2, 55)
        Me.RadLabel33.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel33.TabIndex = 12
        Me.RadLabel33.Text = "Agent File No:"
        Me.RadLabel33.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxRefinance
        '
        Me.uxRefinance.BackColor = System.Drawing.Color.Transparent
        Me.uxRefinance.Location = New System.Drawing.Point(171, 92)
        Me.uxRefinance.Name = "uxRefinance"
        Me.uxRefinance.ReadOnly = True
        Me.uxRefinance.Size = New System.Drawing.Size(69, 18)
        Me.uxRefinance.TabIndex = 22
        Me.uxRefinance.Text = "Refinance"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerSsn)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerFullName)
        Me.RadGroupBox3.Controls.Add(Me.uxMiddleNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.uxFullNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerPhone)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerStreet)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerZip)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerState)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerCity)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerLast)
        Me.RadGroupBox3.Controls.Add(Me.uxLastNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerMiddle)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyers)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerFirst)
        Me.RadGroupBox3.Controls.Add(Me.uxFirstNameBLabel)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox3.HeaderText = "Buyer Information"
        Me.RadGroupBox3.Location = New System.Drawing.Point(2, 134)
        Me.RadGroupBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(393, 179)
        Me.RadGroupBox3.TabIndex = 100
        Me.RadGroupBox3.Text = "Buyer Information"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(12, 157)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(29, 18)
        Me.RadLabel9.TabIndex = 58
        Me.RadLabel9.Text = "SSN:"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerSsn
        '
        Me.uxBuyerSsn.Location = New System.Drawing.Point(42, 155)
        Me.uxBuyerSsn.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerSsn.Name = "uxBuyerSsn"
        Me.uxBuyerSsn.ReadOnly = True
        Me.uxBuyerSsn.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerSsn.TabIndex = 59
        '
        'uxBuyerFullName
        '
        Me.uxBuyerFullName.Location = New System.Drawing.Point(42, 79)
        Me.uxBuyerFullName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerFullName.Name = "uxBuyerFullName"
        Me.uxBuyerFullName.ReadOnly = True
        Me.uxBuyerFullName.Size = New System.Drawing.Size(345, 20)
        Me.uxBuyerFullName.TabIndex = 45
        '
        'uxMiddleNameBLabel
        '
        Me.uxMiddleNameBLabel.Location = New System.Drawing.Point(132, 61)
        Me.uxMiddleNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMiddleNameBLabel.Name = "uxMiddleNameBLabel"
        Me.uxMiddleNameBLabel.Size = New System.Drawing.Size(44, 18)
        Me.uxMiddleNameBLabel.TabIndex = 40
        Me.uxMiddleNameBLabel.Text = "Middle:"
        '
        'uxFullNameBLabel
        '
        Me.uxFullNameBLabel.Location = New System.Drawing.Point(2, 79)
        Me.uxFullNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFullNameBLabel.Name = "uxFullNameBLabel"
        Me.uxFullNameBLabel.Size = New System.Drawing.Size(39, 18)
        Me.uxFullNameBLabel.TabIndex = 44
        Me.uxFullNameBLabel.Text = "Name:"
        Me.uxFullNameBLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel16
        '
        Me.RadLabel16.Location = New System.Drawing.Point(149, 137)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel16.TabIndex = 56
        Me.RadLabel16.Text = "Email:"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Location = New System.Drawing.Point(185, 136)
        Me.uxBuyerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(202, 20)
        Me.uxBuyerEmail.TabIndex = 57
        '
        'RadLabel17
        '
        Me.RadLabel17.Location = New System.Drawing.Point(2, 137)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(40, 18)
        Me.RadLabel17.TabIndex = 54
        Me.RadLabel17.Text = "Phone:"
        Me.RadLabel17.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerPhone
        '
        Me.uxBuyerPhone.Location = New System.Drawing.Point(42, 136)
        Me.uxBuyerPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerPhone.Name = "uxBuyerPhone"
        Me.uxBuyerPhone.ReadOnly = True
        Me.uxBuyerPhone.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerPhone.TabIndex = 55
        '
        'uxBuyerStreet
        '
        Me.uxBuyerStreet.Location = New System.Drawing.Point(42, 98)
        Me.uxBuyerStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerStreet.Name = "uxBuyerStreet"
        Me.uxBuyerStreet.ReadOnly = True
        Me.uxBuyerStreet.Size = New System.Drawing.Size(345, 20)
        Me.uxBuyerStreet.TabIndex = 47
        '
        'RadLabel18
        '
        Me.RadLabel18.Location = New System.Drawing.Point(3, 99)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel18.TabIndex = 46
        Me.RadLabel18.Text = "Street:"
        Me.RadLabel18.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerZip
        '
        Me.uxBuyerZip.Location = New System.Drawing.Point(306, 117)
        Me.uxBuyerZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerZip.Name = "uxBuyerZip"
        Me.uxBuyerZip.ReadOnly = True
        Me.uxBuyerZip.Size = New System.Drawing.Size(81, 20)
        Me.uxBuyerZip.TabIndex = 53
        '
        'RadLabel19
        '
        Me.RadLabel19.Location = New System.Drawing.Point(12, 118)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel19.TabIndex = 48
        Me.RadLabel19.Text = "City:"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel20
        '
        Me.RadLabel20.Location = New System.Drawing.Point(280, 119)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel20.TabIndex = 52
        Me.RadLabel20.Text = "Zip:"
        Me.RadLabel20.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerState
        '
        Me.uxBuyerState.Location = New System.Drawing.Point(184, 117)
        Me.uxBuyerState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerState.Name = "uxBuyerState"
        Me.uxBuyerState.ReadOnly = True
        Me.uxBuyerState.Size = New System.Drawing.Size(92, 20)
        Me.uxBuyerState.TabIndex = 51
        '
        'uxBuyerCity
        '
        Me.uxBuyerCity.Location = New System.Drawing.Point(42, 117)
        Me.uxBuyerCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerCity.Name = "uxBuyerCity"
        Me.uxBuyerCity.ReadOnly = True
        Me.uxBuyerCity.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerCity.TabIndex = 49
        '
        'RadLabel21
        '
        Me.RadLabel21.Location = New System.Drawing.Point(149, 118)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel21.TabIndex = 50
        Me.RadLabel21.Text = "State:"
        Me.RadLabel21.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerLast
        '
        Me.uxBuyerLast.Location = New System.Drawing.Point(295, 60)
        Me.uxBuyerLast.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerLast.Name = "uxBuyerLast"
        Me.uxBuyerLast.ReadOnly = True
        Me.uxBuyerLast.Size = New System.Drawing.Size(92, 20)
        Me.uxBuyerLast.TabIndex = 43
        '
        'uxLastNameBLabel
        '
        Me.uxLastNameBLabel.Location = New System.Drawing.Point(267, 61)
        Me.uxLastNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastNameBLabel.Name = "uxLastNameBLabel"
        Me.uxLastNameBLabel.Size = New System.Drawing.Size(28, 18)
        Me.uxLastNameBLabel.TabIndex = 42
        Me.uxLastNameBLabel.Text = "Last:"
        '
        'uxBuyerMiddle
        '
        Me.uxBuyerMiddle.Location = New System.Drawing.Point(177, 60)
        Me.uxBuyerMiddle.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerMiddle.Name = "uxBuyerMiddle"
        Me.uxBuyerMiddle.ReadOnly = True
        Me.uxBuyerMiddle.Size = New System.Drawing.Size(90, 20)
        Me.uxBuyerMiddle.TabIndex = 41
        '
        'uxBuyers
        '
        Me.uxBuyers.Location = New System.Drawing.Point(5, 21)
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.Size = New System.Drawing.Size(382, 38)
        Me.uxBuyers.TabIndex = 37
        '
        'uxBuyerFirst
        '
        Me.uxBuyerFirst.Location = New System.Drawing.Point(42, 60)
        Me.uxBuyerFirst.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerFirst.Name = "uxBuyerFirst"
        Me.uxBuyerFirst.ReadOnly = True
        Me.uxBuyerFirst.Size = New System.Drawing.Size(90, 20)
        Me.uxBuyerFirst.TabIndex = 39
        '
        'uxFirstNameBLabel
        '
        Me.uxFirstNameBLabel.Location = New System.Drawing.Point(11, 60)
        Me.uxFirstNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstNameBLabel.Name = "uxFirstNameBLabel"
        Me.uxFirstNameBLabel.Size = New System.Drawing.Size(29, 18)
        Me.uxFirstNameBLabel.TabIndex = 38
        Me.uxFirstNameBLabel.Text = "First:"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerSsn)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerFullName)
        Me.RadGroupBox2.Controls.Add(Me.uxFullNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerLast)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerPhone)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerStreet)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerZip)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerState)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerCity)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox2.Controls.Add(Me.uxLastNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerMiddle)
        Me.RadGroupBox2.Controls.Add(Me.uxMiddleNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.uxSellers)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerFirst)
        Me.RadGroupBox2.Controls.Add(Me.uxFirstNameSLabel)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox2.HeaderText = "Seller Information"
        Me.RadGroupBox2.Location = New System.Drawing.Point(396, 134)
        Me.RadGroupBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(393, 179)
        Me.RadGroupBox2.TabIndex = 101
        Me.RadGroupBox2.Text = "Seller Information"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(15, 157)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(29, 18)
        Me.RadLabel10.TabIndex = 82
        Me.RadLabel10.Text = "SSN:"
        Me.RadLabel10.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerSsn
        '
        Me.uxSellerSsn.Location = New System.Drawing.Point(44, 155)
        Me.uxSellerSsn.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerSsn.Name = "uxSellerSsn"
        Me.uxSellerSsn.ReadOnly = True
        Me.uxSellerSsn.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerSsn.TabIndex = 83
        '
        'uxSellerFullName
        '
        Me.uxSellerFullName.Location = New System.Drawing.Point(44, 79)
        Me.uxSellerFullName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerFullName.Name = "uxSellerFullName"
        Me.uxSellerFullName.ReadOnly = True
        Me.uxSellerFullName.Size = New System.Drawing.Size(342, 20)
        Me.uxSellerFullName.TabIndex = 69
        '
        'uxFullNameSLabel
        '
        Me.uxFullNameSLabel.Location = New System.Drawing.Point(5, 80)
        Me.uxFullNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFullNameSLabel.Name = "uxFullNameSLabel"
        Me.uxFullNameSLabel.Size = New System.Drawing.Size(39, 18)
        Me.uxFullNameSLabel.TabIndex = 68
        Me.uxFullNameSLabel.Text = "Name:"
        Me.uxFullNameSLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel15
        '
        Me.RadLabel15.Location = New System.Drawing.Point(151, 137)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel15.TabIndex = 80
        Me.RadLabel15.Text = "Email:"
        Me.RadLabel15.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerLast
        '
        Me.uxSellerLast.Location = New System.Drawing.Point(296, 60)
        Me.uxSellerLast.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerLast.Name = "uxSellerLast"
        Me.uxSellerLast.ReadOnly = True
        Me.uxSellerLast.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerLast.TabIndex = 67
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Location = New System.Drawing.Point(188, 136)
        Me.uxSellerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(198, 20)
        Me.uxSellerEmail.TabIndex = 81
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(2, 137)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(40, 18)
        Me.RadLabel6.TabIndex = 78
        Me.RadLabel6.Text = "Phone:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerPhone
        '
        Me.uxSellerPhone.Location = New System.Drawing.Point(44, 136)
        Me.uxSellerPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerPhone.Name = "uxSellerPhone"
        Me.uxSellerPhone.ReadOnly = True
        Me.uxSellerPhone.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerPhone.TabIndex = 79
        '
        'uxSellerStreet
        '
        Me.uxSellerStreet.Location = New System.Drawing.Point(44, 98)
        Me.uxSellerStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerStreet.Name = "uxSellerStreet"
        Me.uxSellerStreet.ReadOnly = True
        Me.uxSellerStreet.Size = New System.Drawing.Size(342, 20)
        Me.uxSellerStreet.TabIndex = 71
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(5, 99)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel11.TabIndex = 70
        Me.RadLabel11.Text = "Street:"
        Me.RadLabel11.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerZip
        '
        Me.uxSellerZip.Location = New System.Drawing.Point(308, 117)
        Me.uxSellerZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerZip.Name = "uxSellerZip"
        Me.uxSellerZip.ReadOnly = True
        Me.uxSellerZip.Size = New System.Drawing.Size(78, 20)
        Me.uxSellerZip.TabIndex = 77
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(14, 118)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel12.TabIndex = 72
        Me.RadLabel12.Text = "City:"
        Me.RadLabel12.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(282, 119)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel13.TabIndex = 76
        Me.RadLabel13.Text = "Zip:"
        Me.RadLabel13.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerState
        '
        Me.uxSellerState.Location = New System.Drawing.Point(188, 117)
        Me.uxSellerState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerState.Name = "uxSellerState"
        Me.uxSellerState.ReadOnly = True
        Me.uxSellerState.Size = New System.Drawing.Size(92, 20)
        Me.uxSellerState.TabIndex = 75
        '
        'uxSellerCity
        '
        Me.uxSellerCity.Location = New System.Drawing.Point(44, 117)
        Me.uxSellerCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerCity.Name = "uxSellerCity"
        Me.uxSellerCity.ReadOnly = True
        Me.uxSellerCity.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerCity.TabIndex = 73
        '
        'RadLabel14
        '
        Me.RadLabel14.Location = New System.Drawing.Point(152, 118)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel14.TabIndex = 74
        Me.RadLabel14.Text = "State:"
        Me.RadLabel14.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLastNameSLabel
        '
        Me.uxLastNameSLabel.Location = New System.Drawing.Point(267, 61)
        Me.uxLastNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastNameSLabel.Name = "uxLastNameSLabel"
        Me.uxLastNameSLabel.Size = New System.Drawing.Size(28, 18)
        Me.uxLastNameSLabel.TabIndex = 66
        Me.uxLastNameSLabel.Text = "Last:"
        '
        'uxSellerMiddle
        '
        Me.uxSellerMiddle.Location = New System.Drawing.Point(179, 60)
        Me.uxSellerMiddle.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerMiddle.Name = "uxSellerMiddle"
        Me.uxSellerMiddle.ReadOnly = True
        Me.uxSellerMiddle.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerMiddle.TabIndex = 65
        '
        'uxMiddleNameSLabel
        '
        Me.uxMiddleNameSLabel.Location = New System.Drawing.Point(134, 62)
        Me.uxMiddleNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMiddleNameSLabel.Name = "uxMiddleNameSLabel"
        Me.uxMiddleNameSLabel.Size = New System.Drawing.Size(44, 18)
        Me.uxMiddleNameSLabel.TabIndex = 64
        Me.uxMiddleNameSLabel.Text = "Middle:"
        '
        'uxSellers
        '
        Me.uxSellers.Location = New System.Drawing.Point(5, 21)
        Me.uxSellers.Name = "uxSellers"
        Me.uxSellers.Size = New System.Drawing.Size(381, 38)
        Me.uxSellers.TabIndex = 61
        '
        'uxSellerFirst
        '
        Me.uxSellerFirst.Location = New System.Drawing.Point(44, 60)
        Me.uxSellerFirst.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerFirst.Name = "uxSellerFirst"
        Me.uxSellerFirst.ReadOnly = True
        Me.uxSellerFirst.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerFirst.TabIndex = 63
        '
        'uxFirstNameSLabel
        '
        Me.uxFirstNameSLabel.Location = New System.Drawing.Point(13, 63)
        Me.uxFirstNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstNameSLabel.Name = "uxFirstNameSLabel"
        Me.uxFirstNameSLabel.Size = New System.Drawing.Size(29, 18)
        Me.uxFirstNameSLabel.TabIndex = 62
        Me.uxFirstNameSLabel.Text = "First:"
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.RadLabel39)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel36)
        Me.RadGroupBox7.Controls.Add(Me.uxReceivedBy)
        Me.RadGroupBox7.Controls.Add(Me.uxOrderTypesDropDown)
        Me.RadGroupBox7.Controls.Add(Me.uxOrderTypesLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxInstructionsTextBox)
        Me.RadGroupBox7.Controls.Add(Me.uxNeedByDatePicker)
        Me.RadGroupBox7.Controls.Add(Me.uxNeedByDateLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxHighPriority)
        Me.RadGroupBox7.Controls.Add(Me.uxInstructionsLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxReject)
        Me.RadGroupBox7.Controls.Add(Me.uxAcceptOrder)
        Me.RadGroupBox7.Controls.Add(Me.uxNextFileNumber)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox7.Controls.Add(Me.uxFileNumber)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel37)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel38)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox7.HeaderText = "Accept Order"
        Me.RadGroupBox7.Location = New System.Drawing.Point(2, 2)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(393, 132)
        Me.RadGroupBox7.TabIndex = 107
        Me.RadGroupBox7.Text = "Accept Order"
        '
        'RadLabel39
        '
        Me.RadLabel39.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel39.ForeColor = System.Drawing.Color.Red
        Me.RadLabel39.Location = New System.Drawing.Point(5, 55)
        Me.RadLabel39.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel39.Name = "RadLabel39"
        Me.RadLabel39.Size = New System.Drawing.Size(13, 21)
        Me.RadLabel39.TabIndex = 110
        Me.RadLabel39.Text = "*"
        Me.RadLabel39.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel36
        '
        Me.RadLabel36.Location = New System.Drawing.Point(14, 54)
        Me.RadLabel36.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel36.Name = "RadLabel36"
        Me.RadLabel36.Size = New System.Drawing.Size(112, 18)
        Me.RadLabel36.TabIndex = 58
        Me.RadLabel36.Text = "Received From Email:"
        Me.RadLabel36.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxReceivedBy
        '
        Me.uxReceivedBy.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.uxReceivedBy.Location = New System.Drawing.Point(129, 53)
        Me.uxReceivedBy.Margin = New System.Windows.Forms.Padding(1)
        Me.uxReceivedBy.MaxLength = 32767
        Me.uxReceivedBy.Name = "uxReceivedBy"
        Me.uxReceivedBy.Size = New System.Drawing.Size(260, 20)
        Me.uxReceivedBy.TabIndex = 59
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.AutoScroll = True
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(87, 36)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(159, 18)
        Me.uxOrderTypesDropDown.TabIndex = 51
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(17, 37)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(67, 16)
        Me.uxOrderTypesLabel.TabIndex = 52
        Me.uxOrderTypesLabel.Text = "Order Type:"
        Me.uxOrderTypesLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(77, 72)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(313, 35)
        Me.uxInstructionsTextBox.TabIndex = 55
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(307, 36)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(80, 18)
        Me.uxNeedByDatePicker.TabIndex = 53
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Text = "05/09/2016"
        Me.uxNeedByDatePicker.Value = New Date(2016, 5, 9, 15, 8, 20, 419)
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(256, 38)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(53, 16)
        Me.uxNeedByDateLabel.TabIndex = 57
        Me.uxNeedByDateLabel.Text = "Need By:"
        Me.uxNeedByDateLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxHighPriority
        '
        Me.uxHighPriority.BackColor = System.Drawing.Color.Transparent
        Me.uxHighPriority.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHighPriority.Location = New System.Drawing.Point(76, 111)
        Me.uxHighPriority.Margin = New System.Windows.Forms.Padding(1)
        Me.uxHighPriority.Name = "uxHighPriority"
        Me.uxHighPriority.Size = New System.Drawing.Size(82, 16)
        Me.uxHighPriority.TabIndex = 56
        Me.uxHighPriority.Text = "High Priority"
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(36, 81)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(39, 16)
        Me.uxInstructionsLabel.TabIndex = 54
        Me.uxInstructionsLabel.Text = "Notes:"
        Me.uxInstructionsLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxReject
        '
        Me.uxReject.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.uxReject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxReject.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21, Byte), Integer), CType(CType(66, Byte), Integer), CType(CType(139, Byte), Integer))
        Me.uxReject.Location = New System.Drawing.Point(297, 108)
        Me.uxReject.Margin = New System.Windows.Forms.Padding(1)
        Me.uxReject.Name = "uxReject"
        Me.uxReject.Size = New System.Drawing.Size(93, 20)
        Me.uxReject.TabIndex = 49
        Me.uxReject.TabStop = False
        Me.uxReject.Text = "Cancel"
        '
        'uxAcceptOrder
        '
        Me.uxAcceptOrder.BackColor = System.Drawing.Color.Gray
        Me.uxAcceptOrder.Enabled = False
        Me.uxAcceptOrder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAcceptOrder.ForeColor = System.Drawing.Color.White
        Me.uxAcceptOrder.Location = New System.Drawing.Point(202, 108)
        Me.uxAcceptOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAcceptOrder.Name = "uxAcceptOrder"
        Me.uxAcceptOrder.Size = New System.Drawing.Size(93, 20)
        Me.uxAcceptOrder.TabIndex = 50
        Me.uxAcceptOrder.Text = "Accept"
        '
        'uxNextFileNumber
        '
        Me.uxNextFileNumber.Location = New System.Drawing.Point(232, 17)
        Me.uxNextFileNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNextFileNumber.Name = "uxNextFileNumber"
        Me.uxNextFileNumber.Size = New System.Drawing.Size(79, 19)
        Me.uxNextFileNumber.TabIndex = 44
        Me.uxNextFileNumber.TabStop = False
        Me.uxNextFileNumber.Text = "Get Next File"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(14, 18)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(70, 18)
        Me.RadLabel7.TabIndex = 45
        Me.RadLabel7.Text = "File Number:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxFileNumber
        '
        Me.uxFileNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.uxFileNumber.Location = New System.Drawing.Point(87, 17)
        Me.uxFileNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFileNumber.MaxLength = 14
        Me.uxFileNumber.Name = "uxFileNumber"
        Me.uxFileNumber.Size = New System.Drawing.Size(129, 20)
        Me.uxFileNumber.TabIndex = 46
        '
        'RadLabel37
        '
        Me.RadLabel37.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel37.ForeColor = System.Drawing.Color.Red
        Me.RadLabel37.Location = New System.Drawing.Point(6, 19)
        Me.RadLabel37.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel37.Name = "RadLabel37"
        Me.RadLabel37.Size = New System.Drawing.Size(13, 21)
        Me.RadLabel37.TabIndex = 108
        Me.RadLabel37.Text = "*"
        Me.RadLabel37.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel38
        '
        Me.RadLabel38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel38.ForeColor = System.Drawing.Color.Red
        Me.RadLabel38.Location = New System.Drawing.Point(9, 37)
        Me.RadLabel38.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel38.Name = "RadLabel38"
        Me.RadLabel38.Size = New System.Drawing.Size(13, 21)
        Me.RadLabel38.TabIndex = 109
        Me.RadLabel38.Text = "*"
        Me.RadLabel38.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'OrderExpressClassicImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(792, 464)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Name = "OrderExpressClassicImport"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "OrderExpressClassicImport"
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.uxLenderContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingBroker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingBroker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShortLegal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFullNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerSsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFullNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMiddleNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        Me.RadGroupBox7.PerformLayout()
        CType(Me.RadLabel39, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReceivedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNextFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel37, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
