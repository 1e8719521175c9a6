Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkflowAdmin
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
    Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
    Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
    Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
    Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
    Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
    Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
    Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
    Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
    Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
    Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WorkflowAdmin))
    Me.uxAreas = New Telerik.WinControls.UI.RadGridView()
    Me.rwbAreaWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
    Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
    Me.uxTasks = New Telerik.WinControls.UI.RadGridView()
    Me.rwbTaskWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
    Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
    Me.rgbArea = New Telerik.WinControls.UI.RadGroupBox()
    Me.rgAssignedusers = New Telerik.WinControls.UI.RadGridView()
    Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
    Me.uxDefaultUser = New Telerik.WinControls.UI.RadDropDownList()
    Me.btnUpdateArea = New Telerik.WinControls.UI.RadButton()
    Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
    Me.txtAreaDesc = New Telerik.WinControls.UI.RadTextBox()
    Me.btnNewArea = New Telerik.WinControls.UI.RadButton()
    Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
    Me.rgbTask = New Telerik.WinControls.UI.RadGroupBox()
    Me.ckExcludeHolidays = New Telerik.WinControls.UI.RadCheckBox()
    Me.uxStandardTasks = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
    Me.btnNewTask = New Telerik.WinControls.UI.RadButton()
    Me.uxAddUpdateTask = New Telerik.WinControls.UI.RadButton()
    Me.lblNeedBy = New Telerik.WinControls.UI.RadLabel()
    Me.uxNeedByDays = New Telerik.WinControls.UI.RadDropDownList()
    Me.uxNeedByDateVal = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
    Me.txtTaskDesc = New Telerik.WinControls.UI.RadTextBox()
    Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
    Me.btnAreaDown = New Telerik.WinControls.UI.RadButton()
    Me.btnAreaUp = New Telerik.WinControls.UI.RadButton()
    Me.btnTaskDown = New Telerik.WinControls.UI.RadButton()
    Me.btnTaskUp = New Telerik.WinControls.UI.RadButton()
    CType(Me.uxAreas, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxAreas.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxAreas.SuspendLayout()
    CType(Me.rwbAreaWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxTasks, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxTasks.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.uxTasks.SuspendLayout()
    CType(Me.rwbTaskWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.rgbArea, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.rgbArea.SuspendLayout()
    CType(Me.rgAssignedusers, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.rgAssignedusers.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxDefaultUser, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnUpdateArea, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAreaDesc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnNewArea, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.rgbTask, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.rgbTask.SuspendLayout()
    CType(Me.ckExcludeHolidays, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxStandardTasks, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnNewTask, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxAddUpdateTask, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblNeedBy, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxNeedByDays, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.uxNeedByDateVal, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTaskDesc, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnAreaDown, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnAreaUp, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnTaskDown, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.btnTaskUp, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uxAreas
    '
    Me.uxAreas.Controls.Add(Me.rwbAreaWaitingBar)
    Me.uxAreas.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.uxAreas.Location = New System.Drawing.Point(12, 12)
    '
    '
    '
    Me.uxAreas.MasterTemplate.AllowAddNewRow = False
    Me.uxAreas.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    GridViewTextBoxColumn1.FieldName = "sortOrder"
    GridViewTextBoxColumn1.HeaderText = "Order"
    GridViewTextBoxColumn1.Name = "sortOrder"
    GridViewTextBoxColumn1.ReadOnly = True
    GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
    GridViewTextBoxColumn1.Width = 42
    GridViewTextBoxColumn2.FieldName = "AreaName"
    GridViewTextBoxColumn2.HeaderText = "Area Description"
    GridViewTextBoxColumn2.Name = "AreaName"
    GridViewTextBoxColumn2.Width = 344
    GridViewTextBoxColumn3.FieldName = "lkpAreaID"
    GridViewTextBoxColumn3.HeaderText = "lkpAreaID"
    GridViewTextBoxColumn3.IsVisible = False
    GridViewTextBoxColumn3.Name = "lkpAreaID"
    GridViewCommandColumn1.FieldName = "Delete"
    GridViewCommandColumn1.HeaderText = String.Empty
    GridViewCommandColumn1.Image = My.Resources.Resources.delete
    GridViewCommandColumn1.Name = "Delete"
    GridViewCommandColumn1.Width = 20
    Me.uxAreas.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCommandColumn1})
    Me.uxAreas.MasterTemplate.EnableGrouping = False
    TableViewDefinition1.AllowGroupMultipleColumns = False
    Me.uxAreas.MasterTemplate.ViewDefinition = TableViewDefinition1
    Me.uxAreas.Name = "uxAreas"
    Me.uxAreas.Size = New System.Drawing.Size(425, 254)
    Me.uxAreas.TabIndex = 0
    '
    'rwbAreaWaitingBar
    '
    Me.rwbAreaWaitingBar.BackColor = System.Drawing.Color.White
    Me.rwbAreaWaitingBar.Location = New System.Drawing.Point(162, 96)
    Me.rwbAreaWaitingBar.Name = "rwbAreaWaitingBar"
    Me.rwbAreaWaitingBar.Size = New System.Drawing.Size(70, 70)
    Me.rwbAreaWaitingBar.TabIndex = 1
    Me.rwbAreaWaitingBar.Text = "RadWaitingBar1"
    Me.rwbAreaWaitingBar.Visible = False
    Me.rwbAreaWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
    Me.rwbAreaWaitingBar.WaitingSpeed = 50
    Me.rwbAreaWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
    '
    'DotsRingWaitingBarIndicatorElement1
    '
    Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
    '
    'uxTasks
    '
    Me.uxTasks.Controls.Add(Me.rwbTaskWaitingBar)
    Me.uxTasks.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.uxTasks.Location = New System.Drawing.Point(466, 16)
    '
    '
    '
    Me.uxTasks.MasterTemplate.AllowAddNewRow = False
    Me.uxTasks.MasterTemplate.AllowEditRow = False
    Me.uxTasks.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    GridViewTextBoxColumn4.FieldName = "sortOrder"
    GridViewTextBoxColumn4.HeaderText = "Order"
    GridViewTextBoxColumn4.Name = "sortOrder"
    GridViewTextBoxColumn4.ReadOnly = True
    GridViewTextBoxColumn4.Width = 41
    GridViewTextBoxColumn5.FieldName = "TaskName"
    GridViewTextBoxColumn5.HeaderText = "Task Description"
    GridViewTextBoxColumn5.Name = "TaskName"
    GridViewTextBoxColumn5.Width = 299
    GridViewTextBoxColumn6.FieldName = "NeedByDate"
    GridViewTextBoxColumn6.HeaderText = "Need By"
    GridViewTextBoxColumn6.Name = "NeedByDate"
    GridViewTextBoxColumn6.Width = 140
    GridViewCommandColumn2.FieldName = "Delete"
    GridViewCommandColumn2.HeaderText = String.Empty
    GridViewCommandColumn2.Image = My.Resources.Resources.delete
    GridViewCommandColumn2.Name = "Delete"
    GridViewCommandColumn2.Width = 25
    Me.uxTasks.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewCommandColumn2})
    Me.uxTasks.MasterTemplate.EnableGrouping = False
    TableViewDefinition2.AllowGroupMultipleColumns = False
    Me.uxTasks.MasterTemplate.ViewDefinition = TableViewDefinition2
    Me.uxTasks.Name = "uxTasks"
    Me.uxTasks.Size = New System.Drawing.Size(523, 247)
    Me.uxTasks.TabIndex = 1
    '
    'rwbTaskWaitingBar
    '
    Me.rwbTaskWaitingBar.BackColor = System.Drawing.Color.White
    Me.rwbTaskWaitingBar.Location = New System.Drawing.Point(226, 88)
    Me.rwbTaskWaitingBar.Name = "rwbTaskWaitingBar"
    Me.rwbTaskWaitingBar.Size = New System.Drawing.Size(70, 70)
    Me.rwbTaskWaitingBar.TabIndex = 2
    Me.rwbTaskWaitingBar.Text = "RadWaitingBar1"
    Me.rwbTaskWaitingBar.Visible = False
    Me.rwbTaskWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
    Me.rwbTaskWaitingBar.WaitingSpeed = 50
    Me.rwbTaskWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
    '
    'DotsRingWaitingBarIndicatorElement2
    '
    Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
    Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
    Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
    Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
    '
    'rgbArea
    '
    Me.rgbArea.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.rgbArea.Controls.Add(Me.rgAssignedusers)
    Me.rgbArea.Controls.Add(Me.RadLabel6)
    Me.rgbArea.Controls.Add(Me.uxDefaultUser)
    Me.rgbArea.Controls.Add(Me.btnUpdateArea)
    Me.rgbArea.Controls.Add(Me.RadLabel2)
    Me.rgbArea.Controls.Add(Me.txtAreaDesc)
    Me.rgbArea.Controls.Add(Me.btnNewArea)
    Me.rgbArea.Controls.Add(Me.RadLabel1)
    Me.rgbArea.HeaderText = "Edit Area"
    Me.rgbArea.Location = New System.Drawing.Point(12, 273)
    Me.rgbArea.Name = "rgbArea"
    Me.rgbArea.Size = New System.Drawing.Size(425, 331)
    Me.rgbArea.TabIndex = 2
    Me.rgbArea.Text = "Edit Area"
    '
    'rgAssignedusers
    '
    Me.rgAssignedusers.Location = New System.Drawing.Point(12, 135)
    '
    '
    '
    Me.rgAssignedusers.MasterTemplate.AllowAddNewRow = False
    Me.rgAssignedusers.MasterTemplate.AllowDeleteRow = False
    Me.rgAssignedusers.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    GridViewCheckBoxColumn1.FieldName = "selected"
    GridViewCheckBoxColumn1.HeaderText = String.Empty
    GridViewCheckBoxColumn1.Name = "selected"
    GridViewCheckBoxColumn1.Width = 27
    GridViewTextBoxColumn7.FieldName = "User"
    GridViewTextBoxColumn7.HeaderText = String.Empty
    GridViewTextBoxColumn7.Name = "User"
    GridViewTextBoxColumn7.ReadOnly = True
    GridViewTextBoxColumn7.Width = 214
    Me.rgAssignedusers.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn7})
    Me.rgAssignedusers.MasterTemplate.EnableGrouping = False
    TableViewDefinition3.AllowGroupMultipleColumns = False
    Me.rgAssignedusers.MasterTemplate.ViewDefinition = TableViewDefinition3
    Me.rgAssignedusers.Name = "rgAssignedusers"
    Me.rgAssignedusers.Size = New System.Drawing.Size(261, 181)
    Me.rgAssignedusers.TabIndex = 14
    '
    'RadLabel6
    '
    Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel6.Location = New System.Drawing.Point(10, 63)
    Me.RadLabel6.Name = "RadLabel6"
    Me.RadLabel6.Size = New System.Drawing.Size(136, 20)
    Me.RadLabel6.TabIndex = 13
    Me.RadLabel6.Text = "Default Assigned User:"
    '
    'uxDefaultUser
    '
    Me.uxDefaultUser.Font = New System.Drawing.Font("Segoe UI", 9.25!)
    Me.uxDefaultUser.Location = New System.Drawing.Point(9, 83)
    Me.uxDefaultUser.Name = "uxDefaultUser"
    Me.uxDefaultUser.Size = New System.Drawing.Size(347, 22)
    Me.uxDefaultUser.TabIndex = 12
    '
    'btnUpdateArea
    '
    Me.btnUpdateArea.Font = New System.Drawing.Font("Segoe UI", 9.3!)
    Me.btnUpdateArea.Location = New System.Drawing.Point(288, 212)
    Me.btnUpdateArea.Name = "btnUpdateArea"
    Me.btnUpdateArea.Size = New System.Drawing.Size(93, 37)
    Me.btnUpdateArea.TabIndex = 9
    Me.btnUpdateArea.Text = "Update Area"
    '
    'RadLabel2
    '
    Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel2.Location = New System.Drawing.Point(10, 111)
    Me.RadLabel2.Name = "RadLabel2"
    Me.RadLabel2.Size = New System.Drawing.Size(166, 20)
    Me.RadLabel2.TabIndex = 3
    Me.RadLabel2.Text = "Users Assigned to this Area:"
    '
    'txtAreaDesc
    '
    Me.txtAreaDesc.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.txtAreaDesc.Location = New System.Drawing.Point(9, 38)
    Me.txtAreaDesc.Name = "txtAreaDesc"
    Me.txtAreaDesc.Size = New System.Drawing.Size(411, 22)
    Me.txtAreaDesc.TabIndex = 1
    '
    'btnNewArea
    '
    Me.btnNewArea.Font = New System.Drawing.Font("Segoe UI", 9.3!)
    Me.btnNewArea.Location = New System.Drawing.Point(288, 171)
    Me.btnNewArea.Name = "btnNewArea"
    Me.btnNewArea.Size = New System.Drawing.Size(93, 35)
    Me.btnNewArea.TabIndex = 8
    Me.btnNewArea.Text = "New Area"
    '
    'RadLabel1
    '
    Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel1.Location = New System.Drawing.Point(9, 17)
    Me.RadLabel1.Name = "RadLabel1"
    Me.RadLabel1.Size = New System.Drawing.Size(105, 20)
    Me.RadLabel1.TabIndex = 0
    Me.RadLabel1.Text = "Area Description:"
    '
    'rgbTask
    '
    Me.rgbTask.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.rgbTask.Controls.Add(Me.ckExcludeHolidays)
    Me.rgbTask.Controls.Add(Me.uxStandardTasks)
    Me.rgbTask.Controls.Add(Me.RadLabel5)
    Me.rgbTask.Controls.Add(Me.btnNewTask)
    Me.rgbTask.Controls.Add(Me.uxAddUpdateTask)
    Me.rgbTask.Controls.Add(Me.lblNeedBy)
    Me.rgbTask.Controls.Add(Me.uxNeedByDays)
    Me.rgbTask.Controls.Add(Me.uxNeedByDateVal)
    Me.rgbTask.Controls.Add(Me.RadLabel3)
    Me.rgbTask.Controls.Add(Me.txtTaskDesc)
    Me.rgbTask.Controls.Add(Me.RadLabel4)
    Me.rgbTask.HeaderText = "Edit Task"
    Me.rgbTask.Location = New System.Drawing.Point(466, 273)
    Me.rgbTask.Name = "rgbTask"
    Me.rgbTask.Size = New System.Drawing.Size(523, 262)
    Me.rgbTask.TabIndex = 3
    Me.rgbTask.Text = "Edit Task"
    '
    'ckExcludeHolidays
    '
    Me.ckExcludeHolidays.Location = New System.Drawing.Point(180, 181)
    Me.ckExcludeHolidays.Name = "ckExcludeHolidays"
    Me.ckExcludeHolidays.Size = New System.Drawing.Size(104, 18)
    Me.ckExcludeHolidays.TabIndex = 12
    Me.ckExcludeHolidays.Text = "Exclude Holidays"
    '
    'uxStandardTasks
    '
    Me.uxStandardTasks.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxStandardTasks.Font = New System.Drawing.Font("Segoe UI", 9.25!)
    Me.uxStandardTasks.Location = New System.Drawing.Point(7, 22)
    Me.uxStandardTasks.Name = "uxStandardTasks"
    Me.uxStandardTasks.Size = New System.Drawing.Size(296, 22)
    Me.uxStandardTasks.TabIndex = 11
    Me.uxStandardTasks.Visible = False
    '
    'RadLabel5
    '
    Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel5.Location = New System.Drawing.Point(261, 154)
    Me.RadLabel5.Name = "RadLabel5"
    Me.RadLabel5.Size = New System.Drawing.Size(87, 20)
    Me.RadLabel5.TabIndex = 10
    Me.RadLabel5.Text = "Business Days"
    '
    'btnNewTask
    '
    Me.btnNewTask.Font = New System.Drawing.Font("Segoe UI", 9.3!)
    Me.btnNewTask.Location = New System.Drawing.Point(312, 67)
    Me.btnNewTask.Name = "btnNewTask"
    Me.btnNewTask.Size = New System.Drawing.Size(110, 38)
    Me.btnNewTask.TabIndex = 9
    Me.btnNewTask.Text = "New Task"
    '
    'uxAddUpdateTask
    '
    Me.uxAddUpdateTask.Font = New System.Drawing.Font("Segoe UI", 9.3!)
    Me.uxAddUpdateTask.Location = New System.Drawing.Point(312, 115)
    Me.uxAddUpdateTask.Name = "uxAddUpdateTask"
    Me.uxAddUpdateTask.Size = New System.Drawing.Size(110, 38)
    Me.uxAddUpdateTask.TabIndex = 7
    Me.uxAddUpdateTask.Text = "Update Task"
    '
    'lblNeedBy
    '
    Me.lblNeedBy.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.lblNeedBy.Location = New System.Drawing.Point(109, 115)
    Me.lblNeedBy.Name = "lblNeedBy"
    Me.lblNeedBy.Size = New System.Drawing.Size(2, 2)
    Me.lblNeedBy.TabIndex = 6
    '
    'uxNeedByDays
    '
    Me.uxNeedByDays.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxNeedByDays.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.uxNeedByDays.Location = New System.Drawing.Point(180, 152)
    Me.uxNeedByDays.Name = "uxNeedByDays"
    Me.uxNeedByDays.Size = New System.Drawing.Size(75, 22)
    Me.uxNeedByDays.TabIndex = 5
    '
    'uxNeedByDateVal
    '
    Me.uxNeedByDateVal.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxNeedByDateVal.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    RadListDataItem1.Text = "OrderMadeDate +"
    RadListDataItem2.Text = "ClosingDate +"
    RadListDataItem3.Text = "ClosingDate -"
    Me.uxNeedByDateVal.Items.Add(RadListDataItem1)
    Me.uxNeedByDateVal.Items.Add(RadListDataItem2)
    Me.uxNeedByDateVal.Items.Add(RadListDataItem3)
    Me.uxNeedByDateVal.Location = New System.Drawing.Point(7, 153)
    Me.uxNeedByDateVal.Name = "uxNeedByDateVal"
    Me.uxNeedByDateVal.Size = New System.Drawing.Size(166, 22)
    Me.uxNeedByDateVal.TabIndex = 4
    '
    'RadLabel3
    '
    Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel3.Location = New System.Drawing.Point(7, 126)
    Me.RadLabel3.Name = "RadLabel3"
    Me.RadLabel3.Size = New System.Drawing.Size(89, 20)
    Me.RadLabel3.TabIndex = 3
    Me.RadLabel3.Text = "Need By Date:"
    '
    'txtTaskDesc
    '
    Me.txtTaskDesc.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.txtTaskDesc.Location = New System.Drawing.Point(7, 69)
    Me.txtTaskDesc.Multiline = True
    Me.txtTaskDesc.Name = "txtTaskDesc"
    Me.txtTaskDesc.RootElement.StretchVertically = True
    Me.txtTaskDesc.Size = New System.Drawing.Size(257, 45)
    Me.txtTaskDesc.TabIndex = 1
    '
    'RadLabel4
    '
    Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
    Me.RadLabel4.Location = New System.Drawing.Point(7, 46)
    Me.RadLabel4.Name = "RadLabel4"
    Me.RadLabel4.Size = New System.Drawing.Size(104, 20)
    Me.RadLabel4.TabIndex = 0
    Me.RadLabel4.Text = "Task Description:"
    '
    'btnAreaDown
    '
    Me.btnAreaDown.Image = My.Resources.Resources.down
    Me.btnAreaDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnAreaDown.Location = New System.Drawing.Point(440, 130)
    Me.btnAreaDown.Name = "btnAreaDown"
    Me.btnAreaDown.Size = New System.Drawing.Size(20, 37)
    Me.btnAreaDown.TabIndex = 45
    Me.btnAreaDown.TabStop = False
    CType(Me.btnAreaDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.down
    CType(Me.btnAreaDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    CType(Me.btnAreaDown.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
    '
    'btnAreaUp
    '
    Me.btnAreaUp.Image = CType(resources.GetObject("btnAreaUp.Image"), System.Drawing.Image)
    Me.btnAreaUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnAreaUp.Location = New System.Drawing.Point(440, 78)
    Me.btnAreaUp.Name = "btnAreaUp"
    Me.btnAreaUp.Size = New System.Drawing.Size(20, 37)
    Me.btnAreaUp.TabIndex = 44
    Me.btnAreaUp.TabStop = False
    CType(Me.btnAreaUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
    CType(Me.btnAreaUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    CType(Me.btnAreaUp.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
    '
    'btnTaskDown
    '
    Me.btnTaskDown.Image = My.Resources.Resources.down
    Me.btnTaskDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnTaskDown.Location = New System.Drawing.Point(991, 141)
    Me.btnTaskDown.Name = "btnTaskDown"
    Me.btnTaskDown.Size = New System.Drawing.Size(20, 37)
    Me.btnTaskDown.TabIndex = 47
    Me.btnTaskDown.TabStop = False
    CType(Me.btnTaskDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.down
    CType(Me.btnTaskDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    CType(Me.btnTaskDown.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
    '
    'btnTaskUp
    '
    Me.btnTaskUp.Image = CType(resources.GetObject("btnTaskUp.Image"), System.Drawing.Image)
    Me.btnTaskUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    Me.btnTaskUp.Location = New System.Drawing.Point(991, 89)
    Me.btnTaskUp.Name = "btnTaskUp"
    Me.btnTaskUp.Size = New System.Drawing.Size(20, 37)
    Me.btnTaskUp.TabIndex = 46
    Me.btnTaskUp.TabStop = False
    CType(Me.btnTaskUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image1"), System.Drawing.Image)
    CType(Me.btnTaskUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
    CType(Me.btnTaskUp.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
    '
    'WorkflowAdmin
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(1008, 611)
    Me.Controls.Add(Me.btnTaskDown)
    Me.Controls.Add(Me.btnTaskUp)
    Me.Controls.Add(Me.btnAreaDown)
    Me.Controls.Add(Me.btnAreaUp)
    Me.Controls.Add(Me.rgbTask)
    Me.Controls.Add(Me.rgbArea)
    Me.Controls.Add(Me.uxTasks)
    Me.Controls.Add(Me.uxAreas)
    Me.Name = "WorkflowAdmin"
    Me.RootElement.ApplyShapeToControl = True
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "WorkflowAdmin"
    CType(Me.uxAreas.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxAreas, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxAreas.ResumeLayout(False)
    Me.uxAreas.PerformLayout()
    CType(Me.rwbAreaWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxTasks.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxTasks, System.ComponentModel.ISupportInitialize).EndInit()
    Me.uxTasks.ResumeLayout(False)
    Me.uxTasks.PerformLayout()
    CType(Me.rwbTaskWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.rgbArea, System.ComponentModel.ISupportInitialize).EndInit()
    Me.rgbArea.ResumeLayout(False)
    Me.rgbArea.PerformLayout()
    CType(Me.rgAssignedusers.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.rgAssignedusers, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxDefaultUser, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnUpdateArea, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAreaDesc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnNewArea, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.rgbTask, System.ComponentModel.ISupportInitialize).EndInit()
    Me.rgbTask.ResumeLayout(False)
    Me.rgbTask.PerformLayout()
    CType(Me.ckExcludeHolidays, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxStandardTasks, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnNewTask, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxAddUpdateTask, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblNeedBy, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxNeedByDays, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.uxNeedByDateVal, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTaskDesc, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnAreaDown, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnAreaUp, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnTaskDown, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.btnTaskUp, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents uxAreas As RadGridView
  Friend WithEvents uxTasks As RadGridView
  Friend WithEvents rgbArea As RadGroupBox
  Friend WithEvents btnUpdateArea As RadButton
  Friend WithEvents btnNewArea As RadButton
  Friend WithEvents RadLabel2 As RadLabel
  Friend WithEvents txtAreaDesc As RadTextBox
  Friend WithEvents RadLabel1 As RadLabel
  Friend WithEvents rgbTask As RadGroupBox
  Friend WithEvents btnNewTask As RadButton
  Friend WithEvents uxAddUpdateTask As RadButton
  Friend WithEvents lblNeedBy As RadLabel
  Friend WithEvents uxNeedByDays As RadDropDownList
  Friend WithEvents uxNeedByDateVal As RadDropDownList
  Friend WithEvents RadLabel3 As RadLabel
  Friend WithEvents txtTaskDesc As RadTextBox
  Friend WithEvents RadLabel4 As RadLabel
  Friend WithEvents btnTaskDown As RadButton
  Friend WithEvents btnAreaDown As RadButton
  Friend WithEvents btnAreaUp As RadButton
  Friend WithEvents btnTaskUp As RadButton
  Friend WithEvents rwbAreaWaitingBar As RadWaitingBar
  Friend WithEvents DotsRingWaitingBarIndicatorElement1 As DotsRingWaitingBarIndicatorElement
  Friend WithEvents rwbTaskWaitingBar As RadWaitingBar
  Friend WithEvents DotsRingWaitingBarIndicatorElement2 As DotsRingWaitingBarIndicatorElement
  Friend WithEvents RadLabel5 As RadLabel
  Friend WithEvents uxStandardTasks As RadDropDownList
  Friend WithEvents ckExcludeHolidays As RadCheckBox
  Friend WithEvents RadLabel6 As RadLabel
  Friend WithEvents uxDefaultUser As RadDropDownList
  Friend WithEvents rgAssignedusers As RadGridView
End Class
