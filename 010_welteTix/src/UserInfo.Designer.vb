<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserInfo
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
        Me.uxUserName = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxFirstName = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxLastName = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCreateAccount = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxUserName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCreateAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUserName
        '
        Me.uxUserName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUserName.Location = New System.Drawing.Point(103, 45)
        Me.uxUserName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUserName.Name = "uxUserName"
        Me.uxUserName.Size = New System.Drawing.Size(188, 23)
        Me.uxUserName.TabIndex = 0
        '
        'uxFirstName
        '
        Me.uxFirstName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFirstName.Location = New System.Drawing.Point(103, 70)
        Me.uxFirstName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstName.Name = "uxFirstName"
        Me.uxFirstName.Size = New System.Drawing.Size(188, 23)
        Me.uxFirstName.TabIndex = 2
        '
        'uxLastName
        '
        Me.uxLastName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLastName.Location = New System.Drawing.Point(103, 95)
        Me.uxLastName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastName.Name = "uxLastName"
        Me.uxLastName.Size = New System.Drawing.Size(188, 23)
        Me.uxLastName.TabIndex = 3
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(26, 45)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(73, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "User Email:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(26, 70)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel3.TabIndex = 6
        Me.RadLabel3.Text = "First Name:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(27, 95)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "Last Name:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(89, 13)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(157, 19)
        Me.RadLabel6.TabIndex = 9
        Me.RadLabel6.Text = "Initial User Security Setup"
        '
        'uxCreateAccount
        '
        Me.uxCreateAccount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCreateAccount.Location = New System.Drawing.Point(122, 132)
        Me.uxCreateAccount.Name = "uxCreateAccount"
        Me.uxCreateAccount.Size = New System.Drawing.Size(110, 24)
        Me.uxCreateAccount.TabIndex = 10
        Me.uxCreateAccount.Text = "Create"
        '
        'UserInfo
        '
        Me.AcceptButton = Me.uxCreateAccount
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(338, 171)
        Me.ControlBox = False
        Me.Controls.Add(Me.uxCreateAccount)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxLastName)
        Me.Controls.Add(Me.uxFirstName)
        Me.Controls.Add(Me.uxUserName)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "UserInfo"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Info"
        Me.TopMost = True
        CType(Me.uxUserName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCreateAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxUserName As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxFirstName As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxLastName As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCreateAccount As Telerik.WinControls.UI.RadButton
End Class
