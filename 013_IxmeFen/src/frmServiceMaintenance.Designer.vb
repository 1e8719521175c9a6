<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmServiceMaintenance
	Inherits Telerik.WinControls.UI.RadForm

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	Private components As System.ComponentModel.IContainer
	Public WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuHelpRemoveChargeFromSchedule As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents mnuHelp As Telerik.WinControls.UI.RadMenuItem
	Public WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
	Public WithEvents lblPayeeInfo As Telerik.WinControls.UI.RadTextBox
    Public ToolTip1 As System.Windows.Forms.ToolTip
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmServiceMaintenance))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelp = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpRemoveChargeFromSchedule = New Telerik.WinControls.UI.RadMenuItem()
        Me.lblPayeeInfo = New Telerik.WinControls.UI.RadTextBox()
        Me.ServicesGrid = New Telerik.WinControls.UI.RadGridView()
        Me.fraEdit = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
        Me.cmdSave = New Telerik.WinControls.UI.RadButton()
        Me.optFeeType_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optFeeType_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.chkUpgrade = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtServiceAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.cmbGroups = New Telerik.WinControls.UI.RadDropDownList()
        Me.cmbServices = New Telerik.WinControls.UI.RadTextBox()
        Me.cboStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cmdAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdEdit = New Telerik.WinControls.UI.RadButton()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayeeInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServicesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ServicesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraEdit.SuspendLayout()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFeeType_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optFeeType_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUpgrade, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtServiceAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmbServices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEdit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MainMenu1
        '
        Me.MainMenu1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(838, 22)
        Me.MainMenu1.TabIndex = 15
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuHelpRemoveChargeFromSchedule})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpRemoveChargeFromSchedule
        '
        Me.mnuHelpRemoveChargeFromSchedule.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.mnuHelpRemoveChargeFromSchedule.Name = "mnuHelpRemoveChargeFromSchedule"
        Me.mnuHelpRemoveChargeFromSchedule.Text = "Remove a Charge from Schedule"
        '
        'lblPayeeInfo
        '
        Me.lblPayeeInfo.AcceptsReturn = True
        Me.lblPayeeInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayeeInfo.Location = New System.Drawing.Point(11, 526)
        Me.lblPayeeInfo.MaxLength = 0
        Me.lblPayeeInfo.Multiline = True
        Me.lblPayeeInfo.Name = "lblPayeeInfo"
        Me.lblPayeeInfo.ReadOnly = True
        Me.lblPayeeInfo.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblPayeeInfo.RootElement.StretchVertically = True
        Me.lblPayeeInfo.Size = New System.Drawing.Size(370, 75)
        Me.lblPayeeInfo.TabIndex = 0
        Me.lblPayeeInfo.TabStop = False
        '
        'ServicesGrid
        '
        Me.ServicesGrid.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.ServicesGrid.Location = New System.Drawing.Point(10, 31)
        '
        'ServicesGrid.MasterTemplate
        '
        Me.ServicesGrid.MasterTemplate.AllowAddNewRow = False
        Me.ServicesGrid.MasterTemplate.AllowDeleteRow = False
        Me.ServicesGrid.MasterTemplate.AllowEditRow = False
        Me.ServicesGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "ID"
        GridViewTextBoxColumn1.HeaderText = "ID"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "ID"
        GridViewTextBoxColumn2.FieldName = "State"
        GridViewTextBoxColumn2.HeaderText = "State"
        GridViewTextBoxColumn2.Name = "State"
        GridViewTextBoxColumn2.Width = 12
        GridViewTextBoxColumn3.FieldName = "Service"
        GridViewTextBoxColumn3.HeaderText = "Service"
        GridViewTextBoxColumn3.Name = "Service"
        GridViewTextBoxColumn3.Width = 189
        GridViewCheckBoxColumn1.FieldName = "Upgrade"
        GridViewCheckBoxColumn1.HeaderText = "Upgrade"
        GridViewCheckBoxColumn1.Name = "Upgrade"
        GridViewCheckBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCheckBoxColumn1.Width = 86
        GridViewTextBoxColumn4.FieldName = "Type"
        GridViewTextBoxColumn4.HeaderText = "Type"
        GridViewTextBoxColumn4.Name = "Type"
        GridViewTextBoxColumn4.Width = 195
        GridViewTextBoxColumn5.FieldName = "ChargeCat"
        GridViewTextBoxColumn5.HeaderText = "Charge Categories"
        GridViewTextBoxColumn5.Name = "ChargeCat"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 157
        GridViewDecimalColumn1.FieldName = "Amount"
        GridViewDecimalColumn1.FormatString = "{0:N2}"
        GridViewDecimalColumn1.HeaderText = "Amount"
        GridViewDecimalColumn1.Name = "Amount"
        GridViewDecimalColumn1.Width = 163
        GridViewTextBoxColumn6.FieldName = "group"
        GridViewTextBoxColumn6.HeaderText = "group"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "group"
        GridViewTextBoxColumn6.VisibleInColumnChooser = False
        Me.ServicesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCheckBoxColumn1, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDecimalColumn1, GridViewTextBoxColumn6})
        Me.ServicesGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.ServicesGrid.Name = "ServicesGrid"
        Me.ServicesGrid.ShowGroupPanel = False
        Me.ServicesGrid.Size = New System.Drawing.Size(818, 373)
        Me.ServicesGrid.TabIndex = 16
        Me.ServicesGrid.ThemeName = "ControlDefault"
        '
        'fraEdit
        '
        Me.fraEdit.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraEdit.Controls.Add(Me.cmdCancel)
        Me.fraEdit.Controls.Add(Me.cmdSave)
        Me.fraEdit.Controls.Add(Me.optFeeType_1)
        Me.fraEdit.Controls.Add(Me.optFeeType_0)
        Me.fraEdit.Controls.Add(Me.chkUpgrade)
        Me.fraEdit.Controls.Add(Me.txtServiceAmount)
        Me.fraEdit.Controls.Add(Me.cmbGroups)
        Me.fraEdit.Controls.Add(Me.cmbServices)
        Me.fraEdit.Controls.Add(Me.cboStates)
        Me.fraEdit.Controls.Add(Me.RadLabel4)
        Me.fraEdit.Controls.Add(Me.RadLabel3)
        Me.fraEdit.Controls.Add(Me.RadLabel2)
        Me.fraEdit.Controls.Add(Me.RadLabel1)
        Me.fraEdit.HeaderText = ""
        Me.fraEdit.Location = New System.Drawing.Point(10, 411)
        Me.fraEdit.Name = "fraEdit"
        Me.fraEdit.Size = New System.Drawing.Size(818, 105)
        Me.fraEdit.TabIndex = 17
        '
        'cmdCancel
        '
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdCancel.Location = New System.Drawing.Point(688, 64)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(82, 30)
        Me.cmdCancel.TabIndex = 12
        Me.cmdCancel.Text = "&Cancel"
        '
        'cmdSave
        '
        Me.cmdSave.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdSave.Location = New System.Drawing.Point(598, 64)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(82, 30)
        Me.cmdSave.TabIndex = 11
        Me.cmdSave.Text = "&Ok"
        '
        'optFeeType_1
        '
        Me.optFeeType_1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.optFeeType_1.Location = New System.Drawing.Point(343, 78)
        Me.optFeeType_1.Name = "optFeeType_1"
        Me.optFeeType_1.Size = New System.Drawing.Size(77, 22)
        Me.optFeeType_1.TabIndex = 10
        Me.optFeeType_1.Text = "Premium"
        '
        'optFeeType_0
        '
        Me.optFeeType_0.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.optFeeType_0.Location = New System.Drawing.Point(343, 55)
        Me.optFeeType_0.Name = "optFeeType_0"
        Me.optFeeType_0.Size = New System.Drawing.Size(69, 22)
        Me.optFeeType_0.TabIndex = 9
        Me.optFeeType_0.Text = "Flat Fee"
        '
        'chkUpgrade
        '
        Me.chkUpgrade.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.chkUpgrade.Location = New System.Drawing.Point(174, 60)
        Me.chkUpgrade.Name = "chkUpgrade"
        Me.chkUpgrade.Size = New System.Drawing.Size(75, 22)
        Me.chkUpgrade.TabIndex = 8
        Me.chkUpgrade.Text = "Upgrade"
        '
        'txtServiceAmount
        '
        Me.txtServiceAmount.DecimalPlaces = 2
        Me.txtServiceAmount.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtServiceAmount.Location = New System.Drawing.Point(622, 26)
        Me.txtServiceAmount.Maximum = New Decimal(New Integer() {-727379969, 232, 0, 131072})
        Me.txtServiceAmount.Name = "txtServiceAmount"
        Me.txtServiceAmount.Size = New System.Drawing.Size(125, 22)
        Me.txtServiceAmount.TabIndex = 7
        Me.txtServiceAmount.ThousandsSeparator = True
        '
        'cmbGroups
        '
        Me.cmbGroups.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cmbGroups.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.cmbGroups.Location = New System.Drawing.Point(463, 26)
        Me.cmbGroups.Name = "cmbGroups"
        Me.cmbGroups.Size = New System.Drawing.Size(126, 22)
        Me.cmbGroups.TabIndex = 6
        '
        'cmbServices
        '
        Me.cmbServices.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.cmbServices.Location = New System.Drawing.Point(170, 26)
        Me.cmbServices.Name = "cmbServices"
        Me.cmbServices.Size = New System.Drawing.Size(254, 22)
        Me.cmbServices.TabIndex = 5
        '
        'cboStates
        '
        Me.cboStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboStates.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.cboStates.Location = New System.Drawing.Point(7, 26)
        Me.cboStates.Name = "cboStates"
        Me.cboStates.Size = New System.Drawing.Size(126, 22)
        Me.cboStates.TabIndex = 4
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel4.Location = New System.Drawing.Point(622, 5)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(60, 22)
        Me.RadLabel4.TabIndex = 3
        Me.RadLabel4.Text = "Amount:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(467, 5)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(66, 22)
        Me.RadLabel3.TabIndex = 2
        Me.RadLabel3.Text = "Category:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(174, 5)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(54, 22)
        Me.RadLabel2.TabIndex = 1
        Me.RadLabel2.Text = "Service:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(5, 5)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(42, 22)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "State:"
        '
        'cmdAdd
        '
        Me.cmdAdd.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdAdd.Location = New System.Drawing.Point(511, 552)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(82, 30)
        Me.cmdAdd.TabIndex = 18
        Me.cmdAdd.Text = "&Add"
        '
        'cmdEdit
        '
        Me.cmdEdit.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdEdit.Location = New System.Drawing.Point(606, 552)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(82, 30)
        Me.cmdEdit.TabIndex = 19
        Me.cmdEdit.Text = "&Edit"
        '
        'cmdClose
        '
        Me.cmdClose.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.cmdClose.Location = New System.Drawing.Point(698, 552)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(82, 30)
        Me.cmdClose.TabIndex = 20
        Me.cmdClose.Text = "&Close"
        '
        'frmServiceMaintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(838, 612)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.fraEdit)
        Me.Controls.Add(Me.ServicesGrid)
        Me.Controls.Add(Me.lblPayeeInfo)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(99, 112)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmServiceMaintenance"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Services Fee Schedule"
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayeeInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServicesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ServicesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraEdit, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEdit.ResumeLayout(False)
        Me.fraEdit.PerformLayout()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFeeType_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optFeeType_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUpgrade, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtServiceAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmbServices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEdit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ServicesGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents fraEdit As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdSave As Telerik.WinControls.UI.RadButton
	Friend WithEvents optFeeType_1 As Telerik.WinControls.UI.RadRadioButton
	Friend WithEvents optFeeType_0 As Telerik.WinControls.UI.RadRadioButton
	Friend WithEvents chkUpgrade As Telerik.WinControls.UI.RadCheckBox
	Friend WithEvents txtServiceAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents cmbGroups As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cmbServices As Telerik.WinControls.UI.RadTextBox
	Friend WithEvents cboStates As Telerik.WinControls.UI.RadDropDownList
	Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
	Friend WithEvents cmdAdd As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdEdit As Telerik.WinControls.UI.RadButton
	Friend WithEvents cmdClose As Telerik.WinControls.UI.RadButton
End Class
