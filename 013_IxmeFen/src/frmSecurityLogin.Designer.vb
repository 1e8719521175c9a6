<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityLogin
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
	Public WithEvents Picture1 As System.Windows.Forms.PictureBox
	Public WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
	Public WithEvents cmdLogin As Telerik.WinControls.UI.RadButton
	Public WithEvents txtUserName As Telerik.WinControls.UI.RadTextBox
	Public WithEvents _lblLabels_1 As Telerik.WinControls.UI.RadLabel
	Public WithEvents _lblLabels_0 As Telerik.WinControls.UI.RadLabel
	Public WithEvents fraLogin As Telerik.WinControls.UI.RadGroupBox
	Public WithEvents cmdCancelChange As Telerik.WinControls.UI.RadButton
	Public WithEvents cmdSaveChange As Telerik.WinControls.UI.RadButton
	Public WithEvents picPasswordFail As System.Windows.Forms.PictureBox
	Public WithEvents picPasswordGood As System.Windows.Forms.PictureBox
	Public WithEvents txtPasswordConfirm As Telerik.WinControls.UI.RadButtonTextBox
	Public WithEvents txtPasswordNew As Telerik.WinControls.UI.RadButtonTextBox
	Public WithEvents lblComplexity As Telerik.WinControls.UI.RadLabel
	Public WithEvents lblPassword As Telerik.WinControls.UI.RadLabel
	Public WithEvents lblPasswordConfirm As Telerik.WinControls.UI.RadLabel
	Public WithEvents lblExplanation As Telerik.WinControls.UI.RadLabel
	Public WithEvents fraChangePassword As Telerik.WinControls.UI.RadGroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurityLogin))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.Picture1 = New System.Windows.Forms.PictureBox()
		Me.fraLogin = New Telerik.WinControls.UI.RadGroupBox()
		Me.txtPassword = New Telerik.WinControls.UI.RadButtonTextBox()
		Me.RadButtonElement1 = New Telerik.WinControls.UI.RadButtonElement()
		Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
		Me.cmdLogin = New Telerik.WinControls.UI.RadButton()
		Me.txtUserName = New Telerik.WinControls.UI.RadTextBox()
		Me._lblLabels_1 = New Telerik.WinControls.UI.RadLabel()
		Me._lblLabels_0 = New Telerik.WinControls.UI.RadLabel()
		Me.fraChangePassword = New Telerik.WinControls.UI.RadGroupBox()
		Me.uxOldPassword = New Telerik.WinControls.UI.RadButtonTextBox()
		Me.radbuttonelementoldPass = New Telerik.WinControls.UI.RadButtonElement()
		Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
		Me.cmdCancelChange = New Telerik.WinControls.UI.RadButton()
		Me.cmdSaveChange = New Telerik.WinControls.UI.RadButton()
		Me.picPasswordFail = New System.Windows.Forms.PictureBox()
		Me.picPasswordGood = New System.Windows.Forms.PictureBox()
		Me.txtPasswordConfirm = New Telerik.WinControls.UI.RadButtonTextBox()
		Me.radbuttonelementnewPassConfirm = New Telerik.WinControls.UI.RadButtonElement()
		Me.txtPasswordNew = New Telerik.WinControls.UI.RadButtonTextBox()
		Me.radbuttonelementnewPass = New Telerik.WinControls.UI.RadButtonElement()
		Me.lblComplexity = New Telerik.WinControls.UI.RadLabel()
		Me.lblPassword = New Telerik.WinControls.UI.RadLabel()
		Me.lblPasswordConfirm = New Telerik.WinControls.UI.RadLabel()
		Me.lblExplanation = New Telerik.WinControls.UI.RadLabel()
		CType(Me.Picture1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.fraLogin,System.ComponentModel.ISupportInitialize).BeginInit
		Me.fraLogin.SuspendLayout
		CType(Me.txtPassword,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.cmdCancel,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.cmdLogin,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtUserName,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me._lblLabels_1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me._lblLabels_0,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.fraChangePassword,System.ComponentModel.ISupportInitialize).BeginInit
		Me.fraChangePassword.SuspendLayout
		CType(Me.uxOldPassword,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.RadLabel1,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.cmdCancelChange,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.cmdSaveChange,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.picPasswordFail,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.picPasswordGood,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtPasswordConfirm,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtPasswordNew,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblComplexity,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblPassword,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblPasswordConfirm,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblExplanation,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
		Me.SuspendLayout
		'
		'Picture1
		'
		Me.Picture1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191,Byte),Integer), CType(CType(219,Byte),Integer), CType(CType(255,Byte),Integer))
		Me.Picture1.Cursor = System.Windows.Forms.Cursors.Default
		Me.Picture1.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.Picture1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.Picture1.Image = CType(resources.GetObject("Picture1.Image"),System.Drawing.Image)
		Me.Picture1.Location = New System.Drawing.Point(62, 0)
		Me.Picture1.Name = "Picture1"
		Me.Picture1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.Picture1.Size = New System.Drawing.Size(259, 52)
		Me.Picture1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.Picture1.TabIndex = 20
		Me.Picture1.TabStop = false
		'
		'fraLogin
		'
		Me.fraLogin.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.fraLogin.Controls.Add(txtPassword)
		Me.fraLogin.Controls.Add(cmdCancel)
		Me.fraLogin.Controls.Add(cmdLogin)
		Me.fraLogin.Controls.Add(txtUserName)
		Me.fraLogin.Controls.Add(_lblLabels_1)
		Me.fraLogin.Controls.Add(_lblLabels_0)
		Me.fraLogin.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.fraLogin.ForeColor = System.Drawing.SystemColors.WindowText
		Me.fraLogin.HeaderText = "Login Credentials"
		Me.fraLogin.Location = New System.Drawing.Point(3, 74)
		Me.fraLogin.Name = "fraLogin"
		Me.fraLogin.Padding = New System.Windows.Forms.Padding(0)
		Me.fraLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraLogin.Size = New System.Drawing.Size(341, 172)
		Me.fraLogin.TabIndex = 10
		Me.fraLogin.Text = "Login Credentials"
		'
		'txtPassword
		'
		Me.txtPassword.AutoSize = false
		Me.txtPassword.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.txtPassword.Location = New System.Drawing.Point(95, 65)
		Me.txtPassword.Name = "txtPassword"
		Me.txtPassword.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.RadButtonElement1})
		Me.txtPassword.Size = New System.Drawing.Size(194, 30)
		Me.txtPassword.TabIndex = 2
		'
		'RadButtonElement1
		'
		Me.RadButtonElement1.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
		Me.RadButtonElement1.Image = My.Resources.Resources.icons8_eye_24
		Me.RadButtonElement1.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.RadButtonElement1.Name = "RadButtonElement1"
		Me.RadButtonElement1.ShowBorder = false
		Me.RadButtonElement1.Text = "RadButtonElement1"
		Me.RadButtonElement1.GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		Me.RadButtonElement1.GetChildAt(2).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		'
		'cmdCancel
		'
		Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdCancel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(21,Byte),Integer), CType(CType(66,Byte),Integer), CType(CType(139,Byte),Integer))
		Me.cmdCancel.Location = New System.Drawing.Point(206, 129)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(95, 33)
		Me.cmdCancel.TabIndex = 4
		Me.cmdCancel.Text = "Cancel"
		'
		'cmdLogin
		'
		Me.cmdLogin.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.cmdLogin.Location = New System.Drawing.Point(97, 129)
		Me.cmdLogin.Name = "cmdLogin"
		Me.cmdLogin.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdLogin.Size = New System.Drawing.Size(95, 33)
		Me.cmdLogin.TabIndex = 3
		Me.cmdLogin.Text = "&Login"
		'
		'txtUserName
		'
		Me.txtUserName.AcceptsReturn = true
		Me.txtUserName.AutoSize = false
		Me.txtUserName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.txtUserName.Location = New System.Drawing.Point(95, 28)
		Me.txtUserName.MaxLength = 0
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserName.Size = New System.Drawing.Size(194, 30)
		Me.txtUserName.TabIndex = 1
		'
		'_lblLabels_1
		'
		Me._lblLabels_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me._lblLabels_1.Location = New System.Drawing.Point(26, 69)
		Me._lblLabels_1.Name = "_lblLabels_1"
		Me._lblLabels_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_1.Size = New System.Drawing.Size(65, 21)
		Me._lblLabels_1.TabIndex = 12
		Me._lblLabels_1.Text = "&Password:"
		'
		'_lblLabels_0
		'
		Me._lblLabels_0.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me._lblLabels_0.Location = New System.Drawing.Point(45, 32)
		Me._lblLabels_0.Name = "_lblLabels_0"
		Me._lblLabels_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblLabels_0.Size = New System.Drawing.Size(43, 21)
		Me._lblLabels_0.TabIndex = 11
		Me._lblLabels_0.Text = "&Login:"
		'
		'fraChangePassword
		'
		Me.fraChangePassword.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.fraChangePassword.Controls.Add(uxOldPassword)
		Me.fraChangePassword.Controls.Add(RadLabel1)
		Me.fraChangePassword.Controls.Add(cmdCancelChange)
		Me.fraChangePassword.Controls.Add(cmdSaveChange)
		Me.fraChangePassword.Controls.Add(picPasswordFail)
		Me.fraChangePassword.Controls.Add(picPasswordGood)
		Me.fraChangePassword.Controls.Add(txtPasswordConfirm)
		Me.fraChangePassword.Controls.Add(txtPasswordNew)
		Me.fraChangePassword.Controls.Add(lblComplexity)
		Me.fraChangePassword.Controls.Add(lblPassword)
		Me.fraChangePassword.Controls.Add(lblPasswordConfirm)
		Me.fraChangePassword.Controls.Add(lblExplanation)
		Me.fraChangePassword.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.fraChangePassword.HeaderText = "Change Password"
		Me.fraChangePassword.Location = New System.Drawing.Point(6, 58)
		Me.fraChangePassword.Name = "fraChangePassword"
		Me.fraChangePassword.Padding = New System.Windows.Forms.Padding(0)
		Me.fraChangePassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraChangePassword.Size = New System.Drawing.Size(412, 229)
		Me.fraChangePassword.TabIndex = 13
		Me.fraChangePassword.Text = "Change Password"
		Me.fraChangePassword.Visible = false
		'
		'uxOldPassword
		'
		Me.uxOldPassword.AcceptsReturn = true
		Me.uxOldPassword.AutoSize = false
		Me.uxOldPassword.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.uxOldPassword.Location = New System.Drawing.Point(125, 43)
		Me.uxOldPassword.MaxLength = 50
		Me.uxOldPassword.Name = "uxOldPassword"
		Me.uxOldPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.uxOldPassword.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.radbuttonelementoldPass})
		Me.uxOldPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.uxOldPassword.Size = New System.Drawing.Size(184, 30)
		Me.uxOldPassword.TabIndex = 4
		Me.uxOldPassword.Text = "RadTextBox1"
		'
		'radbuttonelementoldPass
		'
		Me.radbuttonelementoldPass.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
		Me.radbuttonelementoldPass.Image = My.Resources.Resources.icons8_eye_24
		Me.radbuttonelementoldPass.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.radbuttonelementoldPass.Name = "radbuttonelementoldPass"
		Me.radbuttonelementoldPass.ShowBorder = false
		Me.radbuttonelementoldPass.Text = "RadButtonElement2"
		Me.radbuttonelementoldPass.GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		Me.radbuttonelementoldPass.GetChildAt(2).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		'
		'RadLabel1
		'
		Me.RadLabel1.BackColor = System.Drawing.Color.Transparent
		Me.RadLabel1.Cursor = System.Windows.Forms.Cursors.Default
		Me.RadLabel1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.RadLabel1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.RadLabel1.Location = New System.Drawing.Point(28, 48)
		Me.RadLabel1.Name = "RadLabel1"
		Me.RadLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadLabel1.Size = New System.Drawing.Size(94, 18)
		Me.RadLabel1.TabIndex = 21
		Me.RadLabel1.Text = "Old Password:"
		'
		'cmdCancelChange
		'
		Me.cmdCancelChange.Location = New System.Drawing.Point(327, 78)
		Me.cmdCancelChange.Name = "cmdCancelChange"
		Me.cmdCancelChange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancelChange.Size = New System.Drawing.Size(80, 30)
		Me.cmdCancelChange.TabIndex = 9
		Me.cmdCancelChange.Text = "Cancel"
		'
		'cmdSaveChange
		'
		Me.cmdSaveChange.Location = New System.Drawing.Point(327, 43)
		Me.cmdSaveChange.Name = "cmdSaveChange"
		Me.cmdSaveChange.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSaveChange.Size = New System.Drawing.Size(80, 30)
		Me.cmdSaveChange.TabIndex = 8
		Me.cmdSaveChange.Text = "Save"
		'
		'picPasswordFail
		'
		Me.picPasswordFail.Image = CType(resources.GetObject("picPasswordFail.Image"),System.Drawing.Image)
		Me.picPasswordFail.Location = New System.Drawing.Point(312, 114)
		Me.picPasswordFail.Name = "picPasswordFail"
		Me.picPasswordFail.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picPasswordFail.Size = New System.Drawing.Size(16, 16)
		Me.picPasswordFail.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPasswordFail.TabIndex = 18
		Me.picPasswordFail.TabStop = false
		'
		'picPasswordGood
		'
		Me.picPasswordGood.Image = CType(resources.GetObject("picPasswordGood.Image"),System.Drawing.Image)
		Me.picPasswordGood.Location = New System.Drawing.Point(312, 113)
		Me.picPasswordGood.Name = "picPasswordGood"
		Me.picPasswordGood.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.picPasswordGood.Size = New System.Drawing.Size(16, 16)
		Me.picPasswordGood.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
		Me.picPasswordGood.TabIndex = 17
		Me.picPasswordGood.TabStop = false
		'
		'txtPasswordConfirm
		'
		Me.txtPasswordConfirm.AcceptsReturn = true
		Me.txtPasswordConfirm.AutoSize = false
		Me.txtPasswordConfirm.Cursor = System.Windows.Forms.Cursors.IBeam
		Me.txtPasswordConfirm.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtPasswordConfirm.Location = New System.Drawing.Point(125, 109)
		Me.txtPasswordConfirm.MaxLength = 50
		Me.txtPasswordConfirm.Name = "txtPasswordConfirm"
		Me.txtPasswordConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPasswordConfirm.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.radbuttonelementnewPassConfirm})
		Me.txtPasswordConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPasswordConfirm.Size = New System.Drawing.Size(184, 30)
		Me.txtPasswordConfirm.TabIndex = 6
		Me.txtPasswordConfirm.Text = "txtPasswordConfirm"
		'
		'radbuttonelementnewPassConfirm
		'
		Me.radbuttonelementnewPassConfirm.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
		Me.radbuttonelementnewPassConfirm.Image = My.Resources.Resources.icons8_eye_24
		Me.radbuttonelementnewPassConfirm.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.radbuttonelementnewPassConfirm.Name = "radbuttonelementnewPassConfirm"
		Me.radbuttonelementnewPassConfirm.ShowBorder = false
		Me.radbuttonelementnewPassConfirm.Text = "RadButtonElement4"
		Me.radbuttonelementnewPassConfirm.GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		Me.radbuttonelementnewPassConfirm.GetChildAt(2).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		'
		'txtPasswordNew
		'
		Me.txtPasswordNew.AcceptsReturn = true
		Me.txtPasswordNew.AutoSize = false
		Me.txtPasswordNew.ImeMode = System.Windows.Forms.ImeMode.Disable
		Me.txtPasswordNew.Location = New System.Drawing.Point(125, 75)
		Me.txtPasswordNew.MaxLength = 50
		Me.txtPasswordNew.Name = "txtPasswordNew"
		Me.txtPasswordNew.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.txtPasswordNew.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.radbuttonelementnewPass})
		Me.txtPasswordNew.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtPasswordNew.Size = New System.Drawing.Size(184, 30)
		Me.txtPasswordNew.TabIndex = 5
		Me.txtPasswordNew.Text = "txtPasswordNew"
		'
		'radbuttonelementnewPass
		'
		Me.radbuttonelementnewPass.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
		Me.radbuttonelementnewPass.Image = My.Resources.Resources.icons8_eye_24
		Me.radbuttonelementnewPass.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
		Me.radbuttonelementnewPass.Name = "radbuttonelementnewPass"
		Me.radbuttonelementnewPass.ShowBorder = false
		Me.radbuttonelementnewPass.Text = "RadButtonElement3"
		Me.radbuttonelementnewPass.GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		Me.radbuttonelementnewPass.GetChildAt(2).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
		'
		'lblComplexity
		'
		Me.lblComplexity.Location = New System.Drawing.Point(8, 161)
		Me.lblComplexity.Name = "lblComplexity"
		Me.lblComplexity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblComplexity.Size = New System.Drawing.Size(74, 18)
		Me.lblComplexity.TabIndex = 19
		Me.lblComplexity.Text = "lblComplexity"
		'
		'lblPassword
		'
		Me.lblPassword.BackColor = System.Drawing.Color.Transparent
		Me.lblPassword.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPassword.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblPassword.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPassword.Location = New System.Drawing.Point(21, 80)
		Me.lblPassword.Name = "lblPassword"
		Me.lblPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPassword.Size = New System.Drawing.Size(100, 18)
		Me.lblPassword.TabIndex = 16
		Me.lblPassword.Text = "New Password:"
		'
		'lblPasswordConfirm
		'
		Me.lblPasswordConfirm.BackColor = System.Drawing.Color.Transparent
		Me.lblPasswordConfirm.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblPasswordConfirm.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblPasswordConfirm.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblPasswordConfirm.Location = New System.Drawing.Point(5, 111)
		Me.lblPasswordConfirm.Name = "lblPasswordConfirm"
		Me.lblPasswordConfirm.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblPasswordConfirm.Size = New System.Drawing.Size(120, 18)
		Me.lblPasswordConfirm.TabIndex = 15
		Me.lblPasswordConfirm.Text = "Confirm Password:"
		'
		'lblExplanation
		'
		Me.lblExplanation.BackColor = System.Drawing.Color.Transparent
		Me.lblExplanation.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblExplanation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
		Me.lblExplanation.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblExplanation.Location = New System.Drawing.Point(8, 20)
		Me.lblExplanation.Name = "lblExplanation"
		Me.lblExplanation.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblExplanation.Size = New System.Drawing.Size(312, 18)
		Me.lblExplanation.TabIndex = 14
		Me.lblExplanation.Text = "You must change your password before continuing."
		'
		'frmSecurityLogin
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.CancelButton = Me.cmdCancel
		Me.ClientSize = New System.Drawing.Size(348, 251)
		Me.Controls.Add(Me.Picture1)
		Me.Controls.Add(Me.fraLogin)
		Me.Controls.Add(Me.fraChangePassword)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
		Me.KeyPreview = true
		Me.Location = New System.Drawing.Point(282, 234)
		Me.MaximizeBox = false
		Me.MinimizeBox = false
		Me.Name = "frmSecurityLogin"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RootElement.ApplyShapeToControl = true
		Me.ShowInTaskbar = false
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Login"
		CType(Me.Picture1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.fraLogin,System.ComponentModel.ISupportInitialize).EndInit
		Me.fraLogin.ResumeLayout(false)
		Me.fraLogin.PerformLayout
		CType(Me.txtPassword,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cmdCancel,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cmdLogin,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtUserName,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me._lblLabels_1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me._lblLabels_0,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.fraChangePassword,System.ComponentModel.ISupportInitialize).EndInit
		Me.fraChangePassword.ResumeLayout(false)
		Me.fraChangePassword.PerformLayout
		CType(Me.uxOldPassword,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.RadLabel1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cmdCancelChange,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.cmdSaveChange,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.picPasswordFail,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.picPasswordGood,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPasswordConfirm,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPasswordNew,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblComplexity,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPassword,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPasswordConfirm,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblExplanation,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit
		Me.ResumeLayout(false)
		Me.PerformLayout
	End Sub
	Public WithEvents uxOldPassword As Telerik.WinControls.UI.RadButtonTextBox
    Public WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPassword As Telerik.WinControls.UI.RadButtonTextBox
    Friend WithEvents RadButtonElement1 As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents radbuttonelementoldPass As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents radbuttonelementnewPassConfirm As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents radbuttonelementnewPass As Telerik.WinControls.UI.RadButtonElement
#End Region
End Class
