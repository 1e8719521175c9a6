<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetCollaborationCredentials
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetCollaborationCredentials))
        Me.uxUserNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxUserNameLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPasswordLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSaveCredentialsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxDescriptionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.pnlInvestorTitle = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtMemberNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.lblMemberNumber = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxFedExPassword = New Telerik.WinControls.UI.RadCheckBox()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.ckSameCreds = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxSkyLienDisclaimer = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSaveCredentialsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlInvestorTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInvestorTitle.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemberNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMemberNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFedExPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSameCreds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSkyLienDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUserNameTextBox
        '
        Me.uxUserNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserNameTextBox.Location = New System.Drawing.Point(3, 61)
        Me.uxUserNameTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUserNameTextBox.Name = "uxUserNameTextBox"
        Me.uxUserNameTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxUserNameTextBox.TabIndex = 0
        '
        'uxPasswordTextBox
        '
        Me.uxPasswordTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPasswordTextBox.Location = New System.Drawing.Point(3, 111)
        Me.uxPasswordTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPasswordTextBox.Name = "uxPasswordTextBox"
        Me.uxPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.uxPasswordTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxPasswordTextBox.TabIndex = 2
        Me.uxPasswordTextBox.UseSystemPasswordChar = True
        '
        'uxUserNameLabel
        '
        Me.uxUserNameLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserNameLabel.Location = New System.Drawing.Point(3, 41)
        Me.uxUserNameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUserNameLabel.Name = "uxUserNameLabel"
        Me.uxUserNameLabel.Size = New System.Drawing.Size(77, 21)
        Me.uxUserNameLabel.TabIndex = 2
        Me.uxUserNameLabel.Text = "User Name:"
        Me.uxUserNameLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPasswordLabel
        '
        Me.uxPasswordLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPasswordLabel.Location = New System.Drawing.Point(3, 91)
        Me.uxPasswordLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPasswordLabel.Name = "uxPasswordLabel"
        Me.uxPasswordLabel.Size = New System.Drawing.Size(67, 21)
        Me.uxPasswordLabel.TabIndex = 3
        Me.uxPasswordLabel.Text = "Password:"
        Me.uxPasswordLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSaveCredentialsButton
        '
        Me.uxSaveCredentialsButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSaveCredentialsButton.Location = New System.Drawing.Point(178, 283)
        Me.uxSaveCredentialsButton.Margin = New System.Windows.Forms.Padding(4)
        Me.uxSaveCredentialsButton.Name = "uxSaveCredentialsButton"
        Me.uxSaveCredentialsButton.Size = New System.Drawing.Size(100, 28)
        Me.uxSaveCredentialsButton.TabIndex = 4
        Me.uxSaveCredentialsButton.Text = "Save"
        '
        'uxDescriptionLabel
        '
        Me.uxDescriptionLabel.AutoSize = False
        Me.uxDescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDescriptionLabel.Location = New System.Drawing.Point(2, 13)
        Me.uxDescriptionLabel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxDescriptionLabel.Name = "uxDescriptionLabel"
        Me.uxDescriptionLabel.Size = New System.Drawing.Size(447, 21)
        Me.uxDescriptionLabel.TabIndex = 5
        Me.uxDescriptionLabel.Text = "Please set your Contoso Hub Credentials"
        Me.uxDescriptionLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxEmailLabel
        '
        Me.uxEmailLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailLabel.Location = New System.Drawing.Point(3, 144)
        Me.uxEmailLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmailLabel.Name = "uxEmailLabel"
        Me.uxEmailLabel.Size = New System.Drawing.Size(42, 21)
        Me.uxEmailLabel.TabIndex = 7
        Me.uxEmailLabel.Text = "Email:"
        Me.uxEmailLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'pnlInvestorTitle
        '
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel6)
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel4)
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel2)
        Me.pnlInvestorTitle.Controls.Add(Me.LinkLabel2)
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel3)
        Me.pnlInvestorTitle.Controls.Add(Me.LinkLabel1)
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel1)
        Me.pnlInvestorTitle.Controls.Add(Me.RadTextBox1)
        Me.pnlInvestorTitle.Controls.Add(Me.RadLabel5)
        Me.pnlInvestorTitle.Location = New System.Drawing.Point(2, 139)
        Me.pnlInvestorTitle.Name = "pnlInvestorTitle"
        Me.pnlInvestorTitle.Size = New System.Drawing.Size(446, 179)
        Me.pnlInvestorTitle.TabIndex = 0
        Me.pnlInvestorTitle.Visible = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(308, 15)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(87, 18)
        Me.RadLabel6.TabIndex = 9
        Me.RadLabel6.Text = "(800) 326-4842"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(89, 1)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(154, 18)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "Having Trouble Logging In?"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(5, 141)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(106, 18)
        Me.RadLabel2.TabIndex = 6
        Me.RadLabel2.Text = "Terms of Use Policy:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(113, 161)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(283, 13)
        Me.LinkLabel2.TabIndex = 5
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "https://www.invtitle.com/docs/privacystatement-2.pdf"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(37, 159)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Privacy Policy:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(113, 143)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(244, 13)
        Me.LinkLabel1.TabIndex = 3
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://www.invtitle.com/docs/termsofuse.pdf"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(4, 53)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(84, 33)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "TalveRia " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Disclaimer"
        '
        'RadTextBox1
        '
        Me.RadTextBox1.AutoScroll = True
        Me.RadTextBox1.Location = New System.Drawing.Point(87, 33)
        Me.RadTextBox1.Multiline = True
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.[ReadOnly] = True
        Me.RadTextBox1.RootElement.StretchVertically = True
        Me.RadTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.RadTextBox1.Size = New System.Drawing.Size(357, 103)
        Me.RadTextBox1.TabIndex = 0
        Me.RadTextBox1.Text = resources.GetString("RadTextBox1.Text")
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(89, 15)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(219, 18)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "Contact TalveRia's support directly at"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'txtMemberNumber
        '
        Me.txtMemberNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtMemberNumber.Location = New System.Drawing.Point(5, 255)
        Me.txtMemberNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.txtMemberNumber.Name = "txtMemberNumber"
        Me.txtMemberNumber.Size = New System.Drawing.Size(437, 23)
        Me.txtMemberNumber.TabIndex = 10
        '
        'lblMemberNumber
        '
        Me.lblMemberNumber.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblMemberNumber.Location = New System.Drawing.Point(5, 234)
        Me.lblMemberNumber.Margin = New System.Windows.Forms.Padding(0)
        Me.lblMemberNumber.Name = "lblMemberNumber"
        Me.lblMemberNumber.Size = New System.Drawing.Size(78, 21)
        Me.lblMemberNumber.TabIndex = 11
        Me.lblMemberNumber.Text = "Member ID:"
        Me.lblMemberNumber.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAgentNumberLabel
        '
        Me.uxAgentNumberLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentNumberLabel.Location = New System.Drawing.Point(3, 194)
        Me.uxAgentNumberLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAgentNumberLabel.Name = "uxAgentNumberLabel"
        Me.uxAgentNumberLabel.Size = New System.Drawing.Size(100, 21)
        Me.uxAgentNumberLabel.TabIndex = 9
        Me.uxAgentNumberLabel.Text = "Agent Number:"
        Me.uxAgentNumberLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAgentNumberTextBox
        '
        Me.uxAgentNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentNumberTextBox.Location = New System.Drawing.Point(3, 214)
        Me.uxAgentNumberTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAgentNumberTextBox.Name = "uxAgentNumberTextBox"
        Me.uxAgentNumberTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxAgentNumberTextBox.TabIndex = 4
        '
        'ToolTip1
        '
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(3, 164)
        Me.uxEmailTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxEmailTextBox.TabIndex = 3
        '
        'uxPasswordCheckBox
        '
        Me.uxPasswordCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxPasswordCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordCheckBox.Location = New System.Drawing.Point(328, 91)
        Me.uxPasswordCheckBox.Name = "uxPasswordCheckBox"
        Me.uxPasswordCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.uxPasswordCheckBox.TabIndex = 1
        Me.uxPasswordCheckBox.TabStop = False
        Me.uxPasswordCheckBox.Text = "Show Password"
        '
        'uxFedExPassword
        '
        Me.uxFedExPassword.BackColor = System.Drawing.Color.Transparent
        Me.uxFedExPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFedExPassword.Location = New System.Drawing.Point(325, 191)
        Me.uxFedExPassword.Name = "uxFedExPassword"
        Me.uxFedExPassword.Size = New System.Drawing.Size(112, 21)
        Me.uxFedExPassword.TabIndex = 10
        Me.uxFedExPassword.TabStop = False
        Me.uxFedExPassword.Text = "Show Password"
        Me.uxFedExPassword.Visible = False
        '
        'LinkLabel3
        '
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.Location = New System.Drawing.Point(228, 94)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(94, 13)
        Me.LinkLabel3.TabIndex = 11
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Forgot Password"
        '
        'ckSameCreds
        '
        Me.ckSameCreds.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ckSameCreds.Location = New System.Drawing.Point(232, 36)
        Me.ckSameCreds.Name = "ckSameCreds"
        Me.ckSameCreds.Size = New System.Drawing.Size(199, 21)
        Me.ckSameCreds.TabIndex = 12
        Me.ckSameCreds.Text = "Use Same Credentials for CPL"
        Me.ckSameCreds.Visible = False
        '
        'uxSkyLienDisclaimer
        '
        Me.uxSkyLienDisclaimer.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxSkyLienDisclaimer.Location = New System.Drawing.Point(2, 36)
        Me.uxSkyLienDisclaimer.Multiline = True
        Me.uxSkyLienDisclaimer.Name = "uxSkyLienDisclaimer"
        Me.uxSkyLienDisclaimer.[ReadOnly] = True
        Me.uxSkyLienDisclaimer.RootElement.StretchVertically = True
        Me.uxSkyLienDisclaimer.Size = New System.Drawing.Size(444, 95)
        Me.uxSkyLienDisclaimer.TabIndex = 13
        Me.uxSkyLienDisclaimer.Visible = False
        '
        'SetCollaborationCredentials
        '
        Me.AcceptButton = Me.uxSaveCredentialsButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(453, 327)
        Me.Controls.Add(Me.lblMemberNumber)
        Me.Controls.Add(Me.txtMemberNumber)
        Me.Controls.Add(Me.ckSameCreds)
        Me.Controls.Add(Me.LinkLabel3)
        Me.Controls.Add(Me.uxEmailTextBox)
        Me.Controls.Add(Me.uxAgentNumberTextBox)
        Me.Controls.Add(Me.uxPasswordTextBox)
        Me.Controls.Add(Me.uxDescriptionLabel)
        Me.Controls.Add(Me.uxSaveCredentialsButton)
        Me.Controls.Add(Me.uxUserNameTextBox)
        Me.Controls.Add(Me.uxUserNameLabel)
        Me.Controls.Add(Me.uxPasswordLabel)
        Me.Controls.Add(Me.uxEmailLabel)
        Me.Controls.Add(Me.uxAgentNumberLabel)
        Me.Controls.Add(Me.uxPasswordCheckBox)
        Me.Controls.Add(Me.uxFedExPassword)
        Me.Controls.Add(Me.pnlInvestorTitle)
        Me.Controls.Add(Me.uxSkyLienDisclaimer)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "SetCredentials"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Credentials"
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSaveCredentialsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlInvestorTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInvestorTitle.ResumeLayout(False)
        Me.pnlInvestorTitle.PerformLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemberNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMemberNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFedExPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSameCreds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSkyLienDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxUserNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxUserNameLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPasswordLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSaveCredentialsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDescriptionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmailLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxFedExPassword As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents pnlInvestorTitle As Telerik.WinControls.UI.RadPanel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ckSameCreds As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSkyLienDisclaimer As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtMemberNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents lblMemberNumber As Telerik.WinControls.UI.RadLabel
End Class
