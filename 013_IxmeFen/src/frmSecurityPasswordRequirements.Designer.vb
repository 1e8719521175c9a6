<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityPasswordRequirements
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurityPasswordRequirements))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtPriorPasswords = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.chkMustContainSpecial = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkMustContainNumbers = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkMustContainLower = New Telerik.WinControls.UI.RadCheckBox()
        Me.chkMustContainUpper = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtExpiresDays = New Telerik.WinControls.UI.RadTextBox()
        Me.chkExpiresIn = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtMinimumLength = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.txtPriorPasswords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMustContainSpecial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMustContainNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMustContainLower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMustContainUpper, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpiresDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkExpiresIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMinimumLength, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.BackColor = System.Drawing.Color.White
        Me.RadGroupBox1.Controls.Add(Me.txtPriorPasswords)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.chkMustContainSpecial)
        Me.RadGroupBox1.Controls.Add(Me.chkMustContainNumbers)
        Me.RadGroupBox1.Controls.Add(Me.chkMustContainLower)
        Me.RadGroupBox1.Controls.Add(Me.chkMustContainUpper)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.txtExpiresDays)
        Me.RadGroupBox1.Controls.Add(Me.chkExpiresIn)
        Me.RadGroupBox1.Controls.Add(Me.txtMinimumLength)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadGroupBox1.HeaderText = "Password Requirements:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(2, 13)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(338, 230)
        Me.RadGroupBox1.TabIndex = 10
        Me.RadGroupBox1.Text = "Password Requirements:"
        '
        'txtPriorPasswords
        '
        Me.txtPriorPasswords.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtPriorPasswords.Location = New System.Drawing.Point(134, 48)
        Me.txtPriorPasswords.Name = "txtPriorPasswords"
        Me.txtPriorPasswords.Size = New System.Drawing.Size(41, 22)
        Me.txtPriorPasswords.TabIndex = 12
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel4.Location = New System.Drawing.Point(11, 49)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(129, 20)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "Total Prior Passwords:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(127, 188)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(145, 33)
        Me.RadLabel3.TabIndex = 10
        Me.RadLabel3.Text = "(` ~ ! @ # $ % ^ & * ( ) _ - + " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "= { } [ ] \ | : ; "" ' < > , . ? /)"
        '
        'chkMustContainSpecial
        '
        Me.chkMustContainSpecial.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.chkMustContainSpecial.Location = New System.Drawing.Point(11, 186)
        Me.chkMustContainSpecial.Name = "chkMustContainSpecial"
        Me.chkMustContainSpecial.Size = New System.Drawing.Size(126, 20)
        Me.chkMustContainSpecial.TabIndex = 8
        Me.chkMustContainSpecial.Text = "Special Characters "
        '
        'chkMustContainNumbers
        '
        Me.chkMustContainNumbers.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.chkMustContainNumbers.Location = New System.Drawing.Point(11, 165)
        Me.chkMustContainNumbers.Name = "chkMustContainNumbers"
        Me.chkMustContainNumbers.Size = New System.Drawing.Size(102, 20)
        Me.chkMustContainNumbers.TabIndex = 7
        Me.chkMustContainNumbers.Text = "Numbers (0-9)"
        '
        'chkMustContainLower
        '
        Me.chkMustContainLower.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.chkMustContainLower.Location = New System.Drawing.Point(11, 144)
        Me.chkMustContainLower.Name = "chkMustContainLower"
        Me.chkMustContainLower.Size = New System.Drawing.Size(161, 20)
        Me.chkMustContainLower.TabIndex = 6
        Me.chkMustContainLower.Text = "Lower Case Letters (a - z)"
        '
        'chkMustContainUpper
        '
        Me.chkMustContainUpper.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.chkMustContainUpper.Location = New System.Drawing.Point(11, 123)
        Me.chkMustContainUpper.Name = "chkMustContainUpper"
        Me.chkMustContainUpper.Size = New System.Drawing.Size(165, 20)
        Me.chkMustContainUpper.TabIndex = 5
        Me.chkMustContainUpper.Text = "Upper Case Letters (A - Z)"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel2.Location = New System.Drawing.Point(38, 103)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(268, 22)
        Me.RadLabel2.TabIndex = 4
        Me.RadLabel2.Text = "-------- Passwords Must Contain --------"
        '
        'txtExpiresDays
        '
        Me.txtExpiresDays.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtExpiresDays.Location = New System.Drawing.Point(98, 73)
        Me.txtExpiresDays.Name = "txtExpiresDays"
        Me.txtExpiresDays.Size = New System.Drawing.Size(41, 22)
        Me.txtExpiresDays.TabIndex = 3
        '
        'chkExpiresIn
        '
        Me.chkExpiresIn.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.chkExpiresIn.Location = New System.Drawing.Point(11, 76)
        Me.chkExpiresIn.Name = "chkExpiresIn"
        Me.chkExpiresIn.Size = New System.Drawing.Size(172, 20)
        Me.chkExpiresIn.TabIndex = 2
        Me.chkExpiresIn.Text = "Expires Every               Days"
        '
        'txtMinimumLength
        '
        Me.txtMinimumLength.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtMinimumLength.Location = New System.Drawing.Point(117, 23)
        Me.txtMinimumLength.Name = "txtMinimumLength"
        Me.txtMinimumLength.Size = New System.Drawing.Size(41, 22)
        Me.txtMinimumLength.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(11, 24)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(105, 20)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Minimum Length:"
        '
        'cmdOk
        '
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdOk.Location = New System.Drawing.Point(128, 249)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.Size = New System.Drawing.Size(104, 30)
        Me.cmdOk.TabIndex = 11
        Me.cmdOk.Text = "OK"
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdCancel.Location = New System.Drawing.Point(238, 249)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(104, 30)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "Cancel"
        '
        'frmSecurityPasswordRequirements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(344, 284)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdOk)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(313, 255)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSecurityPasswordRequirements"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Password Requirements"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.txtPriorPasswords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMustContainSpecial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMustContainNumbers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMustContainLower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMustContainUpper, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpiresDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkExpiresIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMinimumLength, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents chkMustContainSpecial As Telerik.WinControls.UI.RadCheckBox
	Friend WithEvents chkMustContainNumbers As Telerik.WinControls.UI.RadCheckBox
	Friend WithEvents chkMustContainLower As Telerik.WinControls.UI.RadCheckBox
	Friend WithEvents chkMustContainUpper As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtExpiresDays As Telerik.WinControls.UI.RadTextBox
	Friend WithEvents chkExpiresIn As Telerik.WinControls.UI.RadCheckBox
	Friend WithEvents txtMinimumLength As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents cmdOk As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
	Friend WithEvents txtPriorPasswords As Telerik.WinControls.UI.RadTextBox
	Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
#End Region
End Class
