<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityUserSettings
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
    Public WithEvents cmdSave As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
    Public WithEvents txtUserName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents lblComplexity As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblGroupDescription As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblUserName As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblBelongsTo As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraData As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents tvwRestrictions As Telerik.WinControls.UI.RadTreeView
    Public WithEvents lblRestrictBanks As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraRestrictions As Telerik.WinControls.UI.RadGroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurityUserSettings))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdSave = New Telerik.WinControls.UI.RadButton()
		Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
		Me.fraData = New Telerik.WinControls.UI.RadGroupBox()
		Me.btnEnableDisableUser = New Telerik.WinControls.UI.RadButton()
		Me.btnResetPassword = New Telerik.WinControls.UI.RadButton()
		Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
		Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
		Me.txtMiddle = New Telerik.WinControls.UI.RadTextBox()
		Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
		Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
		Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
		Me.uxUnlockUser = New Telerik.WinControls.UI.RadButton()
		Me.cboGroups = New Telerik.WinControls.UI.RadDropDownList()
		Me.txtUserName = New Telerik.WinControls.UI.RadTextBox()
		Me.lblComplexity = New Telerik.WinControls.UI.RadLabel()
		Me.lblGroupDescription = New Telerik.WinControls.UI.RadLabel()
		Me.lblUserName = New Telerik.WinControls.UI.RadLabel()
		Me.lblBelongsTo = New Telerik.WinControls.UI.RadLabel()
		Me.fraRestrictions = New Telerik.WinControls.UI.RadGroupBox()
		Me.lvwBankRestrictions = New Telerik.WinControls.UI.RadCheckedListBox()
		Me.tvwRestrictions = New Telerik.WinControls.UI.RadTreeView()
		Me.lblRestrictBanks = New Telerik.WinControls.UI.RadLabel()
		Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
		Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
		CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraData, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraData.SuspendLayout()
		CType(Me.btnEnableDisableUser, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.btnResetPassword, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uxUnlockUser, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cboGroups, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblComplexity, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGroupDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblBelongsTo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.fraRestrictions.SuspendLayout()
		CType(Me.lvwBankRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.tvwRestrictions, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRestrictBanks, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdSave
		'
		Me.cmdSave.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
		Me.cmdSave.Location = New System.Drawing.Point(445, 397)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(158, 35)
		Me.cmdSave.TabIndex = 11
		Me.cmdSave.Text = "&Save"
		'
		'cmdCancel
		'
		Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
		Me.cmdCancel.Location = New System.Drawing.Point(607, 397)
		Me.cmdCancel.Name = "cmdCancel"
		Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdCancel.Size = New System.Drawing.Size(158, 35)
		Me.cmdCancel.TabIndex = 12
		Me.cmdCancel.Text = "&Cancel"
		'
		'fraData
		'
		Me.fraData.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.fraData.Controls.Add(Me.btnEnableDisableUser)
		Me.fraData.Controls.Add(Me.btnResetPassword)
		Me.fraData.Controls.Add(Me.txtLastName)
		Me.fraData.Controls.Add(Me.RadLabel3)
		Me.fraData.Controls.Add(Me.txtMiddle)
		Me.fraData.Controls.Add(Me.RadLabel2)
		Me.fraData.Controls.Add(Me.txtFirstName)
		Me.fraData.Controls.Add(Me.RadLabel1)
		Me.fraData.Controls.Add(Me.uxUnlockUser)
		Me.fraData.Controls.Add(Me.cboGroups)
		Me.fraData.Controls.Add(Me.txtUserName)
		Me.fraData.Controls.Add(Me.lblComplexity)
		Me.fraData.Controls.Add(Me.lblGroupDescription)
		Me.fraData.Controls.Add(Me.lblUserName)
		Me.fraData.Controls.Add(Me.lblBelongsTo)
		Me.fraData.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.fraData.HeaderText = "User Information"
		Me.fraData.Location = New System.Drawing.Point(5, 5)
		Me.fraData.Name = "fraData"
		Me.fraData.Padding = New System.Windows.Forms.Padding(0)
		Me.fraData.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraData.Size = New System.Drawing.Size(434, 427)
		Me.fraData.TabIndex = 13
		Me.fraData.TabStop = False
		Me.fraData.Text = "User Information"
		'
		'btnEnableDisableUser
		'
		Me.btnEnableDisableUser.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
		Me.btnEnableDisableUser.Location = New System.Drawing.Point(149, 198)
		Me.btnEnableDisableUser.Name = "btnEnableDisableUser"
		Me.btnEnableDisableUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnEnableDisableUser.Size = New System.Drawing.Size(97, 28)
		Me.btnEnableDisableUser.TabIndex = 35
		Me.btnEnableDisableUser.Text = "Disable User"
		'
		'btnResetPassword
		'
		Me.btnResetPassword.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
		Me.btnResetPassword.Location = New System.Drawing.Point(252, 101)
		Me.btnResetPassword.Name = "btnResetPassword"
		Me.btnResetPassword.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.btnResetPassword.Size = New System.Drawing.Size(124, 28)
		Me.btnResetPassword.TabIndex = 34
		Me.btnResetPassword.Text = "Reset Password"
		'
		'txtLastName
		'
		Me.txtLastName.AcceptsReturn = True
		Me.txtLastName.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.txtLastName.Location = New System.Drawing.Point(93, 159)
		Me.txtLastName.MaxLength = 50
		Me.txtLastName.Name = "txtLastName"
		Me.txtLastName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtLastName.Size = New System.Drawing.Size(153, 25)
		Me.txtLastName.TabIndex = 32
		'
		'RadLabel3
		'
		Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.RadLabel3.Location = New System.Drawing.Point(18, 160)
		Me.RadLabel3.Name = "RadLabel3"
		Me.RadLabel3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadLabel3.Size = New System.Drawing.Size(79, 23)
		Me.RadLabel3.TabIndex = 33
		Me.RadLabel3.Text = "Last Name:"
		'
		'txtMiddle
		'
		Me.txtMiddle.AcceptsReturn = True
		Me.txtMiddle.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.txtMiddle.Location = New System.Drawing.Point(94, 130)
		Me.txtMiddle.MaxLength = 50
		Me.txtMiddle.Name = "txtMiddle"
		Me.txtMiddle.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtMiddle.Size = New System.Drawing.Size(152, 25)
		Me.txtMiddle.TabIndex = 30
		'
		'RadLabel2
		'
		Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.RadLabel2.Location = New System.Drawing.Point(4, 131)
		Me.RadLabel2.Name = "RadLabel2"
		Me.RadLabel2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadLabel2.Size = New System.Drawing.Size(99, 23)
		Me.RadLabel2.TabIndex = 31
		Me.RadLabel2.Text = "Middle Name:"
		'
		'txtFirstName
		'
		Me.txtFirstName.AcceptsReturn = True
		Me.txtFirstName.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.txtFirstName.Location = New System.Drawing.Point(93, 103)
		Me.txtFirstName.MaxLength = 50
		Me.txtFirstName.Name = "txtFirstName"
		Me.txtFirstName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtFirstName.Size = New System.Drawing.Size(153, 25)
		Me.txtFirstName.TabIndex = 28
		'
		'RadLabel1
		'
		Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.RadLabel1.Location = New System.Drawing.Point(16, 104)
		Me.RadLabel1.Name = "RadLabel1"
		Me.RadLabel1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RadLabel1.Size = New System.Drawing.Size(81, 23)
		Me.RadLabel1.TabIndex = 29
		Me.RadLabel1.Text = "First Name:"
		'
		'uxUnlockUser
		'
		Me.uxUnlockUser.Font = New System.Drawing.Font("Segoe UI", 11.0!, System.Drawing.FontStyle.Bold)
		Me.uxUnlockUser.Location = New System.Drawing.Point(21, 198)
		Me.uxUnlockUser.Name = "uxUnlockUser"
		Me.uxUnlockUser.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.uxUnlockUser.Size = New System.Drawing.Size(97, 28)
		Me.uxUnlockUser.TabIndex = 27
		Me.uxUnlockUser.Text = "Unlock User"
		'
		'cboGroups
		'
		Me.cboGroups.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
		Me.cboGroups.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.cboGroups.Location = New System.Drawing.Point(100, 52)
		Me.cboGroups.Name = "cboGroups"
		Me.cboGroups.Size = New System.Drawing.Size(263, 25)
		Me.cboGroups.TabIndex = 26
		'
		'txtUserName
		'
		Me.txtUserName.AcceptsReturn = True
		Me.txtUserName.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.txtUserName.Location = New System.Drawing.Point(98, 24)
		Me.txtUserName.MaxLength = 50
		Me.txtUserName.Name = "txtUserName"
		Me.txtUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.txtUserName.Size = New System.Drawing.Size(327, 25)
		Me.txtUserName.TabIndex = 1
		Me.txtUserName.Text = "txtUserName"
		'
		'lblComplexity
		'
		Me.lblComplexity.Location = New System.Drawing.Point(26, 316)
		Me.lblComplexity.Name = "lblComplexity"
		Me.lblComplexity.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblComplexity.Size = New System.Drawing.Size(2, 2)
		Me.lblComplexity.TabIndex = 25
		'
		'lblGroupDescription
		'
		Me.lblGroupDescription.Location = New System.Drawing.Point(100, 78)
		Me.lblGroupDescription.Name = "lblGroupDescription"
		Me.lblGroupDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblGroupDescription.Size = New System.Drawing.Size(94, 18)
		Me.lblGroupDescription.TabIndex = 22
		Me.lblGroupDescription.Text = "belongs to Group"
		'
		'lblUserName
		'
		Me.lblUserName.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.lblUserName.Location = New System.Drawing.Point(19, 25)
		Me.lblUserName.Name = "lblUserName"
		Me.lblUserName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblUserName.Size = New System.Drawing.Size(83, 23)
		Me.lblUserName.TabIndex = 20
		Me.lblUserName.Text = "User Name:"
		'
		'lblBelongsTo
		'
		Me.lblBelongsTo.Font = New System.Drawing.Font("Segoe UI", 10.75!)
		Me.lblBelongsTo.Location = New System.Drawing.Point(21, 52)
		Me.lblBelongsTo.Name = "lblBelongsTo"
		Me.lblBelongsTo.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblBelongsTo.Size = New System.Drawing.Size(83, 23)
		Me.lblBelongsTo.TabIndex = 19
		Me.lblBelongsTo.Text = "Belongs To:"
		'
		'fraRestrictions
		'
		Me.fraRestrictions.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
		Me.fraRestrictions.BackColor = System.Drawing.Color.White
		Me.fraRestrictions.Controls.Add(Me.lvwBankRestrictions)
		Me.fraRestrictions.Controls.Add(Me.tvwRestrictions)
		Me.fraRestrictions.Controls.Add(Me.lblRestrictBanks)
		Me.fraRestrictions.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.fraRestrictions.HeaderText = "Restrictions"
		Me.fraRestrictions.Location = New System.Drawing.Point(443, 5)
		Me.fraRestrictions.Name = "fraRestrictions"
		Me.fraRestrictions.Padding = New System.Windows.Forms.Padding(0)
		Me.fraRestrictions.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.fraRestrictions.Size = New System.Drawing.Size(327, 388)
		Me.fraRestrictions.TabIndex = 23
		Me.fraRestrictions.TabStop = False
		Me.fraRestrictions.Text = "Restrictions"
		'
		'lvwBankRestrictions
		'
		Me.lvwBankRestrictions.Location = New System.Drawing.Point(5, 267)
		Me.lvwBankRestrictions.Name = "lvwBankRestrictions"
		Me.lvwBankRestrictions.Size = New System.Drawing.Size(317, 109)
		Me.lvwBankRestrictions.TabIndex = 27
		'
		'tvwRestrictions
		'
		Me.tvwRestrictions.CheckBoxes = True
		Me.tvwRestrictions.Location = New System.Drawing.Point(5, 23)
		Me.tvwRestrictions.Name = "tvwRestrictions"
		Me.tvwRestrictions.Size = New System.Drawing.Size(317, 215)
		Me.tvwRestrictions.SpacingBetweenNodes = -1
		Me.tvwRestrictions.TabIndex = 9
		'
		'lblRestrictBanks
		'
		Me.lblRestrictBanks.BackColor = System.Drawing.Color.White
		Me.lblRestrictBanks.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblRestrictBanks.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblRestrictBanks.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRestrictBanks.Location = New System.Drawing.Point(5, 242)
		Me.lblRestrictBanks.Name = "lblRestrictBanks"
		Me.lblRestrictBanks.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblRestrictBanks.Size = New System.Drawing.Size(190, 18)
		Me.lblRestrictBanks.TabIndex = 26
		Me.lblRestrictBanks.Text = "Restrict the following banks:"
		'
		'RadStatusStrip1
		'
		Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadLabelElement1})
		Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 436)
		Me.RadStatusStrip1.Name = "RadStatusStrip1"
		Me.RadStatusStrip1.Size = New System.Drawing.Size(774, 29)
		Me.RadStatusStrip1.TabIndex = 25
		'
		'RadLabelElement1
		'
		Me.RadLabelElement1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
		Me.RadLabelElement1.Name = "RadLabelElement1"
		Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, False)
		Me.RadLabelElement1.Text = "Note: Checked Boxes mean the restriction is in place"
		Me.RadLabelElement1.TextWrap = True
		'
		'frmSecurityUserSettings
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(774, 465)
		Me.Controls.Add(Me.RadStatusStrip1)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdCancel)
		Me.Controls.Add(Me.fraData)
		Me.Controls.Add(Me.fraRestrictions)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(69, 94)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSecurityUserSettings"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.RootElement.ApplyShapeToControl = True
		Me.ShowInTaskbar = False
		Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
		Me.Text = "Security Settings for "
		CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraData, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraData.ResumeLayout(False)
		Me.fraData.PerformLayout()
		CType(Me.btnEnableDisableUser, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.btnResetPassword, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtMiddle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uxUnlockUser, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cboGroups, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtUserName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblComplexity, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGroupDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblUserName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblBelongsTo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
		Me.fraRestrictions.ResumeLayout(False)
		Me.fraRestrictions.PerformLayout()
		CType(Me.lvwBankRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.tvwRestrictions, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRestrictBanks, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
    Friend WithEvents cboGroups As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Public WithEvents uxUnlockUser As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Public WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents txtMiddle As Telerik.WinControls.UI.RadTextBox
    Public WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents btnResetPassword As Telerik.WinControls.UI.RadButton
    Friend WithEvents lvwBankRestrictions As Telerik.WinControls.UI.RadCheckedListBox
    Public WithEvents btnEnableDisableUser As Telerik.WinControls.UI.RadButton
#End Region
End Class
