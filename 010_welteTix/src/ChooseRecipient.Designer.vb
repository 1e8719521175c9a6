<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ChooseRecipient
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
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxInvestorRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxSellingAgentRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxSellingBrokerRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxListingAgentRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxListingBrokerRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxUnderwriterRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxLenderRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.CustomerRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxNameAddressTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.RadButton3 = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxInvestorRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingAgentRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingBrokerRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingAgentRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingBrokerRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriterRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CustomerRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameAddressTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxInvestorRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxSellingAgentRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxSellingBrokerRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxListingAgentRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxListingBrokerRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxUnderwriterRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.uxLenderRadioButton)
        Me.RadGroupBox1.Controls.Add(Me.CustomerRadioButton)
        Me.RadGroupBox1.HeaderText = "RadGroupBox1"
        Me.RadGroupBox1.Location = New System.Drawing.Point(4, 22)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(137, 234)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "RadGroupBox1"
        '
        'uxInvestorRadioButton
        '
        Me.uxInvestorRadioButton.Location = New System.Drawing.Point(12, 189)
        Me.uxInvestorRadioButton.Name = "uxInvestorRadioButton"
        Me.uxInvestorRadioButton.Size = New System.Drawing.Size(97, 18)
        Me.uxInvestorRadioButton.TabIndex = 7
        Me.uxInvestorRadioButton.Text = "Investor/Broker"
        '
        'uxSellingAgentRadioButton
        '
        Me.uxSellingAgentRadioButton.Location = New System.Drawing.Point(12, 165)
        Me.uxSellingAgentRadioButton.Name = "uxSellingAgentRadioButton"
        Me.uxSellingAgentRadioButton.Size = New System.Drawing.Size(87, 18)
        Me.uxSellingAgentRadioButton.TabIndex = 6
        Me.uxSellingAgentRadioButton.Text = "Selling Agent"
        '
        'uxSellingBrokerRadioButton
        '
        Me.uxSellingBrokerRadioButton.Location = New System.Drawing.Point(12, 141)
        Me.uxSellingBrokerRadioButton.Name = "uxSellingBrokerRadioButton"
        Me.uxSellingBrokerRadioButton.Size = New System.Drawing.Size(89, 18)
        Me.uxSellingBrokerRadioButton.TabIndex = 5
        Me.uxSellingBrokerRadioButton.Text = "Selling Broker"
        '
        'uxListingAgentRadioButton
        '
        Me.uxListingAgentRadioButton.Location = New System.Drawing.Point(12, 117)
        Me.uxListingAgentRadioButton.Name = "uxListingAgentRadioButton"
        Me.uxListingAgentRadioButton.Size = New System.Drawing.Size(86, 18)
        Me.uxListingAgentRadioButton.TabIndex = 4
        Me.uxListingAgentRadioButton.Text = "Listing Agent"
        '
        'uxListingBrokerRadioButton
        '
        Me.uxListingBrokerRadioButton.Location = New System.Drawing.Point(12, 93)
        Me.uxListingBrokerRadioButton.Name = "uxListingBrokerRadioButton"
        Me.uxListingBrokerRadioButton.Size = New System.Drawing.Size(88, 18)
        Me.uxListingBrokerRadioButton.TabIndex = 3
        Me.uxListingBrokerRadioButton.Text = "Listing Broker"
        '
        'uxUnderwriterRadioButton
        '
        Me.uxUnderwriterRadioButton.Location = New System.Drawing.Point(12, 69)
        Me.uxUnderwriterRadioButton.Name = "uxUnderwriterRadioButton"
        Me.uxUnderwriterRadioButton.Size = New System.Drawing.Size(79, 18)
        Me.uxUnderwriterRadioButton.TabIndex = 2
        Me.uxUnderwriterRadioButton.Text = "Underwriter"
        '
        'uxLenderRadioButton
        '
        Me.uxLenderRadioButton.Location = New System.Drawing.Point(12, 45)
        Me.uxLenderRadioButton.Name = "uxLenderRadioButton"
        Me.uxLenderRadioButton.Size = New System.Drawing.Size(54, 18)
        Me.uxLenderRadioButton.TabIndex = 1
        Me.uxLenderRadioButton.Text = "Lender"
        '
        'CustomerRadioButton
        '
        Me.CustomerRadioButton.Location = New System.Drawing.Point(12, 21)
        Me.CustomerRadioButton.Name = "CustomerRadioButton"
        Me.CustomerRadioButton.Size = New System.Drawing.Size(69, 18)
        Me.CustomerRadioButton.TabIndex = 0
        Me.CustomerRadioButton.Text = "Customer"
        '
        'uxNameAddressTextBox
        '
        Me.uxNameAddressTextBox.IsReadOnly = True
        Me.uxNameAddressTextBox.Location = New System.Drawing.Point(147, 34)
        Me.uxNameAddressTextBox.Multiline = True
        Me.uxNameAddressTextBox.Name = "uxNameAddressTextBox"
        Me.uxNameAddressTextBox.Size = New System.Drawing.Size(270, 99)
        Me.uxNameAddressTextBox.TabIndex = 1
        '
        'RadButton1
        '
        Me.RadButton1.Location = New System.Drawing.Point(147, 139)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(110, 24)
        Me.RadButton1.TabIndex = 0
        Me.RadButton1.Text = "RadButton1"
        '
        'RadButton2
        '
        Me.RadButton2.Location = New System.Drawing.Point(263, 139)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(110, 24)
        Me.RadButton2.TabIndex = 2
        Me.RadButton2.Text = "RadButton2"
        '
        'RadButton3
        '
        Me.RadButton3.Location = New System.Drawing.Point(213, 169)
        Me.RadButton3.Name = "RadButton3"
        Me.RadButton3.Size = New System.Drawing.Size(110, 24)
        Me.RadButton3.TabIndex = 3
        Me.RadButton3.Text = "RadButton3"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxNameAddressTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadButton3)
        Me.RadGroupBox2.Controls.Add(Me.RadGroupBox1)
        Me.RadGroupBox2.Controls.Add(Me.RadButton2)
        Me.RadGroupBox2.Controls.Add(Me.RadButton1)
        Me.RadGroupBox2.HeaderText = "RadGroupBox2"
        Me.RadGroupBox2.Location = New System.Drawing.Point(143, 177)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(423, 262)
        Me.RadGroupBox2.TabIndex = 4
        Me.RadGroupBox2.Text = "RadGroupBox2"
        '
        'ChooseRecipient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 530)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Name = "ChooseRecipient"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "ChooseRecipient"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxInvestorRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingAgentRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingBrokerRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingAgentRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingBrokerRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriterRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CustomerRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameAddressTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxInvestorRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxSellingAgentRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxSellingBrokerRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxListingAgentRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxListingBrokerRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxUnderwriterRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxLenderRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents CustomerRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxNameAddressTextBox As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadButton3 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
End Class
