<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValidateAddress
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
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUspsAddress = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUserAddress = New Telerik.WinControls.UI.RadLabel()
        Me.RadRadioButton1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadRadioButton2 = New Telerik.WinControls.UI.RadRadioButton()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxUspsAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxUserAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadRadioButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadRadioButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxUspsAddress)
        Me.RadGroupBox1.HeaderText = "USPS Recommended Address:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(25, 52)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(266, 93)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "USPS Recommended Address:"
        '
        'uxUspsAddress
        '
        Me.uxUspsAddress.Location = New System.Drawing.Point(5, 21)
        Me.uxUspsAddress.Name = "uxUspsAddress"
        Me.uxUspsAddress.Size = New System.Drawing.Size(82, 18)
        Me.uxUspsAddress.TabIndex = 0
        Me.uxUspsAddress.Text = "uxUspsAddress"
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(234, 33)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "The USPS recommended address is listed below. Select which address you wish to us" &
    "e."
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxUserAddress)
        Me.RadGroupBox2.HeaderText = "User Entered Address:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(25, 151)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(266, 93)
        Me.RadGroupBox2.TabIndex = 2
        Me.RadGroupBox2.Text = "User Entered Address:"
        '
        'uxUserAddress
        '
        Me.uxUserAddress.Location = New System.Drawing.Point(5, 21)
        Me.uxUserAddress.Name = "uxUserAddress"
        Me.uxUserAddress.Size = New System.Drawing.Size(80, 18)
        Me.uxUserAddress.TabIndex = 0
        Me.uxUserAddress.Text = "uxUserAddress"
        '
        'RadRadioButton1
        '
        Me.RadRadioButton1.Location = New System.Drawing.Point(4, 61)
        Me.RadRadioButton1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.RadRadioButton1.Name = "RadRadioButton1"
        '
        '
        '
        Me.RadRadioButton1.RootElement.MinSize = New System.Drawing.Size(20, 20)
        Me.RadRadioButton1.Size = New System.Drawing.Size(20, 20)
        Me.RadRadioButton1.TabIndex = 3
        '
        'RadRadioButton2
        '
        Me.RadRadioButton2.Location = New System.Drawing.Point(4, 161)
        Me.RadRadioButton2.MinimumSize = New System.Drawing.Size(20, 20)
        Me.RadRadioButton2.Name = "RadRadioButton2"
        '
        '
        '
        Me.RadRadioButton2.RootElement.MinSize = New System.Drawing.Size(20, 20)
        Me.RadRadioButton2.Size = New System.Drawing.Size(20, 20)
        Me.RadRadioButton2.TabIndex = 4
        '
        'ValidateAddress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(294, 253)
        Me.Controls.Add(Me.RadRadioButton2)
        Me.Controls.Add(Me.RadRadioButton1)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "ValidateAddress"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ValidateAddress"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxUspsAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxUserAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadRadioButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadRadioButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUspsAddress As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUserAddress As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadRadioButton1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadRadioButton2 As Telerik.WinControls.UI.RadRadioButton
End Class
