Partial Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem12 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem13 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem14 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem15 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem16 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmailConfiguration))
        Me.uxSmtpServerTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSmtpPortTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFriendlyNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailPersonalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAuthenticationPasswordPersonalTextBox = New Telerik.WinControls.UI.RadButtonTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAuthenticationUserPersonalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailCompanyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTestButton = New Telerik.WinControls.UI.RadButton()
        Me.uxSaveButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAutoBccCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxReturnReceiptCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.txt1 = New TXTextControl.TextControl()
        Me.CommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.FormattingRow = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.FontNameDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.FontSizeDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.FontLargerButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.FontSmallerButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.BoldToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.ItalicToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.UnderlineToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.StrikeThruToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontBackColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.AlignLeftToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignCenterToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignRightToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignJustifyToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.ImageButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAuthenticationPasswordCompanyTextBox = New Telerik.WinControls.UI.RadButtonTextBox()
        Me.uxAuthenticationUserCompanyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAuthenticationCompanyCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxEncryptionDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxTimeoutSpinButton = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAutoSaveEmails = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uxSignatureRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxConfidentialityRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxIncludePropertyInSubject = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxFontNames = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFontSizes = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSecureTriggerWord = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxIncludeBuyerLastNameInSubject = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxIncludeDateAndTimeStampInSubject = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxUseSMTP = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxModernAuth = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxSMTPGB = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAuthenticationPersonalCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxOAuthGB = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxModAuthPort = New Telerik.WinControls.UI.RadTextBox()
        Me.uxModAuthType = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblOAuthExpiry = New Telerik.WinControls.UI.RadLabel()
        Me.btnOAuthAuthorize = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxAutoEmailsCreds = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxSmtpServerTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSmtpPortTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFriendlyNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailPersonalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxAuthenticationPasswordPersonalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAuthenticationUserPersonalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailCompanyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTestButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAutoBccCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReturnReceiptCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxAuthenticationPasswordCompanyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAuthenticationUserCompanyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAuthenticationCompanyCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEncryptionDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTimeoutSpinButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAutoSaveEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSignatureRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxConfidentialityRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIncludePropertyInSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFontNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFontSizes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSecureTriggerWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIncludeBuyerLastNameInSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIncludeDateAndTimeStampInSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUseSMTP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxModernAuth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSMTPGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSMTPGB.SuspendLayout()
        CType(Me.uxAuthenticationPersonalCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOAuthGB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOAuthGB.SuspendLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxModAuthPort, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxModAuthType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOAuthExpiry, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOAuthAuthorize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxAutoEmailsCreds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxSmtpServerTextBox
        '
        Me.uxSmtpServerTextBox.AcceptsReturn = True
        Me.uxSmtpServerTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSmtpServerTextBox.Location = New System.Drawing.Point(104, 7)
        Me.uxSmtpServerTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSmtpServerTextBox.Name = "uxSmtpServerTextBox"
        Me.uxSmtpServerTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSmtpServerTextBox.Size = New System.Drawing.Size(206, 23)
        Me.uxSmtpServerTextBox.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(16, 7)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(84, 21)
        Me.RadLabel1.TabIndex = 33
        Me.RadLabel1.Text = "Email Server:"
        Me.RadLabel1.TextWrap = False
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(313, 7)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(35, 21)
        Me.RadLabel2.TabIndex = 34
        Me.RadLabel2.Text = "Port:"
        Me.RadLabel2.TextWrap = False
        '
        'uxSmtpPortTextBox
        '
        Me.uxSmtpPortTextBox.AcceptsReturn = True
        Me.uxSmtpPortTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSmtpPortTextBox.Location = New System.Drawing.Point(350, 7)
        Me.uxSmtpPortTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSmtpPortTextBox.Name = "uxSmtpPortTextBox"
        Me.uxSmtpPortTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSmtpPortTextBox.Size = New System.Drawing.Size(53, 23)
        Me.uxSmtpPortTextBox.TabIndex = 1
        '
        'uxFriendlyNameTextBox
        '
        Me.uxFriendlyNameTextBox.AcceptsReturn = True
        Me.uxFriendlyNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFriendlyNameTextBox.Location = New System.Drawing.Point(104, 32)
        Me.uxFriendlyNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFriendlyNameTextBox.Name = "uxFriendlyNameTextBox"
        Me.uxFriendlyNameTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxFriendlyNameTextBox.Size = New System.Drawing.Size(299, 23)
        Me.uxFriendlyNameTextBox.TabIndex = 3
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(24, 32)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(78, 21)
        Me.RadLabel3.TabIndex = 37
        Me.RadLabel3.Text = "Your Name:"
        Me.RadLabel3.TextWrap = False
        '
        'uxEmailPersonalTextBox
        '
        Me.uxEmailPersonalTextBox.AcceptsReturn = True
        Me.uxEmailPersonalTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailPersonalTextBox.Location = New System.Drawing.Point(104, 57)
        Me.uxEmailPersonalTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEmailPersonalTextBox.Name = "uxEmailPersonalTextBox"
        Me.uxEmailPersonalTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxEmailPersonalTextBox.Size = New System.Drawing.Size(299, 23)
        Me.uxEmailPersonalTextBox.TabIndex = 4
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(28, 57)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel4.TabIndex = 39
        Me.RadLabel4.Text = "Your Email:"
        Me.RadLabel4.TextWrap = False
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxAuthenticationPasswordPersonalTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox1.Controls.Add(Me.uxAuthenticationUserPersonalTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = ""
        Me.RadGroupBox1.Location = New System.Drawing.Point(110, 16)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(299, 66)
        Me.RadGroupBox1.TabIndex = 40
        '
        'uxAuthenticationPasswordPersonalTextBox
        '
        Me.uxAuthenticationPasswordPersonalTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAuthenticationPasswordPersonalTextBox.Location = New System.Drawing.Point(82, 32)
        Me.uxAuthenticationPasswordPersonalTextBox.Name = "uxAuthenticationPasswordPersonalTextBox"
        Me.uxAuthenticationPasswordPersonalTextBox.NullText = "Enter Password"
        Me.uxAuthenticationPasswordPersonalTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxAuthenticationPasswordPersonalTextBox.ShowClearButton = True
        Me.uxAuthenticationPasswordPersonalTextBox.ShowNullText = True
        Me.uxAuthenticationPasswordPersonalTextBox.Size = New System.Drawing.Size(209, 23)
        Me.uxAuthenticationPasswordPersonalTextBox.TabIndex = 67
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(13, 33)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(67, 21)
        Me.RadLabel6.TabIndex = 43
        Me.RadLabel6.Text = "Password:"
        Me.RadLabel6.TextWrap = False
        '
        'uxAuthenticationUserPersonalTextBox
        '
        Me.uxAuthenticationUserPersonalTextBox.AcceptsReturn = True
        Me.uxAuthenticationUserPersonalTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAuthenticationUserPersonalTextBox.Location = New System.Drawing.Point(82, 8)
        Me.uxAuthenticationUserPersonalTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAuthenticationUserPersonalTextBox.Name = "uxAuthenticationUserPersonalTextBox"
        Me.uxAuthenticationUserPersonalTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAuthenticationUserPersonalTextBox.Size = New System.Drawing.Size(209, 23)
        Me.uxAuthenticationUserPersonalTextBox.TabIndex = 6
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(3, 8)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel5.TabIndex = 41
        Me.RadLabel5.Text = "User Name:"
        Me.RadLabel5.TextWrap = False
        '
        'uxEmailCompanyTextBox
        '
        Me.uxEmailCompanyTextBox.AcceptsReturn = True
        Me.uxEmailCompanyTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailCompanyTextBox.Location = New System.Drawing.Point(119, 221)
        Me.uxEmailCompanyTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEmailCompanyTextBox.Name = "uxEmailCompanyTextBox"
        Me.uxEmailCompanyTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxEmailCompanyTextBox.Size = New System.Drawing.Size(299, 23)
        Me.uxEmailCompanyTextBox.TabIndex = 8
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(16, 224)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(104, 21)
        Me.RadLabel7.TabIndex = 42
        Me.RadLabel7.Text = "Company Email:"
        Me.RadLabel7.TextWrap = False
        '
        'uxTestButton
        '
        Me.uxTestButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTestButton.Location = New System.Drawing.Point(480, 237)
        Me.uxTestButton.Name = "uxTestButton"
        Me.uxTestButton.Size = New System.Drawing.Size(181, 30)
        Me.uxTestButton.TabIndex = 19
        Me.uxTestButton.TabStop = False
        Me.uxTestButton.Text = "Test"
        '
        'uxSaveButton
        '
        Me.uxSaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSaveButton.Location = New System.Drawing.Point(560, 337)
        Me.uxSaveButton.Name = "uxSaveButton"
        Me.uxSaveButton.Size = New System.Drawing.Size(98, 30)
        Me.uxSaveButton.TabIndex = 20
        Me.uxSaveButton.Text = "Save"
        '
        'uxAutoBccCheckBox
        '
        Me.uxAutoBccCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAutoBccCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAutoBccCheckBox.Location = New System.Drawing.Point(483, 56)
        Me.uxAutoBccCheckBox.Name = "uxAutoBccCheckBox"
        Me.uxAutoBccCheckBox.Size = New System.Drawing.Size(115, 21)
        Me.uxAutoBccCheckBox.TabIndex = 16
        Me.uxAutoBccCheckBox.Text = "Auto Bcc Myself"
        '
        'uxReturnReceiptCheckBox
        '
        Me.uxReturnReceiptCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxReturnReceiptCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxReturnReceiptCheckBox.Location = New System.Drawing.Point(483, 35)
        Me.uxReturnReceiptCheckBox.Name = "uxReturnReceiptCheckBox"
        Me.uxReturnReceiptCheckBox.Size = New System.Drawing.Size(149, 21)
        Me.uxReturnReceiptCheckBox.TabIndex = 15
        Me.uxReturnReceiptCheckBox.Text = "Request Read Receipt"
        '
        'txt1
        '
        Me.txt1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txt1.HideSelection = False
        Me.txt1.Location = New System.Drawing.Point(13, 472)
        Me.txt1.Name = "txt1"
        Me.txt1.Size = New System.Drawing.Size(745, 197)
        Me.txt1.TabIndex = 14
        Me.txt1.UserNames = Nothing
        Me.txt1.ViewMode = CType(1024, TXTextControl.ViewMode)
        '
        'CommandBar
        '
        Me.CommandBar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CommandBar.Location = New System.Drawing.Point(12, 436)
        Me.CommandBar.Name = "CommandBar"
        '
        '
        '
        Me.CommandBar.RootElement.ControlBounds = New System.Drawing.Rectangle(12, 436, 25, 25)
        Me.CommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.FormattingRow})
        Me.CommandBar.Size = New System.Drawing.Size(600, 30)
        Me.CommandBar.TabIndex = 48
        '
        'FormattingRow
        '
        Me.FormattingRow.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FormattingRow.MinSize = New System.Drawing.Size(25, 25)
        Me.FormattingRow.Name = "FormattingRow"
        Me.FormattingRow.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement2})
        Me.FormattingRow.Text = ""
        Me.FormattingRow.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FormattingRow.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.CommandBarStripElement2.AutoToolTip = True
        Me.CommandBarStripElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement2"
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.FontNameDropDown, Me.FontSizeDropDown, Me.FontLargerButton, Me.FontSmallerButton, Me.CommandBarSeparator17, Me.BoldToggleButton, Me.ItalicToggleButton, Me.UnderlineToggleButton, Me.StrikeThruToggleButton, Me.CommandBarSeparator1, Me.FontColorDialogButton, Me.CommandBarSeparator19, Me.FontBackColorDialogButton, Me.CommandBarSeparator2, Me.AlignLeftToggleButton, Me.AlignCenterToggleButton, Me.AlignRightToggleButton, Me.AlignJustifyToggleButton, Me.CommandBarSeparator3, Me.ImageButton})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement2"
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.UseCompatibleTextRendering = False
        CType(Me.CommandBarStripElement2.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        CType(Me.CommandBarStripElement2.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'FontNameDropDown
        '
        Me.FontNameDropDown.Alignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.FontNameDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FontNameDropDown.AutoSize = False
        Me.FontNameDropDown.Bounds = New System.Drawing.Rectangle(0, 0, 180, 22)
        Me.FontNameDropDown.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontNameDropDown.DisplayName = "CommandBarDropDownList1"
        Me.FontNameDropDown.DropDownAnimationEnabled = True
        Me.FontNameDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontNameDropDown.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FontNameDropDown.MinSize = New System.Drawing.Size(120, 22)
        Me.FontNameDropDown.Name = "FontNameDropDown"
        Me.FontNameDropDown.Text = "Font Names"
        Me.FontNameDropDown.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontNameDropDown.UseCompatibleTextRendering = False
        '
        'FontSizeDropDown
        '
        Me.FontSizeDropDown.AccessibleDescription = "Font Sizes"
        Me.FontSizeDropDown.AccessibleName = "Font Sizes"
        Me.FontSizeDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FontSizeDropDown.AutoSize = False
        Me.FontSizeDropDown.Bounds = New System.Drawing.Rectangle(0, 0, 50, 22)
        Me.FontSizeDropDown.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSizeDropDown.DisplayName = "CommandBarDropDownList1"
        Me.FontSizeDropDown.DropDownAnimationEnabled = True
        Me.FontSizeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Text = "8"
        RadListDataItem2.Text = "9"
        RadListDataItem3.Text = "10"
        RadListDataItem4.Text = "11"
        RadListDataItem5.Text = "12"
        RadListDataItem6.Text = "14"
        RadListDataItem7.Text = "16"
        RadListDataItem8.Text = "18"
        RadListDataItem9.Text = "20"
        RadListDataItem10.Text = "22"
        RadListDataItem11.Text = "24"
        RadListDataItem12.Text = "26"
        RadListDataItem13.Text = "28"
        RadListDataItem14.Text = "36"
        RadListDataItem15.Text = "48"
        RadListDataItem16.Text = "72"
        Me.FontSizeDropDown.Items.Add(RadListDataItem1)
        Me.FontSizeDropDown.Items.Add(RadListDataItem2)
        Me.FontSizeDropDown.Items.Add(RadListDataItem3)
        Me.FontSizeDropDown.Items.Add(RadListDataItem4)
        Me.FontSizeDropDown.Items.Add(RadListDataItem5)
        Me.FontSizeDropDown.Items.Add(RadListDataItem6)
        Me.FontSizeDropDown.Items.Add(RadListDataItem7)
        Me.FontSizeDropDown.Items.Add(RadListDataItem8)
        Me.FontSizeDropDown.Items.Add(RadListDataItem9)
        Me.FontSizeDropDown.Items.Add(RadListDataItem10)
        Me.FontSizeDropDown.Items.Add(RadListDataItem11)
        Me.FontSizeDropDown.Items.Add(RadListDataItem12)
        Me.FontSizeDropDown.Items.Add(RadListDataItem13)
        Me.FontSizeDropDown.Items.Add(RadListDataItem14)
        Me.FontSizeDropDown.Items.Add(RadListDataItem15)
        Me.FontSizeDropDown.Items.Add(RadListDataItem16)
        Me.FontSizeDropDown.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FontSizeDropDown.MinSize = New System.Drawing.Size(50, 22)
        Me.FontSizeDropDown.Name = "FontSizeDropDown"
        Me.FontSizeDropDown.Text = ""
        Me.FontSizeDropDown.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSizeDropDown.UseCompatibleTextRendering = False
        '
        'FontLargerButton
        '
        Me.FontLargerButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontLargerButton.DisplayName = "CommandBarButton2"
        Me.FontLargerButton.Image = My.Resources.Resources.font_increasesize16
        Me.FontLargerButton.Name = "FontLargerButton"
        Me.FontLargerButton.Text = "Font Dialog"
        Me.FontLargerButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontLargerButton.UseCompatibleTextRendering = False
        '
        'FontSmallerButton
        '
        Me.FontSmallerButton.DisplayName = "CommandBarButton1"
        Me.FontSmallerButton.Image = My.Resources.Resources.font_decreasesize16
        Me.FontSmallerButton.Name = "FontSmallerButton"
        Me.FontSmallerButton.Text = "CommandBarButton1"
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.AccessibleDescription = "CommandBarSeparator17"
        Me.CommandBarSeparator17.AccessibleName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator17.UseCompatibleTextRendering = False
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'BoldToggleButton
        '
        Me.BoldToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.BoldToggleButton.DisplayName = "CommandBarToggleButton2"
        Me.BoldToggleButton.Image = My.Resources.Resources.bold161
        Me.BoldToggleButton.Name = "BoldToggleButton"
        Me.BoldToggleButton.Text = "Bold"
        Me.BoldToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.BoldToggleButton.UseCompatibleTextRendering = False
        '
        'ItalicToggleButton
        '
        Me.ItalicToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.DisplayName = "CommandBarToggleButton2"
        Me.ItalicToggleButton.Image = My.Resources.Resources.italic161
        Me.ItalicToggleButton.Name = "ItalicToggleButton"
        Me.ItalicToggleButton.Text = "Italic"
        Me.ItalicToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.UseCompatibleTextRendering = False
        '
        'UnderlineToggleButton
        '
        Me.UnderlineToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.UnderlineToggleButton.Image = My.Resources.Resources.underline161
        Me.UnderlineToggleButton.Name = "UnderlineToggleButton"
        Me.UnderlineToggleButton.Text = "CommandBarToggleButton1"
        Me.UnderlineToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.UseCompatibleTextRendering = False
        '
        'StrikeThruToggleButton
        '
        Me.StrikeThruToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.StrikeThruToggleButton.Image = My.Resources.Resources.Strikethrough2222
        Me.StrikeThruToggleButton.Name = "StrikeThruToggleButton"
        Me.StrikeThruToggleButton.Text = "Strikethru"
        Me.StrikeThruToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'FontColorDialogButton
        '
        Me.FontColorDialogButton.AccessibleDescription = "Font Color Dialog"
        Me.FontColorDialogButton.AccessibleName = "Font Color Dialog"
        Me.FontColorDialogButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.FontColorDialogButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.FontColorDialogButton.BackColor3 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.FontColorDialogButton.BackColor4 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.FontColorDialogButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontColorDialogButton.DisplayName = "CommandBarButton2"
        Me.FontColorDialogButton.DrawBackgroundImage = True
        Me.FontColorDialogButton.DrawBorder = True
        Me.FontColorDialogButton.DrawFill = True
        Me.FontColorDialogButton.DrawImage = True
        Me.FontColorDialogButton.DrawText = False
        Me.FontColorDialogButton.EnableElementShadow = False
        Me.FontColorDialogButton.EnableImageTransparency = True
        Me.FontColorDialogButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontColorDialogButton.Image = My.Resources.Resources.fontcolor161
        Me.FontColorDialogButton.ImageOpacity = 1.0R
        Me.FontColorDialogButton.ImageTransparentColor = System.Drawing.Color.White
        Me.FontColorDialogButton.Name = "FontColorDialogButton"
        Me.FontColorDialogButton.ShouldPaint = True
        Me.FontColorDialogButton.Text = "Font Color"
        Me.FontColorDialogButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FontColorDialogButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontColorDialogButton.UseCompatibleTextRendering = False
        Me.FontColorDialogButton.UseDefaultDisabledPaint = True
        Me.FontColorDialogButton.UseSystemSkin = CType(4, Telerik.WinControls.UseSystemSkinMode)
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.AccessibleDescription = "CommandBarSeparator19"
        Me.CommandBarSeparator19.AccessibleName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator19.UseCompatibleTextRendering = False
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'FontBackColorDialogButton
        '
        Me.FontBackColorDialogButton.DisplayName = "CommandBarButton1"
        Me.FontBackColorDialogButton.DrawText = False
        Me.FontBackColorDialogButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontBackColorDialogButton.Image = My.Resources.Resources.highlight161
        Me.FontBackColorDialogButton.Name = "FontBackColorDialogButton"
        Me.FontBackColorDialogButton.Text = "Back Color"
        Me.FontBackColorDialogButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'AlignLeftToggleButton
        '
        Me.AlignLeftToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignLeftToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignLeftToggleButton.Image = CType(resources.GetObject("AlignLeftToggleButton.Image"), System.Drawing.Image)
        Me.AlignLeftToggleButton.Name = "AlignLeftToggleButton"
        Me.AlignLeftToggleButton.Text = "Align Left"
        Me.AlignLeftToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignLeftToggleButton.UseCompatibleTextRendering = False
        '
        'AlignCenterToggleButton
        '
        Me.AlignCenterToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignCenterToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignCenterToggleButton.Image = CType(resources.GetObject("AlignCenterToggleButton.Image"), System.Drawing.Image)
        Me.AlignCenterToggleButton.Name = "AlignCenterToggleButton"
        Me.AlignCenterToggleButton.Text = "Align Center"
        Me.AlignCenterToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignCenterToggleButton.UseCompatibleTextRendering = False
        '
        'AlignRightToggleButton
        '
        Me.AlignRightToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignRightToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignRightToggleButton.Image = CType(resources.GetObject("AlignRightToggleButton.Image"), System.Drawing.Image)
        Me.AlignRightToggleButton.Name = "AlignRightToggleButton"
        Me.AlignRightToggleButton.Text = "Align Right"
        Me.AlignRightToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignRightToggleButton.UseCompatibleTextRendering = False
        '
        'AlignJustifyToggleButton
        '
        Me.AlignJustifyToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignJustifyToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignJustifyToggleButton.Image = CType(resources.GetObject("AlignJustifyToggleButton.Image"), System.Drawing.Image)
        Me.AlignJustifyToggleButton.Name = "AlignJustifyToggleButton"
        Me.AlignJustifyToggleButton.Text = "Align Justify"
        Me.AlignJustifyToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignJustifyToggleButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'ImageButton
        '
        Me.ImageButton.DisplayName = "CommandBarButton1"
        Me.ImageButton.Image = My.Resources.Resources.InsertImage1
        Me.ImageButton.Name = "ImageButton"
        Me.ImageButton.Text = "CommandBarButton1"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxAuthenticationPasswordCompanyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxAuthenticationUserCompanyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.HeaderText = ""
        Me.RadGroupBox2.Location = New System.Drawing.Point(119, 274)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 67)
        Me.RadGroupBox2.TabIndex = 49
        '
        'uxAuthenticationPasswordCompanyTextBox
        '
        Me.uxAuthenticationPasswordCompanyTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAuthenticationPasswordCompanyTextBox.Location = New System.Drawing.Point(82, 39)
        Me.uxAuthenticationPasswordCompanyTextBox.Name = "uxAuthenticationPasswordCompanyTextBox"
        Me.uxAuthenticationPasswordCompanyTextBox.NullText = "Enter Password"
        Me.uxAuthenticationPasswordCompanyTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxAuthenticationPasswordCompanyTextBox.ShowClearButton = True
        Me.uxAuthenticationPasswordCompanyTextBox.ShowNullText = True
        Me.uxAuthenticationPasswordCompanyTextBox.Size = New System.Drawing.Size(209, 23)
        Me.uxAuthenticationPasswordCompanyTextBox.TabIndex = 66
        '
        'uxAuthenticationUserCompanyTextBox
        '
        Me.uxAuthenticationUserCompanyTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAuthenticationUserCompanyTextBox.Location = New System.Drawing.Point(82, 15)
        Me.uxAuthenticationUserCompanyTextBox.Name = "uxAuthenticationUserCompanyTextBox"
        Me.uxAuthenticationUserCompanyTextBox.Size = New System.Drawing.Size(209, 23)
        Me.uxAuthenticationUserCompanyTextBox.TabIndex = 10
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(13, 40)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(65, 21)
        Me.RadLabel9.TabIndex = 51
        Me.RadLabel9.Text = "Password:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(3, 15)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel8.TabIndex = 51
        Me.RadLabel8.Text = "User Name:"
        '
        'uxAuthenticationCompanyCheckBox
        '
        Me.uxAuthenticationCompanyCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAuthenticationCompanyCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAuthenticationCompanyCheckBox.Location = New System.Drawing.Point(124, 255)
        Me.uxAuthenticationCompanyCheckBox.Name = "uxAuthenticationCompanyCheckBox"
        Me.uxAuthenticationCompanyCheckBox.Size = New System.Drawing.Size(133, 21)
        Me.uxAuthenticationCompanyCheckBox.TabIndex = 9
        Me.uxAuthenticationCompanyCheckBox.Text = "Use Authentication"
        '
        'uxEncryptionDropDown
        '
        Me.uxEncryptionDropDown.DropDownAnimationEnabled = True
        Me.uxEncryptionDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxEncryptionDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEncryptionDropDown.Location = New System.Drawing.Point(546, 7)
        Me.uxEncryptionDropDown.Name = "uxEncryptionDropDown"
        Me.uxEncryptionDropDown.Size = New System.Drawing.Size(125, 23)
        Me.uxEncryptionDropDown.TabIndex = 2
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(473, 7)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel10.TabIndex = 51
        Me.RadLabel10.Text = "Encryption:"
        Me.RadLabel10.TextWrap = False
        '
        'uxTimeoutSpinButton
        '
        Me.uxTimeoutSpinButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTimeoutSpinButton.Location = New System.Drawing.Point(573, 186)
        Me.uxTimeoutSpinButton.Maximum = New Decimal(New Integer() {120, 0, 0, 0})
        Me.uxTimeoutSpinButton.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.uxTimeoutSpinButton.Name = "uxTimeoutSpinButton"
        Me.uxTimeoutSpinButton.NullableValue = New Decimal(New Integer() {20, 0, 0, 0})
        Me.uxTimeoutSpinButton.Size = New System.Drawing.Size(60, 23)
        Me.uxTimeoutSpinButton.TabIndex = 19
        Me.uxTimeoutSpinButton.TabStop = False
        Me.uxTimeoutSpinButton.TextAlignment = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxTimeoutSpinButton.Value = New Decimal(New Integer() {20, 0, 0, 0})
        CType(Me.uxTimeoutSpinButton.GetChildAt(0).GetChildAt(2).GetChildAt(0), Telerik.WinControls.UI.RadTextBoxItem).Text = "20"
        CType(Me.uxTimeoutSpinButton.GetChildAt(0).GetChildAt(2).GetChildAt(0), Telerik.WinControls.UI.RadTextBoxItem).Padding = New System.Windows.Forms.Padding(0, 0, 6, 0)
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(480, 188)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(91, 21)
        Me.RadLabel11.TabIndex = 43
        Me.RadLabel11.Text = "Timeout (sec):"
        Me.RadLabel11.TextWrap = False
        '
        'uxAutoSaveEmails
        '
        Me.uxAutoSaveEmails.BackColor = System.Drawing.Color.Transparent
        Me.uxAutoSaveEmails.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAutoSaveEmails.Location = New System.Drawing.Point(483, 77)
        Me.uxAutoSaveEmails.Name = "uxAutoSaveEmails"
        Me.uxAutoSaveEmails.Size = New System.Drawing.Size(108, 21)
        Me.uxAutoSaveEmails.TabIndex = 17
        Me.uxAutoSaveEmails.Text = "Save All Emails"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancelButton.Location = New System.Drawing.Point(665, 337)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(98, 30)
        Me.uxCancelButton.TabIndex = 21
        Me.uxCancelButton.Text = "Cancel"
        '
        'uxSignatureRadioButton
        '
        Me.uxSignatureRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxSignatureRadioButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSignatureRadioButton.Location = New System.Drawing.Point(97, 411)
        Me.uxSignatureRadioButton.Name = "uxSignatureRadioButton"
        Me.uxSignatureRadioButton.Size = New System.Drawing.Size(77, 21)
        Me.uxSignatureRadioButton.TabIndex = 12
        Me.uxSignatureRadioButton.TabStop = False
        Me.uxSignatureRadioButton.Text = "Signature"
        '
        'uxConfidentialityRadioButton
        '
        Me.uxConfidentialityRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxConfidentialityRadioButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxConfidentialityRadioButton.Location = New System.Drawing.Point(217, 411)
        Me.uxConfidentialityRadioButton.Name = "uxConfidentialityRadioButton"
        Me.uxConfidentialityRadioButton.Size = New System.Drawing.Size(171, 21)
        Me.uxConfidentialityRadioButton.TabIndex = 13
        Me.uxConfidentialityRadioButton.TabStop = False
        Me.uxConfidentialityRadioButton.Text = "Confidentiality Statement"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(575, 211)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel12.TabIndex = 52
        Me.RadLabel12.Text = "20 - 120"
        '
        'uxIncludePropertyInSubject
        '
        Me.uxIncludePropertyInSubject.BackColor = System.Drawing.Color.Transparent
        Me.uxIncludePropertyInSubject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIncludePropertyInSubject.Location = New System.Drawing.Point(483, 98)
        Me.uxIncludePropertyInSubject.Name = "uxIncludePropertyInSubject"
        Me.uxIncludePropertyInSubject.Size = New System.Drawing.Size(180, 21)
        Me.uxIncludePropertyInSubject.TabIndex = 18
        Me.uxIncludePropertyInSubject.Text = "Include Property in Subject"
        '
        'uxFontNames
        '
        Me.uxFontNames.DropDownAnimationEnabled = True
        Me.uxFontNames.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFontNames.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFontNames.Location = New System.Drawing.Point(119, 347)
        Me.uxFontNames.Name = "uxFontNames"
        Me.uxFontNames.Size = New System.Drawing.Size(223, 23)
        Me.uxFontNames.TabIndex = 53
        '
        'uxFontSizes
        '
        Me.uxFontSizes.DropDownAnimationEnabled = True
        Me.uxFontSizes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFontSizes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFontSizes.Location = New System.Drawing.Point(354, 346)
        Me.uxFontSizes.Name = "uxFontSizes"
        Me.uxFontSizes.Size = New System.Drawing.Size(70, 23)
        Me.uxFontSizes.TabIndex = 54
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(13, 348)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(108, 21)
        Me.RadLabel13.TabIndex = 55
        Me.RadLabel13.Text = "Email Body Font:"
        Me.RadLabel13.TextWrap = False
        '
        'txtSecureTriggerWord
        '
        Me.txtSecureTriggerWord.AcceptsReturn = True
        Me.txtSecureTriggerWord.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSecureTriggerWord.Location = New System.Drawing.Point(148, 377)
        Me.txtSecureTriggerWord.Margin = New System.Windows.Forms.Padding(1)
        Me.txtSecureTriggerWord.Name = "txtSecureTriggerWord"
        Me.txtSecureTriggerWord.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSecureTriggerWord.Size = New System.Drawing.Size(157, 23)
        Me.txtSecureTriggerWord.TabIndex = 56
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(15, 377)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(134, 21)
        Me.RadLabel14.TabIndex = 57
        Me.RadLabel14.Text = "Secure Email Trigger:"
        Me.RadLabel14.TextWrap = False
        '
        'uxIncludeBuyerLastNameInSubject
        '
        Me.uxIncludeBuyerLastNameInSubject.BackColor = System.Drawing.Color.Transparent
        Me.uxIncludeBuyerLastNameInSubject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIncludeBuyerLastNameInSubject.Location = New System.Drawing.Point(483, 118)
        Me.uxIncludeBuyerLastNameInSubject.Name = "uxIncludeBuyerLastNameInSubject"
        Me.uxIncludeBuyerLastNameInSubject.Size = New System.Drawing.Size(229, 21)
        Me.uxIncludeBuyerLastNameInSubject.TabIndex = 59
        Me.uxIncludeBuyerLastNameInSubject.Text = "Include Buyer Last Name in Subject"
        '
        'uxIncludeDateAndTimeStampInSubject
        '
        Me.uxIncludeDateAndTimeStampInSubject.BackColor = System.Drawing.Color.Transparent
        Me.uxIncludeDateAndTimeStampInSubject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIncludeDateAndTimeStampInSubject.Location = New System.Drawing.Point(482, 139)
        Me.uxIncludeDateAndTimeStampInSubject.Name = "uxIncludeDateAndTimeStampInSubject"
        Me.uxIncludeDateAndTimeStampInSubject.Size = New System.Drawing.Size(257, 21)
        Me.uxIncludeDateAndTimeStampInSubject.TabIndex = 60
        Me.uxIncludeDateAndTimeStampInSubject.Text = "Include Date and Time Stamp in Subject"
        '
        'uxUseSMTP
        '
        Me.uxUseSMTP.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxUseSMTP.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxUseSMTP.Location = New System.Drawing.Point(7, 6)
        Me.uxUseSMTP.Name = "uxUseSMTP"
        Me.uxUseSMTP.Size = New System.Drawing.Size(83, 22)
        Me.uxUseSMTP.TabIndex = 61
        Me.uxUseSMTP.Text = "Use SMTP"
        Me.uxUseSMTP.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uxModernAuth
        '
        Me.uxModernAuth.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxModernAuth.Location = New System.Drawing.Point(110, 6)
        Me.uxModernAuth.Name = "uxModernAuth"
        Me.uxModernAuth.Size = New System.Drawing.Size(166, 22)
        Me.uxModernAuth.TabIndex = 62
        Me.uxModernAuth.TabStop = False
        Me.uxModernAuth.Text = "Modern Authentication"
        '
        'uxSMTPGB
        '
        Me.uxSMTPGB.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxSMTPGB.Controls.Add(Me.uxAuthenticationPersonalCheckBox)
        Me.uxSMTPGB.Controls.Add(Me.RadGroupBox1)
        Me.uxSMTPGB.HeaderText = ""
        Me.uxSMTPGB.Location = New System.Drawing.Point(16, 122)
        Me.uxSMTPGB.Name = "uxSMTPGB"
        Me.uxSMTPGB.Size = New System.Drawing.Size(451, 87)
        Me.uxSMTPGB.TabIndex = 63
        CType(Me.uxSMTPGB.GetChildAt(0).GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxAuthenticationPersonalCheckBox
        '
        Me.uxAuthenticationPersonalCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxAuthenticationPersonalCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAuthenticationPersonalCheckBox.Location = New System.Drawing.Point(116, -2)
        Me.uxAuthenticationPersonalCheckBox.Name = "uxAuthenticationPersonalCheckBox"
        Me.uxAuthenticationPersonalCheckBox.Size = New System.Drawing.Size(133, 21)
        Me.uxAuthenticationPersonalCheckBox.TabIndex = 58
        Me.uxAuthenticationPersonalCheckBox.Text = "Use Authentication"
        '
        'uxOAuthGB
        '
        Me.uxOAuthGB.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOAuthGB.Controls.Add(Me.RadLabel16)
        Me.uxOAuthGB.Controls.Add(Me.RadLabel15)
        Me.uxOAuthGB.Controls.Add(Me.uxModAuthPort)
        Me.uxOAuthGB.Controls.Add(Me.uxModAuthType)
        Me.uxOAuthGB.Controls.Add(Me.lblOAuthExpiry)
        Me.uxOAuthGB.Controls.Add(Me.btnOAuthAuthorize)
        Me.uxOAuthGB.HeaderText = ""
        Me.uxOAuthGB.Location = New System.Drawing.Point(70, 121)
        Me.uxOAuthGB.Name = "uxOAuthGB"
        Me.uxOAuthGB.Size = New System.Drawing.Size(365, 96)
        Me.uxOAuthGB.TabIndex = 64
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(280, 14)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(35, 21)
        Me.RadLabel16.TabIndex = 35
        Me.RadLabel16.Text = "Port:"
        Me.RadLabel16.TextWrap = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(5, 15)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(60, 21)
        Me.RadLabel15.TabIndex = 34
        Me.RadLabel15.Text = "Provider:"
        Me.RadLabel15.TextWrap = False
        '
        'uxModAuthPort
        '
        Me.uxModAuthPort.AcceptsReturn = True
        Me.uxModAuthPort.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxModAuthPort.Location = New System.Drawing.Point(315, 11)
        Me.uxModAuthPort.Margin = New System.Windows.Forms.Padding(1)
        Me.uxModAuthPort.Name = "uxModAuthPort"
        Me.uxModAuthPort.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxModAuthPort.Size = New System.Drawing.Size(40, 23)
        Me.uxModAuthPort.TabIndex = 4
        '
        'uxModAuthType
        '
        Me.uxModAuthType.DropDownAnimationEnabled = True
        Me.uxModAuthType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxModAuthType.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxModAuthType.Location = New System.Drawing.Point(66, 12)
        Me.uxModAuthType.Name = "uxModAuthType"
        Me.uxModAuthType.Size = New System.Drawing.Size(209, 23)
        Me.uxModAuthType.TabIndex = 3
        '
        'lblOAuthExpiry
        '
        Me.lblOAuthExpiry.Location = New System.Drawing.Point(69, 40)
        Me.lblOAuthExpiry.Name = "lblOAuthExpiry"
        Me.lblOAuthExpiry.Size = New System.Drawing.Size(2, 2)
        Me.lblOAuthExpiry.TabIndex = 1
        '
        'btnOAuthAuthorize
        '
        Me.btnOAuthAuthorize.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnOAuthAuthorize.Location = New System.Drawing.Point(122, 61)
        Me.btnOAuthAuthorize.Name = "btnOAuthAuthorize"
        Me.btnOAuthAuthorize.Size = New System.Drawing.Size(95, 30)
        Me.btnOAuthAuthorize.TabIndex = 0
        Me.btnOAuthAuthorize.Tag = "1"
        Me.btnOAuthAuthorize.Text = "Authorize"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxUseSMTP)
        Me.RadPanel1.Controls.Add(Me.uxModernAuth)
        Me.RadPanel1.Location = New System.Drawing.Point(104, 88)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(288, 32)
        Me.RadPanel1.TabIndex = 65
        '
        'uxAutoEmailsCreds
        '
        Me.uxAutoEmailsCreds.BackColor = System.Drawing.Color.Transparent
        Me.uxAutoEmailsCreds.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAutoEmailsCreds.Location = New System.Drawing.Point(483, 161)
        Me.uxAutoEmailsCreds.Name = "uxAutoEmailsCreds"
        Me.uxAutoEmailsCreds.Size = New System.Drawing.Size(285, 21)
        Me.uxAutoEmailsCreds.TabIndex = 61
        Me.uxAutoEmailsCreds.Text = "Send Auto Emails using company credentials"
        '
        'EmailConfiguration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(776, 679)
        Me.Controls.Add(Me.uxAutoEmailsCreds)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.uxEmailCompanyTextBox)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.uxSMTPGB)
        Me.Controls.Add(Me.uxAuthenticationCompanyCheckBox)
        Me.Controls.Add(Me.uxIncludeDateAndTimeStampInSubject)
        Me.Controls.Add(Me.txtSecureTriggerWord)
        Me.Controls.Add(Me.uxIncludeBuyerLastNameInSubject)
        Me.Controls.Add(Me.uxFontSizes)
        Me.Controls.Add(Me.uxEncryptionDropDown)
        Me.Controls.Add(Me.RadLabel14)
        Me.Controls.Add(Me.uxIncludePropertyInSubject)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.uxFontNames)
        Me.Controls.Add(Me.uxConfidentialityRadioButton)
        Me.Controls.Add(Me.uxSignatureRadioButton)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxAutoSaveEmails)
        Me.Controls.Add(Me.RadLabel11)
        Me.Controls.Add(Me.uxTimeoutSpinButton)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.CommandBar)
        Me.Controls.Add(Me.txt1)
        Me.Controls.Add(Me.uxReturnReceiptCheckBox)
        Me.Controls.Add(Me.uxAutoBccCheckBox)
        Me.Controls.Add(Me.uxSaveButton)
        Me.Controls.Add(Me.uxTestButton)
        Me.Controls.Add(Me.uxEmailPersonalTextBox)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxFriendlyNameTextBox)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxSmtpPortTextBox)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxSmtpServerTextBox)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxOAuthGB)
        Me.Controls.Add(Me.RadPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "EmailConfiguration"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email Configuration"
        CType(Me.uxSmtpServerTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSmtpPortTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFriendlyNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailPersonalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxAuthenticationPasswordPersonalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAuthenticationUserPersonalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailCompanyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTestButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAutoBccCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReturnReceiptCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxAuthenticationPasswordCompanyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAuthenticationUserCompanyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAuthenticationCompanyCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEncryptionDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTimeoutSpinButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAutoSaveEmails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSignatureRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxConfidentialityRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIncludePropertyInSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFontNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFontSizes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSecureTriggerWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIncludeBuyerLastNameInSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIncludeDateAndTimeStampInSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUseSMTP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxModernAuth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSMTPGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSMTPGB.ResumeLayout(False)
        Me.uxSMTPGB.PerformLayout()
        CType(Me.uxAuthenticationPersonalCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOAuthGB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOAuthGB.ResumeLayout(False)
        Me.uxOAuthGB.PerformLayout()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxModAuthPort, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxModAuthType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOAuthExpiry, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOAuthAuthorize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxAutoEmailsCreds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
