<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetLinkCredentials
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
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxChangePasswordPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxNewPasswordPictureBox = New System.Windows.Forms.PictureBox()
        Me.uxPasswordConfirmTextBox = New Telerik.WinControls.UI.RadButtonTextBox()
        Me.uxChangePasswordButton = New Telerik.WinControls.UI.RadButton()
        Me.uxPasswordNewTextBox = New Telerik.WinControls.UI.RadButtonTextBox()
        Me.uxConfirmPasswordPictureBox = New System.Windows.Forms.PictureBox()
        Me.uxPasswordConfirmLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPasswordNewLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSpacesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLengthLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSpecialLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLowerLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUpperLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxButtonsPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxLoginButton = New Telerik.WinControls.UI.RadButton()
        Me.uxResetPasswordLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCredentialsPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxPasswordTextBox = New Telerik.WinControls.UI.RadButtonTextBox()
        Me.uxDescriptionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUserNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUserNameLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInitialPanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCreateAccount = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLastNameTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxFirstNameTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxUserEmailTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxChangePasswordPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxChangePasswordPanel.SuspendLayout()
        CType(Me.uxNewPasswordPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordConfirmTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxChangePasswordButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordNewTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxConfirmPasswordPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordConfirmLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordNewLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSpacesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLengthLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSpecialLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLowerLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpperLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxButtonsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxButtonsPanel.SuspendLayout()
        CType(Me.uxLoginButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxResetPasswordLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCredentialsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCredentialsPanel.SuspendLayout()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInitialPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxInitialPanel.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCreateAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxChangePasswordPanel)
        Me.RadPanel1.Controls.Add(Me.uxButtonsPanel)
        Me.RadPanel1.Controls.Add(Me.uxCredentialsPanel)
        Me.RadPanel1.Controls.Add(Me.uxInitialPanel)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(412, 412)
        Me.RadPanel1.TabIndex = 11
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxChangePasswordPanel
        '
        Me.uxChangePasswordPanel.Controls.Add(Me.uxNewPasswordPictureBox)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxPasswordConfirmTextBox)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxChangePasswordButton)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxPasswordNewTextBox)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxConfirmPasswordPictureBox)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxPasswordConfirmLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxPasswordNewLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxSpacesLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxLengthLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxSpecialLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxLowerLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxUpperLabel)
        Me.uxChangePasswordPanel.Controls.Add(Me.uxNumberLabel)
        Me.uxChangePasswordPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxChangePasswordPanel.Location = New System.Drawing.Point(0, 243)
        Me.uxChangePasswordPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxChangePasswordPanel.Name = "uxChangePasswordPanel"
        Me.uxChangePasswordPanel.Size = New System.Drawing.Size(412, 125)
        Me.uxChangePasswordPanel.TabIndex = 14
        Me.uxChangePasswordPanel.Visible = False
        CType(Me.uxChangePasswordPanel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxNewPasswordPictureBox
        '
        Me.uxNewPasswordPictureBox.Location = New System.Drawing.Point(382, 3)
        Me.uxNewPasswordPictureBox.Name = "uxNewPasswordPictureBox"
        Me.uxNewPasswordPictureBox.Size = New System.Drawing.Size(23, 23)
        Me.uxNewPasswordPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.uxNewPasswordPictureBox.TabIndex = 13
        Me.uxNewPasswordPictureBox.TabStop = False
        '
        'uxPasswordConfirmTextBox
        '
        Me.uxPasswordConfirmTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordConfirmTextBox.Location = New System.Drawing.Point(128, 26)
        Me.uxPasswordConfirmTextBox.Name = "uxPasswordConfirmTextBox"
        Me.uxPasswordConfirmTextBox.NullText = "Confirm Password"
        Me.uxPasswordConfirmTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxPasswordConfirmTextBox.ShowClearButton = True
        Me.uxPasswordConfirmTextBox.ShowNullText = True
        Me.uxPasswordConfirmTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxPasswordConfirmTextBox.TabIndex = 12
        '
        'uxChangePasswordButton
        '
        Me.uxChangePasswordButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxChangePasswordButton.Location = New System.Drawing.Point(268, 51)
        Me.uxChangePasswordButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxChangePasswordButton.Name = "uxChangePasswordButton"
        Me.uxChangePasswordButton.Size = New System.Drawing.Size(114, 25)
        Me.uxChangePasswordButton.TabIndex = 8
        Me.uxChangePasswordButton.Text = "Save && Login"
        '
        'uxPasswordNewTextBox
        '
        Me.uxPasswordNewTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordNewTextBox.Location = New System.Drawing.Point(128, 1)
        Me.uxPasswordNewTextBox.Name = "uxPasswordNewTextBox"
        Me.uxPasswordNewTextBox.NullText = "New Password"
        Me.uxPasswordNewTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxPasswordNewTextBox.ShowClearButton = True
        Me.uxPasswordNewTextBox.ShowNullText = True
        Me.uxPasswordNewTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxPasswordNewTextBox.TabIndex = 11
        '
        'uxConfirmPasswordPictureBox
        '
        Me.uxConfirmPasswordPictureBox.Location = New System.Drawing.Point(382, 28)
        Me.uxConfirmPasswordPictureBox.Name = "uxConfirmPasswordPictureBox"
        Me.uxConfirmPasswordPictureBox.Size = New System.Drawing.Size(23, 23)
        Me.uxConfirmPasswordPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.uxConfirmPasswordPictureBox.TabIndex = 10
        Me.uxConfirmPasswordPictureBox.TabStop = False
        '
        'uxPasswordConfirmLabel
        '
        Me.uxPasswordConfirmLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPasswordConfirmLabel.Location = New System.Drawing.Point(7, 28)
        Me.uxPasswordConfirmLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPasswordConfirmLabel.Name = "uxPasswordConfirmLabel"
        Me.uxPasswordConfirmLabel.Size = New System.Drawing.Size(116, 21)
        Me.uxPasswordConfirmLabel.TabIndex = 7
        Me.uxPasswordConfirmLabel.Text = "Confirm Password:"
        Me.uxPasswordConfirmLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPasswordNewLabel
        '
        Me.uxPasswordNewLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPasswordNewLabel.Location = New System.Drawing.Point(28, 3)
        Me.uxPasswordNewLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPasswordNewLabel.Name = "uxPasswordNewLabel"
        Me.uxPasswordNewLabel.Size = New System.Drawing.Size(96, 21)
        Me.uxPasswordNewLabel.TabIndex = 5
        Me.uxPasswordNewLabel.Text = "New Password:"
        Me.uxPasswordNewLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSpacesLabel
        '
        Me.uxSpacesLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSpacesLabel.ForeColor = System.Drawing.Color.Red
        Me.uxSpacesLabel.Location = New System.Drawing.Point(210, 109)
        Me.uxSpacesLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSpacesLabel.Name = "uxSpacesLabel"
        Me.uxSpacesLabel.Size = New System.Drawing.Size(99, 18)
        Me.uxSpacesLabel.TabIndex = 19
        Me.uxSpacesLabel.Text = "No spaces allowed"
        '
        'uxLengthLabel
        '
        Me.uxLengthLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLengthLabel.ForeColor = System.Drawing.Color.Red
        Me.uxLengthLabel.Location = New System.Drawing.Point(210, 93)
        Me.uxLengthLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLengthLabel.Name = "uxLengthLabel"
        Me.uxLengthLabel.Size = New System.Drawing.Size(179, 18)
        Me.uxLengthLabel.TabIndex = 18
        Me.uxLengthLabel.Text = "Must be between 8 - 20 characters"
        '
        'uxSpecialLabel
        '
        Me.uxSpecialLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSpecialLabel.ForeColor = System.Drawing.Color.Red
        Me.uxSpecialLabel.Location = New System.Drawing.Point(210, 77)
        Me.uxSpecialLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSpecialLabel.Name = "uxSpecialLabel"
        Me.uxSpecialLabel.Size = New System.Drawing.Size(180, 18)
        Me.uxSpecialLabel.TabIndex = 17
        Me.uxSpecialLabel.Text = "Must contain one special character"
        '
        'uxLowerLabel
        '
        Me.uxLowerLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLowerLabel.ForeColor = System.Drawing.Color.Red
        Me.uxLowerLabel.Location = New System.Drawing.Point(21, 93)
        Me.uxLowerLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxLowerLabel.Name = "uxLowerLabel"
        Me.uxLowerLabel.Size = New System.Drawing.Size(178, 18)
        Me.uxLowerLabel.TabIndex = 15
        Me.uxLowerLabel.Text = "Must contain one lower case letter"
        '
        'uxUpperLabel
        '
        Me.uxUpperLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUpperLabel.ForeColor = System.Drawing.Color.Red
        Me.uxUpperLabel.Location = New System.Drawing.Point(21, 109)
        Me.uxUpperLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUpperLabel.Name = "uxUpperLabel"
        Me.uxUpperLabel.Size = New System.Drawing.Size(180, 18)
        Me.uxUpperLabel.TabIndex = 16
        Me.uxUpperLabel.Text = "Must contain one upper case letter"
        '
        'uxNumberLabel
        '
        Me.uxNumberLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNumberLabel.ForeColor = System.Drawing.Color.Red
        Me.uxNumberLabel.Location = New System.Drawing.Point(21, 77)
        Me.uxNumberLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxNumberLabel.Name = "uxNumberLabel"
        Me.uxNumberLabel.Size = New System.Drawing.Size(136, 18)
        Me.uxNumberLabel.TabIndex = 14
        Me.uxNumberLabel.Text = "Must contain one number"
        '
        'uxButtonsPanel
        '
        Me.uxButtonsPanel.Controls.Add(Me.uxLoginButton)
        Me.uxButtonsPanel.Controls.Add(Me.uxResetPasswordLabel)
        Me.uxButtonsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxButtonsPanel.Location = New System.Drawing.Point(0, 218)
        Me.uxButtonsPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxButtonsPanel.Name = "uxButtonsPanel"
        Me.uxButtonsPanel.Size = New System.Drawing.Size(412, 25)
        Me.uxButtonsPanel.TabIndex = 13
        CType(Me.uxButtonsPanel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxLoginButton
        '
        Me.uxLoginButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoginButton.Location = New System.Drawing.Point(293, 0)
        Me.uxLoginButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoginButton.Name = "uxLoginButton"
        Me.uxLoginButton.Size = New System.Drawing.Size(89, 25)
        Me.uxLoginButton.TabIndex = 4
        Me.uxLoginButton.Text = "Login"
        '
        'uxResetPasswordLabel
        '
        Me.uxResetPasswordLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.uxResetPasswordLabel.Location = New System.Drawing.Point(128, -4)
        Me.uxResetPasswordLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxResetPasswordLabel.Name = "uxResetPasswordLabel"
        Me.uxResetPasswordLabel.Size = New System.Drawing.Size(28, 17)
        Me.uxResetPasswordLabel.TabIndex = 13
        Me.uxResetPasswordLabel.Text = "<html><size=8><color=Blue><font=Segoe UI><i><u>Reset</u></i>"
        '
        'uxCredentialsPanel
        '
        Me.uxCredentialsPanel.Controls.Add(Me.uxPasswordTextBox)
        Me.uxCredentialsPanel.Controls.Add(Me.uxDescriptionLabel)
        Me.uxCredentialsPanel.Controls.Add(Me.uxUserNameTextBox)
        Me.uxCredentialsPanel.Controls.Add(Me.uxPasswordLabel)
        Me.uxCredentialsPanel.Controls.Add(Me.uxUserNameLabel)
        Me.uxCredentialsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCredentialsPanel.Location = New System.Drawing.Point(0, 139)
        Me.uxCredentialsPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCredentialsPanel.Name = "uxCredentialsPanel"
        Me.uxCredentialsPanel.Size = New System.Drawing.Size(412, 79)
        Me.uxCredentialsPanel.TabIndex = 12
        CType(Me.uxCredentialsPanel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxPasswordTextBox
        '
        Me.uxPasswordTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordTextBox.Location = New System.Drawing.Point(128, 54)
        Me.uxPasswordTextBox.Name = "uxPasswordTextBox"
        Me.uxPasswordTextBox.NullText = "Enter Password"
        Me.uxPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxPasswordTextBox.ShowClearButton = True
        Me.uxPasswordTextBox.ShowNullText = True
        Me.uxPasswordTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxPasswordTextBox.TabIndex = 10
        '
        'uxDescriptionLabel
        '
        Me.uxDescriptionLabel.AutoSize = False
        Me.uxDescriptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDescriptionLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxDescriptionLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDescriptionLabel.Name = "uxDescriptionLabel"
        Me.uxDescriptionLabel.Size = New System.Drawing.Size(412, 21)
        Me.uxDescriptionLabel.TabIndex = 5
        Me.uxDescriptionLabel.Text = "Please enter your credentials"
        Me.uxDescriptionLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxUserNameTextBox
        '
        Me.uxUserNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUserNameTextBox.Location = New System.Drawing.Point(128, 29)
        Me.uxUserNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUserNameTextBox.Name = "uxUserNameTextBox"
        Me.uxUserNameTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxUserNameTextBox.TabIndex = 0
        '
        'uxPasswordLabel
        '
        Me.uxPasswordLabel.AutoSize = False
        Me.uxPasswordLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPasswordLabel.Location = New System.Drawing.Point(0, 55)
        Me.uxPasswordLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPasswordLabel.Name = "uxPasswordLabel"
        Me.uxPasswordLabel.Size = New System.Drawing.Size(124, 21)
        Me.uxPasswordLabel.TabIndex = 3
        Me.uxPasswordLabel.Text = "Password:"
        Me.uxPasswordLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxUserNameLabel
        '
        Me.uxUserNameLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUserNameLabel.Location = New System.Drawing.Point(49, 30)
        Me.uxUserNameLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUserNameLabel.Name = "uxUserNameLabel"
        Me.uxUserNameLabel.Size = New System.Drawing.Size(75, 21)
        Me.uxUserNameLabel.TabIndex = 2
        Me.uxUserNameLabel.Text = "User Name:"
        Me.uxUserNameLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxInitialPanel
        '
        Me.uxInitialPanel.Controls.Add(Me.RadLabel2)
        Me.uxInitialPanel.Controls.Add(Me.uxCreateAccount)
        Me.uxInitialPanel.Controls.Add(Me.RadLabel4)
        Me.uxInitialPanel.Controls.Add(Me.RadLabel3)
        Me.uxInitialPanel.Controls.Add(Me.RadLabel1)
        Me.uxInitialPanel.Controls.Add(Me.uxLastNameTextBox)
        Me.uxInitialPanel.Controls.Add(Me.uxFirstNameTextBox)
        Me.uxInitialPanel.Controls.Add(Me.uxUserEmailTextBox)
        Me.uxInitialPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxInitialPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxInitialPanel.Name = "uxInitialPanel"
        Me.uxInitialPanel.Size = New System.Drawing.Size(412, 139)
        Me.uxInitialPanel.TabIndex = 11
        CType(Me.uxInitialPanel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(412, 21)
        Me.RadLabel2.TabIndex = 18
        Me.RadLabel2.Text = "Please enter your information"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxCreateAccount
        '
        Me.uxCreateAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCreateAccount.Location = New System.Drawing.Point(293, 111)
        Me.uxCreateAccount.Name = "uxCreateAccount"
        Me.uxCreateAccount.Size = New System.Drawing.Size(89, 25)
        Me.uxCreateAccount.TabIndex = 17
        Me.uxCreateAccount.Text = "Create"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(50, 86)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel4.TabIndex = 16
        Me.RadLabel4.Text = "Last Name:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(49, 61)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel3.TabIndex = 15
        Me.RadLabel3.Text = "First Name:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(51, 36)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(73, 21)
        Me.RadLabel1.TabIndex = 14
        Me.RadLabel1.Text = "User Email:"
        '
        'uxLastNameTextBox
        '
        Me.uxLastNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLastNameTextBox.Location = New System.Drawing.Point(128, 86)
        Me.uxLastNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastNameTextBox.Name = "uxLastNameTextBox"
        Me.uxLastNameTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxLastNameTextBox.TabIndex = 13
        '
        'uxFirstNameTextBox
        '
        Me.uxFirstNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFirstNameTextBox.Location = New System.Drawing.Point(128, 61)
        Me.uxFirstNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstNameTextBox.Name = "uxFirstNameTextBox"
        Me.uxFirstNameTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxFirstNameTextBox.TabIndex = 12
        '
        'uxUserEmailTextBox
        '
        Me.uxUserEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserEmailTextBox.Location = New System.Drawing.Point(128, 36)
        Me.uxUserEmailTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUserEmailTextBox.Name = "uxUserEmailTextBox"
        Me.uxUserEmailTextBox.Size = New System.Drawing.Size(254, 23)
        Me.uxUserEmailTextBox.TabIndex = 11
        '
        'SetLinkCredentials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(412, 412)
        Me.Controls.Add(Me.RadPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "SetLinkCredentials"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Closers' Link Credentials"
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.uxChangePasswordPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxChangePasswordPanel.ResumeLayout(False)
        Me.uxChangePasswordPanel.PerformLayout()
        CType(Me.uxNewPasswordPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordConfirmTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxChangePasswordButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordNewTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxConfirmPasswordPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordConfirmLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordNewLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSpacesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLengthLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSpecialLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLowerLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpperLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxButtonsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxButtonsPanel.ResumeLayout(False)
        Me.uxButtonsPanel.PerformLayout()
        CType(Me.uxLoginButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxResetPasswordLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCredentialsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCredentialsPanel.ResumeLayout(False)
        Me.uxCredentialsPanel.PerformLayout()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInitialPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxInitialPanel.ResumeLayout(False)
        Me.uxInitialPanel.PerformLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCreateAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxChangePasswordPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSpacesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLengthLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSpecialLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLowerLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUpperLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNewPasswordPictureBox As Windows.Forms.PictureBox
    Friend WithEvents uxPasswordConfirmTextBox As Telerik.WinControls.UI.RadButtonTextBox
    Friend WithEvents uxChangePasswordButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxPasswordNewTextBox As Telerik.WinControls.UI.RadButtonTextBox
    Friend WithEvents uxConfirmPasswordPictureBox As Windows.Forms.PictureBox
    Friend WithEvents uxPasswordConfirmLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPasswordNewLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxButtonsPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxLoginButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxResetPasswordLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCredentialsPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxPasswordTextBox As Telerik.WinControls.UI.RadButtonTextBox
    Friend WithEvents uxDescriptionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUserNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUserNameLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInitialPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCreateAccount As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLastNameTextBox As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxFirstNameTextBox As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxUserEmailTextBox As Telerik.WinControls.UI.RadTextBoxControl
End Class
