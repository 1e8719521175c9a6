<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecurityUsers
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecurityUsers))
		Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
		Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
		Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
		Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
		Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
		Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
		Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.ssToolBar = New System.Windows.Forms.ToolStrip()
		Me.ID_AddUser = New System.Windows.Forms.ToolStripButton()
		Me.ID_DisableSecurity = New System.Windows.Forms.ToolStripButton()
		Me.ID_PasswordOptions = New System.Windows.Forms.ToolStripButton()
		Me.uxUsers = New Telerik.WinControls.UI.RadGridView()
		Me.ssToolBar.SuspendLayout()
		CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.uxUsers.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'ssToolBar
		'
		Me.ssToolBar.AutoSize = False
		Me.ssToolBar.ImageScalingSize = New System.Drawing.Size(30, 30)
		Me.ssToolBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ID_AddUser, Me.ID_DisableSecurity, Me.ID_PasswordOptions})
		Me.ssToolBar.Location = New System.Drawing.Point(0, 0)
		Me.ssToolBar.Name = "ssToolBar"
		Me.ssToolBar.Size = New System.Drawing.Size(968, 43)
		Me.ssToolBar.TabIndex = 1
		Me.ssToolBar.Text = "ToolStrip1"
		'
		'ID_AddUser
		'
		Me.ID_AddUser.AutoSize = False
		Me.ID_AddUser.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ID_AddUser.Image = CType(resources.GetObject("ID_AddUser.Image"), System.Drawing.Image)
		Me.ID_AddUser.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ID_AddUser.Name = "ID_AddUser"
		Me.ID_AddUser.Size = New System.Drawing.Size(40, 57)
		Me.ID_AddUser.Text = "Add New User"
		'
		'ID_DisableSecurity
		'
		Me.ID_DisableSecurity.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ID_DisableSecurity.Image = CType(resources.GetObject("ID_DisableSecurity.Image"), System.Drawing.Image)
		Me.ID_DisableSecurity.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ID_DisableSecurity.Name = "ID_DisableSecurity"
		Me.ID_DisableSecurity.Size = New System.Drawing.Size(34, 40)
		Me.ID_DisableSecurity.Text = "Disable Security"
		'
		'ID_PasswordOptions
		'
		Me.ID_PasswordOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.ID_PasswordOptions.Image = CType(resources.GetObject("ID_PasswordOptions.Image"), System.Drawing.Image)
		Me.ID_PasswordOptions.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.ID_PasswordOptions.Name = "ID_PasswordOptions"
		Me.ID_PasswordOptions.Size = New System.Drawing.Size(34, 40)
		Me.ID_PasswordOptions.Text = "Password Options"
		'
		'uxUsers
		'
		Me.uxUsers.Font = New System.Drawing.Font("Segoe UI", 9.5!)
		Me.uxUsers.Location = New System.Drawing.Point(0, 47)
		Me.uxUsers.MasterTemplate.AllowAddNewRow = False
		Me.uxUsers.MasterTemplate.AllowDeleteRow = False
		Me.uxUsers.MasterTemplate.AllowEditRow = False
		Me.uxUsers.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
		GridViewTextBoxColumn1.FieldName = "emailAddress"
		GridViewTextBoxColumn1.HeaderText = "User Login"
		GridViewTextBoxColumn1.Name = "emailAddress"
		GridViewTextBoxColumn1.Width = 190
		GridViewTextBoxColumn2.FieldName = "Name"
		GridViewTextBoxColumn2.HeaderText = "Name"
		GridViewTextBoxColumn2.Name = "Name"
		GridViewTextBoxColumn2.Width = 190
		GridViewTextBoxColumn3.FieldName = "Role"
		GridViewTextBoxColumn3.HeaderText = "Role"
		GridViewTextBoxColumn3.Name = "Role"
		GridViewTextBoxColumn3.Width = 190
		GridViewDateTimeColumn2.FieldName = "LastLoginDate"
		GridViewDateTimeColumn2.HeaderText = "Last Login Date"
		GridViewDateTimeColumn2.Name = "LastLoginDate"
		GridViewDateTimeColumn2.Width = 163
		GridViewDateTimeColumn3.FieldName = "LastUpdated"
		GridViewDateTimeColumn3.HeaderText = "Last Updated"
		GridViewDateTimeColumn3.Name = "LastUpdated"
		GridViewDateTimeColumn3.Width = 160
		GridViewCommandColumn1.DefaultText = "Edit"
		GridViewCommandColumn1.FieldName = "Edit"
		GridViewCommandColumn1.HeaderText = ""
		GridViewCommandColumn1.Name = "Edit"
		GridViewCommandColumn1.UseDefaultText = True
		GridViewCommandColumn1.Width = 59
		Me.uxUsers.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDateTimeColumn2, GridViewDateTimeColumn3, GridViewCommandColumn1})
		Me.uxUsers.MasterTemplate.EnableGrouping = False
		Me.uxUsers.MasterTemplate.ViewDefinition = TableViewDefinition2
		Me.uxUsers.Name = "uxUsers"
		Me.uxUsers.Size = New System.Drawing.Size(968, 256)
		Me.uxUsers.TabIndex = 2
		'
		'frmSecurityUsers
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.ClientSize = New System.Drawing.Size(968, 305)
		Me.Controls.Add(Me.uxUsers)
		Me.Controls.Add(Me.ssToolBar)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(42, 190)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmSecurityUsers"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "User Setup"
		Me.ssToolBar.ResumeLayout(False)
		Me.ssToolBar.PerformLayout()
		CType(Me.uxUsers.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents ssToolBar As System.Windows.Forms.ToolStrip
	Friend WithEvents ID_AddUser As System.Windows.Forms.ToolStripButton
	Friend WithEvents ID_DisableSecurity As System.Windows.Forms.ToolStripButton
	Friend WithEvents ID_PasswordOptions As System.Windows.Forms.ToolStripButton
	Friend WithEvents uxUsers As Telerik.WinControls.UI.RadGridView
#End Region 
End Class
