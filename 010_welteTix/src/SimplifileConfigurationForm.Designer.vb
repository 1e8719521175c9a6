<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimplifileConfigurationForm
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
        Me.uxOrganizationIdTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxUserNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPasswordTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSaveButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uxShowPasswordCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.uxOrganizationIdTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSaveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShowPasswordCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxOrganizationIdTextBox
        '
        Me.uxOrganizationIdTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrganizationIdTextBox.Location = New System.Drawing.Point(117, 15)
        Me.uxOrganizationIdTextBox.Name = "uxOrganizationIdTextBox"
        Me.uxOrganizationIdTextBox.Size = New System.Drawing.Size(196, 23)
        Me.uxOrganizationIdTextBox.TabIndex = 1
        '
        'uxUserNameTextBox
        '
        Me.uxUserNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserNameTextBox.Location = New System.Drawing.Point(117, 44)
        Me.uxUserNameTextBox.Name = "uxUserNameTextBox"
        Me.uxUserNameTextBox.Size = New System.Drawing.Size(196, 23)
        Me.uxUserNameTextBox.TabIndex = 2
        '
        'uxPasswordTextBox
        '
        Me.uxPasswordTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPasswordTextBox.Location = New System.Drawing.Point(117, 73)
        Me.uxPasswordTextBox.Name = "uxPasswordTextBox"
        Me.uxPasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.uxPasswordTextBox.Size = New System.Drawing.Size(196, 23)
        Me.uxPasswordTextBox.TabIndex = 3
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(8, 15)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(103, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Organization ID:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(46, 73)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(65, 21)
        Me.RadLabel3.TabIndex = 6
        Me.RadLabel3.Text = "Password:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(36, 44)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "User Name:"
        '
        'uxSaveButton
        '
        Me.uxSaveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSaveButton.Location = New System.Drawing.Point(141, 115)
        Me.uxSaveButton.Name = "uxSaveButton"
        Me.uxSaveButton.Size = New System.Drawing.Size(110, 34)
        Me.uxSaveButton.TabIndex = 5
        Me.uxSaveButton.Text = "Save"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancelButton.Location = New System.Drawing.Point(283, 115)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(110, 34)
        Me.uxCancelButton.TabIndex = 6
        Me.uxCancelButton.Text = "Cancel"
        '
        'uxShowPasswordCheckBox
        '
        Me.uxShowPasswordCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxShowPasswordCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxShowPasswordCheckBox.Location = New System.Drawing.Point(319, 75)
        Me.uxShowPasswordCheckBox.Name = "uxShowPasswordCheckBox"
        Me.uxShowPasswordCheckBox.Size = New System.Drawing.Size(112, 21)
        Me.uxShowPasswordCheckBox.TabIndex = 4
        Me.uxShowPasswordCheckBox.TabStop = False
        Me.uxShowPasswordCheckBox.Text = "Show Password"
        '
        'SimplifileConfigurationForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(531, 161)
        Me.Controls.Add(Me.uxShowPasswordCheckBox)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxSaveButton)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxPasswordTextBox)
        Me.Controls.Add(Me.uxUserNameTextBox)
        Me.Controls.Add(Me.uxOrganizationIdTextBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SimplifileConfigurationForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simplifile Configuration"
        CType(Me.uxOrganizationIdTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUserNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPasswordTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSaveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShowPasswordCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxOrganizationIdTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxUserNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPasswordTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSaveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxShowPasswordCheckBox As Telerik.WinControls.UI.RadCheckBox
End Class
