<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetCredentials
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
        Me.uxAgentNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxDescriptionLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSaveCredentialsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxUserNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxUserNameLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPasswordLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxFedExPassword = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxAgentNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSaveCredentialsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFedExPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAgentNumberTextBox
        '
        Me.uxAgentNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentNumberTextBox.Location = New System.Drawing.Point(3, 208)
        Me.uxAgentNumberTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAgentNumberTextBox.Name = "uxAgentNumberTextBox"
        Me.uxAgentNumberTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxAgentNumberTextBox.TabIndex = 17
        '
        'uxPasswordTextBox
        '
        Me.uxPasswordTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPasswordTextBox.Location = New System.Drawing.Point(3, 108)
        Me.uxPasswordTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPasswordTextBox.Name = "uxPasswordTextBox"
        Me.uxPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.uxPasswordTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxPasswordTextBox.TabIndex = 13
        Me.uxPasswordTextBox.UseSystemPasswordChar = True
        '
        'uxDescriptionLabel
        '
        Me.uxDescriptionLabel.AutoSize = False
        Me.uxDescriptionLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDescriptionLabel.Location = New System.Drawing.Point(2, 10)
        Me.uxDescriptionLabel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxDescriptionLabel.Name = "uxDescriptionLabel"
        Me.uxDescriptionLabel.Size = New System.Drawing.Size(447, 21)
        Me.uxDescriptionLabel.TabIndex = 19
        Me.uxDescriptionLabel.Text = "Please set your Closers' Link Credentials"
        Me.uxDescriptionLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxSaveCredentialsButton
        '
        Me.uxSaveCredentialsButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSaveCredentialsButton.Location = New System.Drawing.Point(178, 248)
        Me.uxSaveCredentialsButton.Margin = New System.Windows.Forms.Padding(4)
        Me.uxSaveCredentialsButton.Name = "uxSaveCredentialsButton"
        Me.uxSaveCredentialsButton.Size = New System.Drawing.Size(100, 28)
        Me.uxSaveCredentialsButton.TabIndex = 18
        Me.uxSaveCredentialsButton.Text = "Save"
        '
        'uxUserNameTextBox
        '
        Me.uxUserNameTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserNameTextBox.Location = New System.Drawing.Point(3, 58)
        Me.uxUserNameTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUserNameTextBox.Name = "uxUserNameTextBox"
        Me.uxUserNameTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxUserNameTextBox.TabIndex = 11
        '
        'uxUserNameLabel
        '
        Me.uxUserNameLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserNameLabel.Location = New System.Drawing.Point(3, 38)
        Me.uxUserNameLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUserNameLabel.Name = "uxUserNameLabel"
        Me.uxUserNameLabel.Size = New System.Drawing.Size(77, 21)
        Me.uxUserNameLabel.TabIndex = 14
        Me.uxUserNameLabel.Text = "User Name:"
        Me.uxUserNameLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPasswordLabel
        '
        Me.uxPasswordLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPasswordLabel.Location = New System.Drawing.Point(3, 88)
        Me.uxPasswordLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPasswordLabel.Name = "uxPasswordLabel"
        Me.uxPasswordLabel.Size = New System.Drawing.Size(67, 21)
        Me.uxPasswordLabel.TabIndex = 15
        Me.uxPasswordLabel.Text = "Password:"
        Me.uxPasswordLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxEmailLabel
        '
        Me.uxEmailLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailLabel.Location = New System.Drawing.Point(3, 138)
        Me.uxEmailLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmailLabel.Name = "uxEmailLabel"
        Me.uxEmailLabel.Size = New System.Drawing.Size(42, 21)
        Me.uxEmailLabel.TabIndex = 20
        Me.uxEmailLabel.Text = "Email:"
        Me.uxEmailLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAgentNumberLabel
        '
        Me.uxAgentNumberLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAgentNumberLabel.Location = New System.Drawing.Point(3, 188)
        Me.uxAgentNumberLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAgentNumberLabel.Name = "uxAgentNumberLabel"
        Me.uxAgentNumberLabel.Size = New System.Drawing.Size(100, 21)
        Me.uxAgentNumberLabel.TabIndex = 21
        Me.uxAgentNumberLabel.Text = "Agent Number:"
        Me.uxAgentNumberLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(3, 158)
        Me.uxEmailTextBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(437, 23)
        Me.uxEmailTextBox.TabIndex = 16
        '
        'uxPasswordCheckBox
        '
        Me.uxPasswordCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxPasswordCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordCheckBox.Location = New System.Drawing.Point(328, 88)
        Me.uxPasswordCheckBox.Name = "uxPasswordCheckBox"
        Me.uxPasswordCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.uxPasswordCheckBox.TabIndex = 12
        Me.uxPasswordCheckBox.TabStop = False
        Me.uxPasswordCheckBox.Text = "Show Password"
        '
        'uxFedExPassword
        '
        Me.uxFedExPassword.BackColor = System.Drawing.Color.Transparent
        Me.uxFedExPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFedExPassword.Location = New System.Drawing.Point(325, 188)
        Me.uxFedExPassword.Name = "uxFedExPassword"
        Me.uxFedExPassword.Size = New System.Drawing.Size(112, 21)
        Me.uxFedExPassword.TabIndex = 22
        Me.uxFedExPassword.TabStop = False
        Me.uxFedExPassword.Text = "Show Password"
        Me.uxFedExPassword.Visible = False
        '
        'SetCredentials
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(450, 287)
        Me.Controls.Add(Me.uxAgentNumberTextBox)
        Me.Controls.Add(Me.uxPasswordTextBox)
        Me.Controls.Add(Me.uxDescriptionLabel)
        Me.Controls.Add(Me.uxSaveCredentialsButton)
        Me.Controls.Add(Me.uxUserNameTextBox)
        Me.Controls.Add(Me.uxUserNameLabel)
        Me.Controls.Add(Me.uxPasswordLabel)
        Me.Controls.Add(Me.uxEmailLabel)
        Me.Controls.Add(Me.uxAgentNumberLabel)
        Me.Controls.Add(Me.uxEmailTextBox)
        Me.Controls.Add(Me.uxPasswordCheckBox)
        Me.Controls.Add(Me.uxFedExPassword)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Name = "SetCredentials"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Credentials"
        CType(Me.uxAgentNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDescriptionLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSaveCredentialsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFedExPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxAgentNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxDescriptionLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSaveCredentialsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUserNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxUserNameLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPasswordLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmailLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxFedExPassword As Telerik.WinControls.UI.RadCheckBox
End Class
