Partial Class BuyerSellerImport
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxLenderPhoneLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderContactPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLenderEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.lblSellerCity = New Telerik.WinControls.UI.RadLabel()
        Me.lblSellerZip = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.lblSellerState = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.lblSellerStreet = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAttendingClosing = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.uxGettingLoan = New Telerik.WinControls.UI.RadTextBox()
        Me.uxTitleHeld = New Telerik.WinControls.UI.RadTextBox()
        Me.uxUSCitizen = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMailAwayAttending = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSpeaksEnglish = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPowerOfAttorney = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFederalTaxLiens = New Telerik.WinControls.UI.RadTextBox()
        Me.uxDivorceBankruptcy = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMobileHome = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPrimaryResidence = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerWorkPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerHomePhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerSsn = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMiddleNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerCellPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerSellerLast = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLastNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerMiddle = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerSellerFirst = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFirstNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumberDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFileSelectLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAddFileNoteButton = New Telerik.WinControls.UI.RadButton()
        Me.uxPropertyInformationPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxPropertyInformationLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderInformationPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxLenderNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderInformationLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerDataPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxBuyerSellerName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmail3TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhone3TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxEmail2TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhone2TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxEmail1TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhone1TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCompany3TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxTitle3TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSigner3TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCompany2TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxTitle2TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSigner2TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCompany1TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxTitle1TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSigner1TextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxMaritalStatus = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerDataLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSelectFilePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxSelectButton = New Telerik.WinControls.UI.RadButton()
        Me.uxFileNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSellerPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxBuyerSellerGrid = New Telerik.WinControls.UI.RadGridView()
        Me.LayoutControlItem6 = New Telerik.WinControls.UI.LayoutControlItem()
        CType(Me.uxLenderPhoneLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderContactPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSellerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSellerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSellerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSellerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttendingClosing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGettingLoan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleHeld, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUSCitizen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMailAwayAttending, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSpeaksEnglish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPowerOfAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFederalTaxLiens, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDivorceBankruptcy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMobileHome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrimaryResidence, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerWorkPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerHomePhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerSsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerCellPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBuyerSellerLabel.SuspendLayout()
        CType(Me.uxAddFileNoteButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyInformationPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPropertyInformationPanel.SuspendLayout()
        CType(Me.uxPropertyInformationLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderInformationPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLenderInformationPanel.SuspendLayout()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderInformationLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerDataPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBuyerSellerDataPanel.SuspendLayout()
        CType(Me.uxBuyerSellerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmail3TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhone3TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmail2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhone2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmail1TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhone1TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompany3TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitle3TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigner3TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompany2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitle2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigner2TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompany1TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitle1TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigner1TextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMaritalStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerDataLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectFilePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSelectFilePanel.SuspendLayout()
        CType(Me.uxSelectButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBuyerSellerPanel.SuspendLayout()
        CType(Me.uxBuyerSellerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxLenderPhoneLabel
        '
        Me.uxLenderPhoneLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderPhoneLabel.Location = New System.Drawing.Point(25, 69)
        Me.uxLenderPhoneLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLenderPhoneLabel.Name = "uxLenderPhoneLabel"
        Me.uxLenderPhoneLabel.Size = New System.Drawing.Size(47, 21)
        Me.uxLenderPhoneLabel.TabIndex = 66
        Me.uxLenderPhoneLabel.Text = "Phone:"
        Me.uxLenderPhoneLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxLenderPhoneLabel.ThemeName = "Fluent"
        '
        'uxLenderContactPhone
        '
        Me.uxLenderContactPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderContactPhone.Location = New System.Drawing.Point(72, 67)
        Me.uxLenderContactPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderContactPhone.Name = "uxLenderContactPhone"
        Me.uxLenderContactPhone.ReadOnly = True
        Me.uxLenderContactPhone.Size = New System.Drawing.Size(106, 27)
        Me.uxLenderContactPhone.TabIndex = 67
        Me.uxLenderContactPhone.ThemeName = "Fluent"
        '
        'uxLenderEmailLabel
        '
        Me.uxLenderEmailLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderEmailLabel.Location = New System.Drawing.Point(188, 69)
        Me.uxLenderEmailLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLenderEmailLabel.Name = "uxLenderEmailLabel"
        Me.uxLenderEmailLabel.Size = New System.Drawing.Size(41, 21)
        Me.uxLenderEmailLabel.TabIndex = 64
        Me.uxLenderEmailLabel.Text = "Email:"
        Me.uxLenderEmailLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxLenderEmailLabel.ThemeName = "Fluent"
        '
        'uxLenderEmail
        '
        Me.uxLenderEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderEmail.Location = New System.Drawing.Point(231, 67)
        Me.uxLenderEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderEmail.Name = "uxLenderEmail"
        Me.uxLenderEmail.ReadOnly = True
        Me.uxLenderEmail.Size = New System.Drawing.Size(178, 27)
        Me.uxLenderEmail.TabIndex = 65
        Me.uxLenderEmail.ThemeName = "Fluent"
        '
        'uxPropertyStreet
        '
        Me.uxPropertyStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyStreet.Location = New System.Drawing.Point(63, 34)
        Me.uxPropertyStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyStreet.Name = "uxPropertyStreet"
        Me.uxPropertyStreet.ReadOnly = True
        Me.uxPropertyStreet.Size = New System.Drawing.Size(356, 27)
        Me.uxPropertyStreet.TabIndex = 25
        Me.uxPropertyStreet.ThemeName = "Fluent"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(16, 37)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel1.TabIndex = 24
        Me.RadLabel1.Text = "Street:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel1.ThemeName = "Fluent"
        '
        'uxPropertyZip
        '
        Me.uxPropertyZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyZip.Location = New System.Drawing.Point(339, 62)
        Me.uxPropertyZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyZip.Name = "uxPropertyZip"
        Me.uxPropertyZip.ReadOnly = True
        Me.uxPropertyZip.Size = New System.Drawing.Size(80, 27)
        Me.uxPropertyZip.TabIndex = 31
        Me.uxPropertyZip.ThemeName = "Fluent"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(29, 64)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel2.TabIndex = 26
        Me.RadLabel2.Text = "City:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel2.ThemeName = "Fluent"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(309, 64)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel4.TabIndex = 30
        Me.RadLabel4.Text = "Zip:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel4.ThemeName = "Fluent"
        '
        'uxPropertyState
        '
        Me.uxPropertyState.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyState.Location = New System.Drawing.Point(215, 62)
        Me.uxPropertyState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyState.Name = "uxPropertyState"
        Me.uxPropertyState.ReadOnly = True
        Me.uxPropertyState.Size = New System.Drawing.Size(92, 27)
        Me.uxPropertyState.TabIndex = 29
        Me.uxPropertyState.ThemeName = "Fluent"
        '
        'uxPropertyCity
        '
        Me.uxPropertyCity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyCity.Location = New System.Drawing.Point(63, 62)
        Me.uxPropertyCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyCity.Name = "uxPropertyCity"
        Me.uxPropertyCity.ReadOnly = True
        Me.uxPropertyCity.Size = New System.Drawing.Size(107, 27)
        Me.uxPropertyCity.TabIndex = 27
        Me.uxPropertyCity.ThemeName = "Fluent"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(173, 64)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel3.TabIndex = 28
        Me.RadLabel3.Text = "State:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel3.ThemeName = "Fluent"
        '
        'uxSellerZip
        '
        Me.uxSellerZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellerZip.Location = New System.Drawing.Point(763, 219)
        Me.uxSellerZip.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSellerZip.Name = "uxSellerZip"
        Me.uxSellerZip.ReadOnly = True
        Me.uxSellerZip.Size = New System.Drawing.Size(80, 27)
        Me.uxSellerZip.TabIndex = 127
        Me.uxSellerZip.ThemeName = "Fluent"
        '
        'lblSellerCity
        '
        Me.lblSellerCity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerCity.Location = New System.Drawing.Point(452, 222)
        Me.lblSellerCity.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSellerCity.Name = "lblSellerCity"
        Me.lblSellerCity.Size = New System.Drawing.Size(32, 21)
        Me.lblSellerCity.TabIndex = 122
        Me.lblSellerCity.Text = "City:"
        Me.lblSellerCity.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lblSellerCity.ThemeName = "Fluent"
        '
        'lblSellerZip
        '
        Me.lblSellerZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerZip.Location = New System.Drawing.Point(734, 222)
        Me.lblSellerZip.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSellerZip.Name = "lblSellerZip"
        Me.lblSellerZip.Size = New System.Drawing.Size(28, 21)
        Me.lblSellerZip.TabIndex = 126
        Me.lblSellerZip.Text = "Zip:"
        Me.lblSellerZip.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lblSellerZip.ThemeName = "Fluent"
        '
        'uxSellerState
        '
        Me.uxSellerState.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellerState.Location = New System.Drawing.Point(632, 219)
        Me.uxSellerState.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSellerState.Name = "uxSellerState"
        Me.uxSellerState.ReadOnly = True
        Me.uxSellerState.Size = New System.Drawing.Size(92, 27)
        Me.uxSellerState.TabIndex = 125
        Me.uxSellerState.ThemeName = "Fluent"
        '
        'uxSellerCity
        '
        Me.uxSellerCity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellerCity.Location = New System.Drawing.Point(484, 219)
        Me.uxSellerCity.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSellerCity.Name = "uxSellerCity"
        Me.uxSellerCity.ReadOnly = True
        Me.uxSellerCity.Size = New System.Drawing.Size(107, 27)
        Me.uxSellerCity.TabIndex = 123
        Me.uxSellerCity.ThemeName = "Fluent"
        '
        'lblSellerState
        '
        Me.lblSellerState.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerState.Location = New System.Drawing.Point(592, 222)
        Me.lblSellerState.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSellerState.Name = "lblSellerState"
        Me.lblSellerState.Size = New System.Drawing.Size(40, 21)
        Me.lblSellerState.TabIndex = 124
        Me.lblSellerState.Text = "State:"
        Me.lblSellerState.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lblSellerState.ThemeName = "Fluent"
        '
        'uxBuyerZip
        '
        Me.uxBuyerZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerZip.Location = New System.Drawing.Point(372, 111)
        Me.uxBuyerZip.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerZip.Name = "uxBuyerZip"
        Me.uxBuyerZip.ReadOnly = True
        Me.uxBuyerZip.Size = New System.Drawing.Size(80, 27)
        Me.uxBuyerZip.TabIndex = 121
        Me.uxBuyerZip.ThemeName = "Fluent"
        '
        'RadLabel27
        '
        Me.RadLabel27.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel27.Location = New System.Drawing.Point(56, 114)
        Me.RadLabel27.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel27.TabIndex = 116
        Me.RadLabel27.Text = "City:"
        Me.RadLabel27.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel27.ThemeName = "Fluent"
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel28.Location = New System.Drawing.Point(346, 114)
        Me.RadLabel28.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel28.TabIndex = 120
        Me.RadLabel28.Text = "Zip:"
        Me.RadLabel28.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel28.ThemeName = "Fluent"
        '
        'uxBuyerState
        '
        Me.uxBuyerState.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerState.Location = New System.Drawing.Point(252, 111)
        Me.uxBuyerState.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerState.Name = "uxBuyerState"
        Me.uxBuyerState.ReadOnly = True
        Me.uxBuyerState.Size = New System.Drawing.Size(92, 27)
        Me.uxBuyerState.TabIndex = 119
        Me.uxBuyerState.ThemeName = "Fluent"
        '
        'uxBuyerCity
        '
        Me.uxBuyerCity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerCity.Location = New System.Drawing.Point(90, 111)
        Me.uxBuyerCity.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerCity.Name = "uxBuyerCity"
        Me.uxBuyerCity.ReadOnly = True
        Me.uxBuyerCity.Size = New System.Drawing.Size(126, 27)
        Me.uxBuyerCity.TabIndex = 117
        Me.uxBuyerCity.ThemeName = "Fluent"
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel29.Location = New System.Drawing.Point(215, 114)
        Me.RadLabel29.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel29.TabIndex = 118
        Me.RadLabel29.Text = "State:"
        Me.RadLabel29.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel29.ThemeName = "Fluent"
        '
        'lblSellerStreet
        '
        Me.lblSellerStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSellerStreet.Location = New System.Drawing.Point(13, 222)
        Me.lblSellerStreet.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSellerStreet.Name = "lblSellerStreet"
        Me.lblSellerStreet.Size = New System.Drawing.Size(128, 21)
        Me.lblSellerStreet.TabIndex = 114
        Me.lblSellerStreet.Text = "Forwarding Address:"
        Me.lblSellerStreet.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.lblSellerStreet.ThemeName = "Fluent"
        '
        'uxSellerStreet
        '
        Me.uxSellerStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellerStreet.Location = New System.Drawing.Point(144, 219)
        Me.uxSellerStreet.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSellerStreet.Name = "uxSellerStreet"
        Me.uxSellerStreet.ReadOnly = True
        Me.uxSellerStreet.Size = New System.Drawing.Size(303, 27)
        Me.uxSellerStreet.TabIndex = 115
        Me.uxSellerStreet.ThemeName = "Fluent"
        '
        'uxAttendingClosing
        '
        Me.uxAttendingClosing.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttendingClosing.Location = New System.Drawing.Point(795, 165)
        Me.uxAttendingClosing.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAttendingClosing.Name = "uxAttendingClosing"
        Me.uxAttendingClosing.ReadOnly = True
        Me.uxAttendingClosing.Size = New System.Drawing.Size(90, 27)
        Me.uxAttendingClosing.TabIndex = 112
        Me.uxAttendingClosing.ThemeName = "Fluent"
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel26.Location = New System.Drawing.Point(677, 168)
        Me.RadLabel26.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(119, 21)
        Me.RadLabel26.TabIndex = 113
        Me.RadLabel26.Text = "Attending Closing?"
        Me.RadLabel26.ThemeName = "Fluent"
        '
        'uxGettingLoan
        '
        Me.uxGettingLoan.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGettingLoan.Location = New System.Drawing.Point(795, 138)
        Me.uxGettingLoan.Margin = New System.Windows.Forms.Padding(0)
        Me.uxGettingLoan.Name = "uxGettingLoan"
        Me.uxGettingLoan.ReadOnly = True
        Me.uxGettingLoan.Size = New System.Drawing.Size(90, 27)
        Me.uxGettingLoan.TabIndex = 109
        Me.uxGettingLoan.ThemeName = "Fluent"
        '
        'uxTitleHeld
        '
        Me.uxTitleHeld.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTitleHeld.Location = New System.Drawing.Point(795, 111)
        Me.uxTitleHeld.Margin = New System.Windows.Forms.Padding(0)
        Me.uxTitleHeld.Name = "uxTitleHeld"
        Me.uxTitleHeld.ReadOnly = True
        Me.uxTitleHeld.Size = New System.Drawing.Size(90, 27)
        Me.uxTitleHeld.TabIndex = 110
        Me.uxTitleHeld.ThemeName = "Fluent"
        '
        'uxUSCitizen
        '
        Me.uxUSCitizen.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUSCitizen.Location = New System.Drawing.Point(795, 57)
        Me.uxUSCitizen.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUSCitizen.Name = "uxUSCitizen"
        Me.uxUSCitizen.ReadOnly = True
        Me.uxUSCitizen.Size = New System.Drawing.Size(90, 27)
        Me.uxUSCitizen.TabIndex = 43
        Me.uxUSCitizen.ThemeName = "Fluent"
        '
        'uxMailAwayAttending
        '
        Me.uxMailAwayAttending.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMailAwayAttending.Location = New System.Drawing.Point(582, 165)
        Me.uxMailAwayAttending.Margin = New System.Windows.Forms.Padding(0)
        Me.uxMailAwayAttending.Name = "uxMailAwayAttending"
        Me.uxMailAwayAttending.ReadOnly = True
        Me.uxMailAwayAttending.Size = New System.Drawing.Size(90, 27)
        Me.uxMailAwayAttending.TabIndex = 42
        Me.uxMailAwayAttending.ThemeName = "Fluent"
        '
        'uxSpeaksEnglish
        '
        Me.uxSpeaksEnglish.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSpeaksEnglish.Location = New System.Drawing.Point(795, 84)
        Me.uxSpeaksEnglish.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSpeaksEnglish.Name = "uxSpeaksEnglish"
        Me.uxSpeaksEnglish.ReadOnly = True
        Me.uxSpeaksEnglish.Size = New System.Drawing.Size(90, 27)
        Me.uxSpeaksEnglish.TabIndex = 42
        Me.uxSpeaksEnglish.ThemeName = "Fluent"
        '
        'uxPowerOfAttorney
        '
        Me.uxPowerOfAttorney.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPowerOfAttorney.Location = New System.Drawing.Point(582, 138)
        Me.uxPowerOfAttorney.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPowerOfAttorney.Name = "uxPowerOfAttorney"
        Me.uxPowerOfAttorney.ReadOnly = True
        Me.uxPowerOfAttorney.Size = New System.Drawing.Size(90, 27)
        Me.uxPowerOfAttorney.TabIndex = 42
        Me.uxPowerOfAttorney.ThemeName = "Fluent"
        '
        'uxFederalTaxLiens
        '
        Me.uxFederalTaxLiens.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFederalTaxLiens.Location = New System.Drawing.Point(582, 111)
        Me.uxFederalTaxLiens.Margin = New System.Windows.Forms.Padding(0)
        Me.uxFederalTaxLiens.Name = "uxFederalTaxLiens"
        Me.uxFederalTaxLiens.ReadOnly = True
        Me.uxFederalTaxLiens.Size = New System.Drawing.Size(90, 27)
        Me.uxFederalTaxLiens.TabIndex = 42
        Me.uxFederalTaxLiens.ThemeName = "Fluent"
        '
        'uxDivorceBankruptcy
        '
        Me.uxDivorceBankruptcy.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDivorceBankruptcy.Location = New System.Drawing.Point(582, 84)
        Me.uxDivorceBankruptcy.Margin = New System.Windows.Forms.Padding(0)
        Me.uxDivorceBankruptcy.Name = "uxDivorceBankruptcy"
        Me.uxDivorceBankruptcy.ReadOnly = True
        Me.uxDivorceBankruptcy.Size = New System.Drawing.Size(90, 27)
        Me.uxDivorceBankruptcy.TabIndex = 43
        Me.uxDivorceBankruptcy.ThemeName = "Fluent"
        '
        'uxMobileHome
        '
        Me.uxMobileHome.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMobileHome.Location = New System.Drawing.Point(582, 57)
        Me.uxMobileHome.Margin = New System.Windows.Forms.Padding(0)
        Me.uxMobileHome.Name = "uxMobileHome"
        Me.uxMobileHome.ReadOnly = True
        Me.uxMobileHome.Size = New System.Drawing.Size(90, 27)
        Me.uxMobileHome.TabIndex = 42
        Me.uxMobileHome.ThemeName = "Fluent"
        '
        'uxPrimaryResidence
        '
        Me.uxPrimaryResidence.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPrimaryResidence.Location = New System.Drawing.Point(582, 30)
        Me.uxPrimaryResidence.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPrimaryResidence.Name = "uxPrimaryResidence"
        Me.uxPrimaryResidence.ReadOnly = True
        Me.uxPrimaryResidence.Size = New System.Drawing.Size(90, 27)
        Me.uxPrimaryResidence.TabIndex = 87
        Me.uxPrimaryResidence.ThemeName = "Fluent"
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel24.Location = New System.Drawing.Point(708, 141)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(86, 21)
        Me.RadLabel24.TabIndex = 85
        Me.RadLabel24.Text = "Getting Loan:"
        Me.RadLabel24.ThemeName = "Fluent"
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel23.Location = New System.Drawing.Point(727, 114)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(66, 21)
        Me.RadLabel23.TabIndex = 83
        Me.RadLabel23.Text = "Title Held:"
        Me.RadLabel23.ThemeName = "Fluent"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel20.Location = New System.Drawing.Point(510, 168)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(70, 21)
        Me.RadLabel20.TabIndex = 81
        Me.RadLabel20.Text = "Mail Away:"
        Me.RadLabel20.ThemeName = "Fluent"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel19.Location = New System.Drawing.Point(466, 141)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(115, 21)
        Me.RadLabel19.TabIndex = 79
        Me.RadLabel19.Text = "Power of attorney:"
        Me.RadLabel19.ThemeName = "Fluent"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel18.Location = New System.Drawing.Point(696, 87)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(97, 21)
        Me.RadLabel18.TabIndex = 77
        Me.RadLabel18.Text = "Speaks English:"
        Me.RadLabel18.ThemeName = "Fluent"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel15.Location = New System.Drawing.Point(470, 114)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(110, 21)
        Me.RadLabel15.TabIndex = 75
        Me.RadLabel15.Text = "Federal Tax Liens:"
        Me.RadLabel15.ThemeName = "Fluent"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(457, 87)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(126, 21)
        Me.RadLabel14.TabIndex = 73
        Me.RadLabel14.Text = "Divorce/Bankruptcy:"
        Me.RadLabel14.ThemeName = "Fluent"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(491, 60)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(91, 21)
        Me.RadLabel13.TabIndex = 71
        Me.RadLabel13.Text = "Mobile Home:"
        Me.RadLabel13.ThemeName = "Fluent"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(724, 60)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(70, 21)
        Me.RadLabel12.TabIndex = 69
        Me.RadLabel12.Text = "US Citizen:"
        Me.RadLabel12.ThemeName = "Fluent"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel11.Location = New System.Drawing.Point(43, 87)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel11.TabIndex = 69
        Me.RadLabel11.Text = "Street:"
        Me.RadLabel11.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel11.ThemeName = "Fluent"
        '
        'uxBuyerStreet
        '
        Me.uxBuyerStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerStreet.Location = New System.Drawing.Point(90, 84)
        Me.uxBuyerStreet.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerStreet.Name = "uxBuyerStreet"
        Me.uxBuyerStreet.ReadOnly = True
        Me.uxBuyerStreet.Size = New System.Drawing.Size(363, 27)
        Me.uxBuyerStreet.TabIndex = 70
        Me.uxBuyerStreet.ThemeName = "Fluent"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(5, 168)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(83, 21)
        Me.RadLabel8.TabIndex = 64
        Me.RadLabel8.Text = "Work Phone:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel8.ThemeName = "Fluent"
        '
        'uxBuyerSellerWorkPhone
        '
        Me.uxBuyerSellerWorkPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerWorkPhone.Location = New System.Drawing.Point(90, 165)
        Me.uxBuyerSellerWorkPhone.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerWorkPhone.Name = "uxBuyerSellerWorkPhone"
        Me.uxBuyerSellerWorkPhone.ReadOnly = True
        Me.uxBuyerSellerWorkPhone.Size = New System.Drawing.Size(106, 27)
        Me.uxBuyerSellerWorkPhone.TabIndex = 65
        Me.uxBuyerSellerWorkPhone.ThemeName = "Fluent"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(1, 141)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(87, 21)
        Me.RadLabel6.TabIndex = 62
        Me.RadLabel6.Text = "Home Phone:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel6.ThemeName = "Fluent"
        '
        'uxBuyerSellerHomePhone
        '
        Me.uxBuyerSellerHomePhone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerHomePhone.Location = New System.Drawing.Point(90, 138)
        Me.uxBuyerSellerHomePhone.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerHomePhone.Name = "uxBuyerSellerHomePhone"
        Me.uxBuyerSellerHomePhone.ReadOnly = True
        Me.uxBuyerSellerHomePhone.Size = New System.Drawing.Size(106, 27)
        Me.uxBuyerSellerHomePhone.TabIndex = 63
        Me.uxBuyerSellerHomePhone.ThemeName = "Fluent"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(464, 35)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(118, 21)
        Me.RadLabel5.TabIndex = 60
        Me.RadLabel5.Text = "Primary Residence:"
        Me.RadLabel5.ThemeName = "Fluent"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(219, 168)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(34, 21)
        Me.RadLabel9.TabIndex = 58
        Me.RadLabel9.Text = "SSN:"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel9.ThemeName = "Fluent"
        '
        'uxBuyerSellerSsn
        '
        Me.uxBuyerSellerSsn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerSsn.Location = New System.Drawing.Point(252, 165)
        Me.uxBuyerSellerSsn.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerSsn.Name = "uxBuyerSellerSsn"
        Me.uxBuyerSellerSsn.ReadOnly = True
        Me.uxBuyerSellerSsn.Size = New System.Drawing.Size(107, 27)
        Me.uxBuyerSellerSsn.TabIndex = 59
        Me.uxBuyerSellerSsn.ThemeName = "Fluent"
        '
        'uxMiddleNameBLabel
        '
        Me.uxMiddleNameBLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMiddleNameBLabel.Location = New System.Drawing.Point(182, 33)
        Me.uxMiddleNameBLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxMiddleNameBLabel.Name = "uxMiddleNameBLabel"
        Me.uxMiddleNameBLabel.Size = New System.Drawing.Size(51, 21)
        Me.uxMiddleNameBLabel.TabIndex = 40
        Me.uxMiddleNameBLabel.Text = "Middle:"
        Me.uxMiddleNameBLabel.ThemeName = "Fluent"
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel16.Location = New System.Drawing.Point(212, 141)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel16.TabIndex = 56
        Me.RadLabel16.Text = "Email:"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel16.ThemeName = "Fluent"
        '
        'uxBuyerSellerEmail
        '
        Me.uxBuyerSellerEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerEmail.Location = New System.Drawing.Point(252, 138)
        Me.uxBuyerSellerEmail.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerEmail.Name = "uxBuyerSellerEmail"
        Me.uxBuyerSellerEmail.ReadOnly = True
        Me.uxBuyerSellerEmail.Size = New System.Drawing.Size(200, 27)
        Me.uxBuyerSellerEmail.TabIndex = 57
        Me.uxBuyerSellerEmail.ThemeName = "Fluent"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel17.Location = New System.Drawing.Point(15, 195)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(73, 21)
        Me.RadLabel17.TabIndex = 54
        Me.RadLabel17.Text = "Cell Phone:"
        Me.RadLabel17.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel17.ThemeName = "Fluent"
        '
        'uxBuyerSellerCellPhone
        '
        Me.uxBuyerSellerCellPhone.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerCellPhone.Location = New System.Drawing.Point(90, 192)
        Me.uxBuyerSellerCellPhone.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerCellPhone.Name = "uxBuyerSellerCellPhone"
        Me.uxBuyerSellerCellPhone.ReadOnly = True
        Me.uxBuyerSellerCellPhone.Size = New System.Drawing.Size(106, 27)
        Me.uxBuyerSellerCellPhone.TabIndex = 55
        Me.uxBuyerSellerCellPhone.ThemeName = "Fluent"
        '
        'uxBuyerSellerLast
        '
        Me.uxBuyerSellerLast.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerLast.Location = New System.Drawing.Point(361, 30)
        Me.uxBuyerSellerLast.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerLast.Name = "uxBuyerSellerLast"
        Me.uxBuyerSellerLast.ReadOnly = True
        Me.uxBuyerSellerLast.Size = New System.Drawing.Size(92, 27)
        Me.uxBuyerSellerLast.TabIndex = 43
        Me.uxBuyerSellerLast.ThemeName = "Fluent"
        '
        'uxLastNameBLabel
        '
        Me.uxLastNameBLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLastNameBLabel.Location = New System.Drawing.Point(326, 33)
        Me.uxLastNameBLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLastNameBLabel.Name = "uxLastNameBLabel"
        Me.uxLastNameBLabel.Size = New System.Drawing.Size(33, 21)
        Me.uxLastNameBLabel.TabIndex = 42
        Me.uxLastNameBLabel.Text = "Last:"
        Me.uxLastNameBLabel.ThemeName = "Fluent"
        '
        'uxBuyerSellerMiddle
        '
        Me.uxBuyerSellerMiddle.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerMiddle.Location = New System.Drawing.Point(234, 30)
        Me.uxBuyerSellerMiddle.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerMiddle.Name = "uxBuyerSellerMiddle"
        Me.uxBuyerSellerMiddle.ReadOnly = True
        Me.uxBuyerSellerMiddle.Size = New System.Drawing.Size(90, 27)
        Me.uxBuyerSellerMiddle.TabIndex = 41
        Me.uxBuyerSellerMiddle.ThemeName = "Fluent"
        '
        'uxBuyerSellerFirst
        '
        Me.uxBuyerSellerFirst.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerFirst.Location = New System.Drawing.Point(90, 30)
        Me.uxBuyerSellerFirst.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerFirst.Name = "uxBuyerSellerFirst"
        Me.uxBuyerSellerFirst.ReadOnly = True
        Me.uxBuyerSellerFirst.Size = New System.Drawing.Size(90, 27)
        Me.uxBuyerSellerFirst.TabIndex = 39
        Me.uxBuyerSellerFirst.ThemeName = "Fluent"
        '
        'uxFirstNameBLabel
        '
        Me.uxFirstNameBLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFirstNameBLabel.Location = New System.Drawing.Point(54, 33)
        Me.uxFirstNameBLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxFirstNameBLabel.Name = "uxFirstNameBLabel"
        Me.uxFirstNameBLabel.Size = New System.Drawing.Size(34, 21)
        Me.uxFirstNameBLabel.TabIndex = 38
        Me.uxFirstNameBLabel.Text = "First:"
        Me.uxFirstNameBLabel.ThemeName = "Fluent"
        '
        'uxFileNumberDropDown
        '
        Me.uxFileNumberDropDown.DropDownAnimationEnabled = True
        Me.uxFileNumberDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileNumberDropDown.Location = New System.Drawing.Point(6, 32)
        Me.uxFileNumberDropDown.Name = "uxFileNumberDropDown"
        Me.uxFileNumberDropDown.Size = New System.Drawing.Size(133, 27)
        Me.uxFileNumberDropDown.TabIndex = 115
        Me.uxFileNumberDropDown.ThemeName = "Fluent"
        '
        'uxFileSelectLabel
        '
        Me.uxFileSelectLabel.AutoSize = False
        Me.uxFileSelectLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxFileSelectLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxFileSelectLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileSelectLabel.ForeColor = System.Drawing.Color.White
        Me.uxFileSelectLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxFileSelectLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxFileSelectLabel.Name = "uxFileSelectLabel"
        Me.uxFileSelectLabel.Size = New System.Drawing.Size(475, 28)
        Me.uxFileSelectLabel.TabIndex = 113
        Me.uxFileSelectLabel.Text = "File Number"
        Me.uxFileSelectLabel.ThemeName = "Fluent"
        '
        'uxBuyerSellerLabel
        '
        Me.uxBuyerSellerLabel.AutoSize = False
        Me.uxBuyerSellerLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxBuyerSellerLabel.Controls.Add(Me.uxAddFileNoteButton)
        Me.uxBuyerSellerLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerSellerLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerLabel.ForeColor = System.Drawing.Color.White
        Me.uxBuyerSellerLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxBuyerSellerLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerLabel.Name = "uxBuyerSellerLabel"
        Me.uxBuyerSellerLabel.Size = New System.Drawing.Size(475, 28)
        Me.uxBuyerSellerLabel.TabIndex = 112
        Me.uxBuyerSellerLabel.Text = "Buyers / Sellers"
        Me.uxBuyerSellerLabel.ThemeName = "Fluent"
        '
        'uxAddFileNoteButton
        '
        Me.uxAddFileNoteButton.Enabled = False
        Me.uxAddFileNoteButton.Image = Global.welteTix.My.Resources.Resources.add
        Me.uxAddFileNoteButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxAddFileNoteButton.Location = New System.Drawing.Point(448, 2)
        Me.uxAddFileNoteButton.Name = "uxAddFileNoteButton"
        Me.uxAddFileNoteButton.Size = New System.Drawing.Size(24, 24)
        Me.uxAddFileNoteButton.TabIndex = 1
        Me.uxAddFileNoteButton.ThemeName = "Fluent"
        '
        'uxPropertyInformationPanel
        '
        Me.uxPropertyInformationPanel.Controls.Add(Me.uxPropertyStreet)
        Me.uxPropertyInformationPanel.Controls.Add(Me.uxPropertyInformationLabel)
        Me.uxPropertyInformationPanel.Controls.Add(Me.RadLabel1)
        Me.uxPropertyInformationPanel.Controls.Add(Me.uxPropertyZip)
        Me.uxPropertyInformationPanel.Controls.Add(Me.RadLabel3)
        Me.uxPropertyInformationPanel.Controls.Add(Me.RadLabel2)
        Me.uxPropertyInformationPanel.Controls.Add(Me.uxPropertyCity)
        Me.uxPropertyInformationPanel.Controls.Add(Me.RadLabel4)
        Me.uxPropertyInformationPanel.Controls.Add(Me.uxPropertyState)
        Me.uxPropertyInformationPanel.Location = New System.Drawing.Point(480, 1)
        Me.uxPropertyInformationPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPropertyInformationPanel.Name = "uxPropertyInformationPanel"
        Me.uxPropertyInformationPanel.Size = New System.Drawing.Size(433, 92)
        Me.uxPropertyInformationPanel.TabIndex = 113
        Me.uxPropertyInformationPanel.ThemeName = "Fluent"
        '
        'uxPropertyInformationLabel
        '
        Me.uxPropertyInformationLabel.AutoSize = False
        Me.uxPropertyInformationLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxPropertyInformationLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPropertyInformationLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyInformationLabel.ForeColor = System.Drawing.Color.White
        Me.uxPropertyInformationLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxPropertyInformationLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPropertyInformationLabel.Name = "uxPropertyInformationLabel"
        Me.uxPropertyInformationLabel.Size = New System.Drawing.Size(433, 28)
        Me.uxPropertyInformationLabel.TabIndex = 113
        Me.uxPropertyInformationLabel.Text = "Property Information"
        Me.uxPropertyInformationLabel.ThemeName = "Fluent"
        '
        'uxLenderInformationPanel
        '
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderNameTextBox)
        Me.uxLenderInformationPanel.Controls.Add(Me.RadLabel25)
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderPhoneLabel)
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderContactPhone)
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderInformationLabel)
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderEmailLabel)
        Me.uxLenderInformationPanel.Controls.Add(Me.uxLenderEmail)
        Me.uxLenderInformationPanel.Location = New System.Drawing.Point(480, 96)
        Me.uxLenderInformationPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLenderInformationPanel.Name = "uxLenderInformationPanel"
        Me.uxLenderInformationPanel.Size = New System.Drawing.Size(433, 116)
        Me.uxLenderInformationPanel.TabIndex = 114
        Me.uxLenderInformationPanel.ThemeName = "Fluent"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(72, 39)
        Me.uxLenderNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = True
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(337, 27)
        Me.uxLenderNameTextBox.TabIndex = 115
        Me.uxLenderNameTextBox.ThemeName = "Fluent"
        '
        'RadLabel25
        '
        Me.RadLabel25.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel25.Location = New System.Drawing.Point(25, 42)
        Me.RadLabel25.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel25.TabIndex = 114
        Me.RadLabel25.Text = "Name:"
        Me.RadLabel25.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel25.ThemeName = "Fluent"
        '
        'uxLenderInformationLabel
        '
        Me.uxLenderInformationLabel.AutoSize = False
        Me.uxLenderInformationLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxLenderInformationLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxLenderInformationLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderInformationLabel.ForeColor = System.Drawing.Color.White
        Me.uxLenderInformationLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxLenderInformationLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLenderInformationLabel.Name = "uxLenderInformationLabel"
        Me.uxLenderInformationLabel.Size = New System.Drawing.Size(433, 28)
        Me.uxLenderInformationLabel.TabIndex = 113
        Me.uxLenderInformationLabel.Text = "Lender Information"
        Me.uxLenderInformationLabel.ThemeName = "Fluent"
        '
        'uxBuyerSellerDataPanel
        '
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerName)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel32)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxEmail3TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxPhone3TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxEmail2TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxPhone2TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxEmail1TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxPhone1TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel30)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel31)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxCompany3TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxTitle3TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSigner3TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxCompany2TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxTitle2TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSigner2TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxCompany1TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxTitle1TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel22)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel21)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSigner1TextBox)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel7)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxMaritalStatus)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel10)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerLast)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerEmail)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerCellPhone)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel17)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerHomePhone)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerStreet)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerDataLabel)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSellerZip)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxFirstNameBLabel)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.lblSellerCity)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerFirst)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.lblSellerZip)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerMiddle)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSellerState)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxLastNameBLabel)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSellerCity)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.lblSellerState)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerZip)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel27)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel28)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel16)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerState)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxMiddleNameBLabel)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerCity)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerSsn)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel29)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel9)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.lblSellerStreet)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel5)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSellerStreet)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxAttendingClosing)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel6)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel26)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxBuyerSellerWorkPhone)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel8)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxGettingLoan)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxTitleHeld)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxUSCitizen)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel11)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxMailAwayAttending)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel12)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxSpeaksEnglish)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel13)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxPowerOfAttorney)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel14)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxFederalTaxLiens)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel15)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxDivorceBankruptcy)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel18)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxMobileHome)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel19)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.uxPrimaryResidence)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel20)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel24)
        Me.uxBuyerSellerDataPanel.Controls.Add(Me.RadLabel23)
        Me.uxBuyerSellerDataPanel.Location = New System.Drawing.Point(1, 216)
        Me.uxBuyerSellerDataPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerDataPanel.Name = "uxBuyerSellerDataPanel"
        Me.uxBuyerSellerDataPanel.Size = New System.Drawing.Size(912, 362)
        Me.uxBuyerSellerDataPanel.TabIndex = 115
        Me.uxBuyerSellerDataPanel.ThemeName = "Fluent"
        '
        'uxBuyerSellerName
        '
        Me.uxBuyerSellerName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerName.Location = New System.Drawing.Point(90, 57)
        Me.uxBuyerSellerName.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerName.Name = "uxBuyerSellerName"
        Me.uxBuyerSellerName.ReadOnly = True
        Me.uxBuyerSellerName.Size = New System.Drawing.Size(363, 27)
        Me.uxBuyerSellerName.TabIndex = 152
        Me.uxBuyerSellerName.ThemeName = "Fluent"
        '
        'RadLabel32
        '
        Me.RadLabel32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel32.Location = New System.Drawing.Point(43, 60)
        Me.RadLabel32.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel32.TabIndex = 151
        Me.RadLabel32.Text = "Name:"
        Me.RadLabel32.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel32.ThemeName = "Fluent"
        '
        'uxEmail3TextBox
        '
        Me.uxEmail3TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmail3TextBox.Location = New System.Drawing.Point(624, 328)
        Me.uxEmail3TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmail3TextBox.Name = "uxEmail3TextBox"
        Me.uxEmail3TextBox.ReadOnly = True
        Me.uxEmail3TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxEmail3TextBox.TabIndex = 150
        Me.uxEmail3TextBox.ThemeName = "Fluent"
        '
        'uxPhone3TextBox
        '
        Me.uxPhone3TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPhone3TextBox.Location = New System.Drawing.Point(518, 328)
        Me.uxPhone3TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPhone3TextBox.Name = "uxPhone3TextBox"
        Me.uxPhone3TextBox.ReadOnly = True
        Me.uxPhone3TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxPhone3TextBox.TabIndex = 149
        Me.uxPhone3TextBox.ThemeName = "Fluent"
        '
        'uxEmail2TextBox
        '
        Me.uxEmail2TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmail2TextBox.Location = New System.Drawing.Point(624, 301)
        Me.uxEmail2TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmail2TextBox.Name = "uxEmail2TextBox"
        Me.uxEmail2TextBox.ReadOnly = True
        Me.uxEmail2TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxEmail2TextBox.TabIndex = 148
        Me.uxEmail2TextBox.ThemeName = "Fluent"
        '
        'uxPhone2TextBox
        '
        Me.uxPhone2TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPhone2TextBox.Location = New System.Drawing.Point(518, 301)
        Me.uxPhone2TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPhone2TextBox.Name = "uxPhone2TextBox"
        Me.uxPhone2TextBox.ReadOnly = True
        Me.uxPhone2TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxPhone2TextBox.TabIndex = 147
        Me.uxPhone2TextBox.ThemeName = "Fluent"
        '
        'uxEmail1TextBox
        '
        Me.uxEmail1TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmail1TextBox.Location = New System.Drawing.Point(624, 274)
        Me.uxEmail1TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmail1TextBox.Name = "uxEmail1TextBox"
        Me.uxEmail1TextBox.ReadOnly = True
        Me.uxEmail1TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxEmail1TextBox.TabIndex = 146
        Me.uxEmail1TextBox.ThemeName = "Fluent"
        '
        'uxPhone1TextBox
        '
        Me.uxPhone1TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPhone1TextBox.Location = New System.Drawing.Point(518, 274)
        Me.uxPhone1TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPhone1TextBox.Name = "uxPhone1TextBox"
        Me.uxPhone1TextBox.ReadOnly = True
        Me.uxPhone1TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxPhone1TextBox.TabIndex = 145
        Me.uxPhone1TextBox.ThemeName = "Fluent"
        '
        'RadLabel30
        '
        Me.RadLabel30.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel30.Location = New System.Drawing.Point(690, 252)
        Me.RadLabel30.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(38, 21)
        Me.RadLabel30.TabIndex = 144
        Me.RadLabel30.Text = "Email"
        Me.RadLabel30.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel30.ThemeName = "Fluent"
        '
        'RadLabel31
        '
        Me.RadLabel31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel31.Location = New System.Drawing.Point(551, 252)
        Me.RadLabel31.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(44, 21)
        Me.RadLabel31.TabIndex = 143
        Me.RadLabel31.Text = "Phone"
        Me.RadLabel31.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel31.ThemeName = "Fluent"
        '
        'uxCompany3TextBox
        '
        Me.uxCompany3TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompany3TextBox.Location = New System.Drawing.Point(293, 328)
        Me.uxCompany3TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCompany3TextBox.Name = "uxCompany3TextBox"
        Me.uxCompany3TextBox.ReadOnly = True
        Me.uxCompany3TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxCompany3TextBox.TabIndex = 142
        Me.uxCompany3TextBox.ThemeName = "Fluent"
        '
        'uxTitle3TextBox
        '
        Me.uxTitle3TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTitle3TextBox.Location = New System.Drawing.Point(187, 328)
        Me.uxTitle3TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxTitle3TextBox.Name = "uxTitle3TextBox"
        Me.uxTitle3TextBox.ReadOnly = True
        Me.uxTitle3TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxTitle3TextBox.TabIndex = 141
        Me.uxTitle3TextBox.ThemeName = "Fluent"
        '
        'uxSigner3TextBox
        '
        Me.uxSigner3TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigner3TextBox.Location = New System.Drawing.Point(37, 328)
        Me.uxSigner3TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSigner3TextBox.Name = "uxSigner3TextBox"
        Me.uxSigner3TextBox.ReadOnly = True
        Me.uxSigner3TextBox.Size = New System.Drawing.Size(149, 27)
        Me.uxSigner3TextBox.TabIndex = 140
        Me.uxSigner3TextBox.ThemeName = "Fluent"
        '
        'uxCompany2TextBox
        '
        Me.uxCompany2TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompany2TextBox.Location = New System.Drawing.Point(293, 301)
        Me.uxCompany2TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCompany2TextBox.Name = "uxCompany2TextBox"
        Me.uxCompany2TextBox.ReadOnly = True
        Me.uxCompany2TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxCompany2TextBox.TabIndex = 139
        Me.uxCompany2TextBox.ThemeName = "Fluent"
        '
        'uxTitle2TextBox
        '
        Me.uxTitle2TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTitle2TextBox.Location = New System.Drawing.Point(187, 301)
        Me.uxTitle2TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxTitle2TextBox.Name = "uxTitle2TextBox"
        Me.uxTitle2TextBox.ReadOnly = True
        Me.uxTitle2TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxTitle2TextBox.TabIndex = 138
        Me.uxTitle2TextBox.ThemeName = "Fluent"
        '
        'uxSigner2TextBox
        '
        Me.uxSigner2TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigner2TextBox.Location = New System.Drawing.Point(37, 301)
        Me.uxSigner2TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSigner2TextBox.Name = "uxSigner2TextBox"
        Me.uxSigner2TextBox.ReadOnly = True
        Me.uxSigner2TextBox.Size = New System.Drawing.Size(149, 27)
        Me.uxSigner2TextBox.TabIndex = 137
        Me.uxSigner2TextBox.ThemeName = "Fluent"
        '
        'uxCompany1TextBox
        '
        Me.uxCompany1TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompany1TextBox.Location = New System.Drawing.Point(293, 274)
        Me.uxCompany1TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCompany1TextBox.Name = "uxCompany1TextBox"
        Me.uxCompany1TextBox.ReadOnly = True
        Me.uxCompany1TextBox.Size = New System.Drawing.Size(225, 27)
        Me.uxCompany1TextBox.TabIndex = 136
        Me.uxCompany1TextBox.ThemeName = "Fluent"
        '
        'uxTitle1TextBox
        '
        Me.uxTitle1TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTitle1TextBox.Location = New System.Drawing.Point(187, 274)
        Me.uxTitle1TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxTitle1TextBox.Name = "uxTitle1TextBox"
        Me.uxTitle1TextBox.ReadOnly = True
        Me.uxTitle1TextBox.Size = New System.Drawing.Size(106, 27)
        Me.uxTitle1TextBox.TabIndex = 135
        Me.uxTitle1TextBox.ThemeName = "Fluent"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel22.Location = New System.Drawing.Point(359, 252)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel22.TabIndex = 134
        Me.RadLabel22.Text = "Company"
        Me.RadLabel22.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel22.ThemeName = "Fluent"
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel21.Location = New System.Drawing.Point(220, 252)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel21.TabIndex = 133
        Me.RadLabel21.Text = "Title"
        Me.RadLabel21.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel21.ThemeName = "Fluent"
        '
        'uxSigner1TextBox
        '
        Me.uxSigner1TextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigner1TextBox.Location = New System.Drawing.Point(37, 274)
        Me.uxSigner1TextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSigner1TextBox.Name = "uxSigner1TextBox"
        Me.uxSigner1TextBox.ReadOnly = True
        Me.uxSigner1TextBox.Size = New System.Drawing.Size(149, 27)
        Me.uxSigner1TextBox.TabIndex = 132
        Me.uxSigner1TextBox.ThemeName = "Fluent"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(51, 252)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(113, 21)
        Me.RadLabel7.TabIndex = 131
        Me.RadLabel7.Text = "Corporate Signers"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.RadLabel7.ThemeName = "Fluent"
        '
        'uxMaritalStatus
        '
        Me.uxMaritalStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMaritalStatus.Location = New System.Drawing.Point(795, 30)
        Me.uxMaritalStatus.Margin = New System.Windows.Forms.Padding(0)
        Me.uxMaritalStatus.Name = "uxMaritalStatus"
        Me.uxMaritalStatus.ReadOnly = True
        Me.uxMaritalStatus.Size = New System.Drawing.Size(90, 27)
        Me.uxMaritalStatus.TabIndex = 130
        Me.uxMaritalStatus.ThemeName = "Fluent"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel10.Location = New System.Drawing.Point(703, 35)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(91, 21)
        Me.RadLabel10.TabIndex = 129
        Me.RadLabel10.Text = "Marital Status:"
        Me.RadLabel10.ThemeName = "Fluent"
        '
        'uxBuyerSellerDataLabel
        '
        Me.uxBuyerSellerDataLabel.AutoSize = False
        Me.uxBuyerSellerDataLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxBuyerSellerDataLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerSellerDataLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerDataLabel.ForeColor = System.Drawing.Color.White
        Me.uxBuyerSellerDataLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxBuyerSellerDataLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerDataLabel.Name = "uxBuyerSellerDataLabel"
        Me.uxBuyerSellerDataLabel.Size = New System.Drawing.Size(912, 28)
        Me.uxBuyerSellerDataLabel.TabIndex = 128
        Me.uxBuyerSellerDataLabel.Text = "Data To Import"
        Me.uxBuyerSellerDataLabel.ThemeName = "Fluent"
        '
        'uxSelectFilePanel
        '
        Me.uxSelectFilePanel.Controls.Add(Me.uxSelectButton)
        Me.uxSelectFilePanel.Controls.Add(Me.uxFileNumberLabel)
        Me.uxSelectFilePanel.Controls.Add(Me.uxFileSelectLabel)
        Me.uxSelectFilePanel.Controls.Add(Me.uxFileNumberDropDown)
        Me.uxSelectFilePanel.Location = New System.Drawing.Point(1, 1)
        Me.uxSelectFilePanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSelectFilePanel.Name = "uxSelectFilePanel"
        Me.uxSelectFilePanel.Size = New System.Drawing.Size(475, 62)
        Me.uxSelectFilePanel.TabIndex = 116
        Me.uxSelectFilePanel.ThemeName = "Fluent"
        '
        'uxSelectButton
        '
        Me.uxSelectButton.Location = New System.Drawing.Point(143, 33)
        Me.uxSelectButton.Name = "uxSelectButton"
        Me.uxSelectButton.Size = New System.Drawing.Size(43, 25)
        Me.uxSelectButton.TabIndex = 117
        Me.uxSelectButton.Text = "Select"
        Me.uxSelectButton.ThemeName = "Fluent"
        '
        'uxFileNumberLabel
        '
        Me.uxFileNumberLabel.AutoSize = False
        Me.uxFileNumberLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileNumberLabel.Location = New System.Drawing.Point(191, 34)
        Me.uxFileNumberLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxFileNumberLabel.Name = "uxFileNumberLabel"
        Me.uxFileNumberLabel.Size = New System.Drawing.Size(277, 21)
        Me.uxFileNumberLabel.TabIndex = 116
        Me.uxFileNumberLabel.Text = "File Information"
        Me.uxFileNumberLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxFileNumberLabel.ThemeName = "Fluent"
        '
        'uxBuyerSellerPanel
        '
        Me.uxBuyerSellerPanel.Controls.Add(Me.uxBuyerSellerGrid)
        Me.uxBuyerSellerPanel.Controls.Add(Me.uxBuyerSellerLabel)
        Me.uxBuyerSellerPanel.Location = New System.Drawing.Point(1, 66)
        Me.uxBuyerSellerPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBuyerSellerPanel.Name = "uxBuyerSellerPanel"
        Me.uxBuyerSellerPanel.Size = New System.Drawing.Size(475, 146)
        Me.uxBuyerSellerPanel.TabIndex = 116
        Me.uxBuyerSellerPanel.ThemeName = "Fluent"
        '
        'uxBuyerSellerGrid
        '
        Me.uxBuyerSellerGrid.AutoSizeRows = True
        Me.uxBuyerSellerGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxBuyerSellerGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBuyerSellerGrid.Location = New System.Drawing.Point(0, 28)
        '
        'uxBuyerSellerGrid.MasterTemplate
        '
        Me.uxBuyerSellerGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxBuyerSellerGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxBuyerSellerGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "TypeDescription"
        GridViewTextBoxColumn1.HeaderText = "Type"
        GridViewTextBoxColumn1.MaxWidth = 120
        GridViewTextBoxColumn1.MinWidth = 120
        GridViewTextBoxColumn1.Name = "TypeDescription"
        GridViewTextBoxColumn1.Width = 120
        GridViewTextBoxColumn2.FieldName = "Name"
        GridViewTextBoxColumn2.HeaderText = "Name"
        GridViewTextBoxColumn2.Name = "BSNAME"
        GridViewTextBoxColumn2.Width = 278
        GridViewCommandColumn1.DefaultText = "Merge"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.MaxWidth = 75
        GridViewCommandColumn1.MinWidth = 75
        GridViewCommandColumn1.Name = "Merge"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 75
        Me.uxBuyerSellerGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewCommandColumn1})
        Me.uxBuyerSellerGrid.MasterTemplate.EnableGrouping = False
        Me.uxBuyerSellerGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxBuyerSellerGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxBuyerSellerGrid.Name = "uxBuyerSellerGrid"
        Me.uxBuyerSellerGrid.ReadOnly = True
        Me.uxBuyerSellerGrid.Size = New System.Drawing.Size(475, 118)
        Me.uxBuyerSellerGrid.TabIndex = 114
        Me.uxBuyerSellerGrid.ThemeName = "Fluent"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.AssociatedControl = Nothing
        Me.LayoutControlItem6.Bounds = New System.Drawing.Rectangle(0, 216, 475, 402)
        Me.LayoutControlItem6.ControlVerticalAlignment = Telerik.WinControls.UI.RadVerticalAlignment.Fill
        Me.LayoutControlItem6.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Text = "LayoutControlItem6"
        Me.LayoutControlItem6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.LayoutControlItem6.UseCompatibleTextRendering = False
        '
        'BuyerSellerImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(914, 580)
        Me.Controls.Add(Me.uxSelectFilePanel)
        Me.Controls.Add(Me.uxBuyerSellerPanel)
        Me.Controls.Add(Me.uxLenderInformationPanel)
        Me.Controls.Add(Me.uxPropertyInformationPanel)
        Me.Controls.Add(Me.uxBuyerSellerDataPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BuyerSellerImport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buyer / Seller Import Data"
        Me.ThemeName = "Fluent"
        CType(Me.uxLenderPhoneLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderContactPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSellerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSellerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSellerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSellerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttendingClosing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGettingLoan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleHeld, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUSCitizen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMailAwayAttending, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSpeaksEnglish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPowerOfAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFederalTaxLiens, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDivorceBankruptcy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMobileHome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrimaryResidence, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerWorkPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerHomePhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerSsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerCellPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBuyerSellerLabel.ResumeLayout(False)
        CType(Me.uxAddFileNoteButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyInformationPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPropertyInformationPanel.ResumeLayout(False)
        Me.uxPropertyInformationPanel.PerformLayout()
        CType(Me.uxPropertyInformationLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderInformationPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLenderInformationPanel.ResumeLayout(False)
        Me.uxLenderInformationPanel.PerformLayout()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderInformationLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerDataPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBuyerSellerDataPanel.ResumeLayout(False)
        Me.uxBuyerSellerDataPanel.PerformLayout()
        CType(Me.uxBuyerSellerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmail3TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhone3TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmail2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhone2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmail1TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhone1TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompany3TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitle3TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigner3TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompany2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitle2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigner2TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompany1TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitle1TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigner1TextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMaritalStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerDataLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectFilePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSelectFilePanel.ResumeLayout(False)
        Me.uxSelectFilePanel.PerformLayout()
        CType(Me.uxSelectButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBuyerSellerPanel.ResumeLayout(False)
        CType(Me.uxBuyerSellerGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
