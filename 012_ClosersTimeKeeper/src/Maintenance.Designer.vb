<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Maintenance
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
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Maintenance))
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxElapsedTimeLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxElapsedTimeLabelLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCalculateElapsedButton = New Telerik.WinControls.UI.RadButton()
        Me.uxElapsedTimeMinutes = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxAddRecordButton = New Telerik.WinControls.UI.RadButton()
        Me.uxElapsedTimeHours = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUpdateRecordButton = New Telerik.WinControls.UI.RadButton()
        Me.uxDeleteRecordButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelRecordButton = New Telerik.WinControls.UI.RadButton()
        Me.uxReferenceTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxActivitiesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOperatorsDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFinishedTimePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxStartTimePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFinishedDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStartDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFilterByFileNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLeftPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxFilesPanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadListControl1 = New Telerik.WinControls.UI.RadListControl()
        Me.uxSearchFilePanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.uxDataId = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxElapsedTimeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxElapsedTimeLabelLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCalculateElapsedButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxElapsedTimeMinutes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddRecordButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxElapsedTimeHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateRecordButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDeleteRecordButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelRecordButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReferenceTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxActivitiesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOperatorsDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFinishedTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartTimePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilterByFileNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLeftPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLeftPanel.SuspendLayout()
        CType(Me.uxFilesPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFilesPanel.SuspendLayout()
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearchFilePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSearchFilePanel.SuspendLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDataId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView1
        '
        Me.RadGridView1.TableElement.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadGridView1.Cursor = System.Windows.Forms.Cursors.Default
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGridView1.ForeColor = System.Drawing.Color.Black
        Me.RadGridView1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.RadGridView1.Location = New System.Drawing.Point(174, 0)
        '
        '
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AllowColumnChooser = False
        Me.RadGridView1.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.RadGridView1.MasterTemplate.AllowColumnReorder = False
        Me.RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.RadGridView1.MasterTemplate.AllowRowResize = False
        Me.RadGridView1.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "GROUPNAME"
        GridViewTextBoxColumn1.HeaderText = "Activity Group"
        GridViewTextBoxColumn1.Name = "GROUPNAME"
        GridViewTextBoxColumn1.Width = 180
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "ACTIVITYNAME"
        GridViewTextBoxColumn2.HeaderText = "Activity Name"
        GridViewTextBoxColumn2.Name = "ACTIVITYNAME"
        GridViewTextBoxColumn2.Width = 190
        GridViewDateTimeColumn1.EnableExpressionEditor = False
        GridViewDateTimeColumn1.FieldName = "STARTDATE"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn1.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn1.HeaderText = "Start Date"
        GridViewDateTimeColumn1.Name = "STARTDATE"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 120
        GridViewDateTimeColumn2.EnableExpressionEditor = False
        GridViewDateTimeColumn2.FieldName = "FINISHDATE"
        GridViewDateTimeColumn2.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn2.HeaderText = "Finish Date"
        GridViewDateTimeColumn2.Name = "FINISHDATE"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 120
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "ELAPSEDTIME"
        GridViewTextBoxColumn3.HeaderText = "Elapsed"
        GridViewTextBoxColumn3.Name = "ELAPSEDTIME"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDateTimeColumn1, GridViewDateTimeColumn2, GridViewTextBoxColumn3})
        Me.RadGridView1.MasterTemplate.EnableAlternatingRowColor = True
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.SelectLastAddedRow = False
        Me.RadGridView1.MasterTemplate.ShowFilteringRow = False
        Me.RadGridView1.MasterTemplate.ShowRowHeaderColumn = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.ReadOnly = True
        Me.RadGridView1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RadGridView1.ShowGroupPanel = False
        Me.RadGridView1.Size = New System.Drawing.Size(503, 394)
        Me.RadGridView1.TabIndex = 3
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxElapsedTimeLabel)
        Me.RadPanel1.Controls.Add(Me.uxElapsedTimeLabelLabel)
        Me.RadPanel1.Controls.Add(Me.uxCalculateElapsedButton)
        Me.RadPanel1.Controls.Add(Me.uxElapsedTimeMinutes)
        Me.RadPanel1.Controls.Add(Me.uxAddRecordButton)
        Me.RadPanel1.Controls.Add(Me.uxElapsedTimeHours)
        Me.RadPanel1.Controls.Add(Me.RadLabel7)
        Me.RadPanel1.Controls.Add(Me.uxUpdateRecordButton)
        Me.RadPanel1.Controls.Add(Me.uxDeleteRecordButton)
        Me.RadPanel1.Controls.Add(Me.uxCancelRecordButton)
        Me.RadPanel1.Controls.Add(Me.uxReferenceTextBox)
        Me.RadPanel1.Controls.Add(Me.uxActivitiesDropDown)
        Me.RadPanel1.Controls.Add(Me.uxOperatorsDropDown)
        Me.RadPanel1.Controls.Add(Me.uxFinishedTimePicker)
        Me.RadPanel1.Controls.Add(Me.uxStartTimePicker)
        Me.RadPanel1.Controls.Add(Me.uxFinishedDatePicker)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.uxStartDatePicker)
        Me.RadPanel1.Controls.Add(Me.RadLabel5)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadLabel8)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Location = New System.Drawing.Point(680, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(243, 270)
        Me.RadPanel1.TabIndex = 4
        CType(Me.RadPanel1.GetChildAt(0), Telerik.WinControls.UI.RadPanelElement).Text = ""
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor2 = System.Drawing.Color.Transparent
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).GradientStyle = Telerik.WinControls.GradientStyles.Solid
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.HighSpeed
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).ForeColor2 = System.Drawing.Color.Transparent
        CType(Me.RadPanel1.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).ForeColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        '
        'uxElapsedTimeLabel
        '
        Me.uxElapsedTimeLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxElapsedTimeLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElapsedTimeLabel.Location = New System.Drawing.Point(156, 159)
        Me.uxElapsedTimeLabel.Name = "uxElapsedTimeLabel"
        Me.uxElapsedTimeLabel.Size = New System.Drawing.Size(46, 21)
        Me.uxElapsedTimeLabel.TabIndex = 43
        Me.uxElapsedTimeLabel.Text = "000:00"
        Me.uxElapsedTimeLabel.Visible = False
        CType(Me.uxElapsedTimeLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        CType(Me.uxElapsedTimeLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "000:00"
        CType(Me.uxElapsedTimeLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).ForeColor = System.Drawing.Color.Red
        CType(Me.uxElapsedTimeLabel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).ForeColor = System.Drawing.Color.Black
        '
        'uxElapsedTimeLabelLabel
        '
        Me.uxElapsedTimeLabelLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(223, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxElapsedTimeLabelLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElapsedTimeLabelLabel.Location = New System.Drawing.Point(91, 159)
        Me.uxElapsedTimeLabelLabel.Name = "uxElapsedTimeLabelLabel"
        Me.uxElapsedTimeLabelLabel.Size = New System.Drawing.Size(71, 21)
        Me.uxElapsedTimeLabelLabel.TabIndex = 38
        Me.uxElapsedTimeLabelLabel.Text = "Calculated:"
        Me.uxElapsedTimeLabelLabel.Visible = False
        CType(Me.uxElapsedTimeLabelLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Calculated:"
        CType(Me.uxElapsedTimeLabelLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).ForeColor = System.Drawing.Color.Red
        CType(Me.uxElapsedTimeLabelLabel.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).ForeColor = System.Drawing.Color.Black
        '
        'uxCalculateElapsedButton
        '
        Me.uxCalculateElapsedButton.Image = My.Resources.Resources.Refresh
        Me.uxCalculateElapsedButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxCalculateElapsedButton.Location = New System.Drawing.Point(219, 133)
        Me.uxCalculateElapsedButton.Name = "uxCalculateElapsedButton"
        Me.uxCalculateElapsedButton.Size = New System.Drawing.Size(22, 22)
        Me.uxCalculateElapsedButton.TabIndex = 13
        Me.uxCalculateElapsedButton.TabStop = False
        '
        'uxElapsedTimeMinutes
        '
        Me.uxElapsedTimeMinutes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElapsedTimeMinutes.Location = New System.Drawing.Point(146, 132)
        Me.uxElapsedTimeMinutes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxElapsedTimeMinutes.Mask = "N0"
        Me.uxElapsedTimeMinutes.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.uxElapsedTimeMinutes.Name = "uxElapsedTimeMinutes"
        Me.uxElapsedTimeMinutes.Size = New System.Drawing.Size(37, 23)
        Me.uxElapsedTimeMinutes.TabIndex = 12
        Me.uxElapsedTimeMinutes.TabStop = False
        Me.uxElapsedTimeMinutes.Text = "0"
        Me.uxElapsedTimeMinutes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'uxAddRecordButton
        '
        Me.uxAddRecordButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAddRecordButton.Location = New System.Drawing.Point(2, 213)
        Me.uxAddRecordButton.Name = "uxAddRecordButton"
        Me.uxAddRecordButton.Size = New System.Drawing.Size(239, 24)
        Me.uxAddRecordButton.TabIndex = 15
        Me.uxAddRecordButton.Text = "Add"
        '
        'uxElapsedTimeHours
        '
        Me.uxElapsedTimeHours.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxElapsedTimeHours.Location = New System.Drawing.Point(77, 132)
        Me.uxElapsedTimeHours.Margin = New System.Windows.Forms.Padding(1)
        Me.uxElapsedTimeHours.Mask = "N0"
        Me.uxElapsedTimeHours.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.uxElapsedTimeHours.Name = "uxElapsedTimeHours"
        Me.uxElapsedTimeHours.Size = New System.Drawing.Size(39, 23)
        Me.uxElapsedTimeHours.TabIndex = 11
        Me.uxElapsedTimeHours.TabStop = False
        Me.uxElapsedTimeHours.Text = "0"
        Me.uxElapsedTimeHours.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'RadLabel7
        '
        Me.RadLabel7.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel7.Location = New System.Drawing.Point(20, 134)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel7.TabIndex = 38
        Me.RadLabel7.Text = "Elapsed:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxUpdateRecordButton
        '
        Me.uxUpdateRecordButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUpdateRecordButton.Location = New System.Drawing.Point(2, 183)
        Me.uxUpdateRecordButton.Name = "uxUpdateRecordButton"
        Me.uxUpdateRecordButton.Size = New System.Drawing.Size(239, 24)
        Me.uxUpdateRecordButton.TabIndex = 14
        Me.uxUpdateRecordButton.Text = "Update"
        '
        'uxDeleteRecordButton
        '
        Me.uxDeleteRecordButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDeleteRecordButton.Location = New System.Drawing.Point(123, 243)
        Me.uxDeleteRecordButton.Name = "uxDeleteRecordButton"
        Me.uxDeleteRecordButton.Size = New System.Drawing.Size(118, 24)
        Me.uxDeleteRecordButton.TabIndex = 17
        Me.uxDeleteRecordButton.Text = "Delete"
        '
        'uxCancelRecordButton
        '
        Me.uxCancelRecordButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancelRecordButton.Location = New System.Drawing.Point(2, 243)
        Me.uxCancelRecordButton.Name = "uxCancelRecordButton"
        Me.uxCancelRecordButton.Size = New System.Drawing.Size(118, 24)
        Me.uxCancelRecordButton.TabIndex = 16
        Me.uxCancelRecordButton.Text = "Cancel"
        '
        'uxReferenceTextBox
        '
        Me.uxReferenceTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxReferenceTextBox.Location = New System.Drawing.Point(77, 57)
        Me.uxReferenceTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxReferenceTextBox.Name = "uxReferenceTextBox"
        Me.uxReferenceTextBox.Size = New System.Drawing.Size(164, 23)
        Me.uxReferenceTextBox.TabIndex = 6
        '
        'uxActivitiesDropDown
        '
        Me.uxActivitiesDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxActivitiesDropDown.AutoCompleteValueMember = Nothing
        Me.uxActivitiesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxActivitiesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxActivitiesDropDown.Location = New System.Drawing.Point(77, 32)
        Me.uxActivitiesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxActivitiesDropDown.Name = "uxActivitiesDropDown"
        Me.uxActivitiesDropDown.Size = New System.Drawing.Size(164, 23)
        Me.uxActivitiesDropDown.TabIndex = 5
        '
        'uxOperatorsDropDown
        '
        Me.uxOperatorsDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxOperatorsDropDown.AutoCompleteValueMember = Nothing
        Me.uxOperatorsDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOperatorsDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOperatorsDropDown.Location = New System.Drawing.Point(77, 7)
        Me.uxOperatorsDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOperatorsDropDown.Name = "uxOperatorsDropDown"
        Me.uxOperatorsDropDown.Size = New System.Drawing.Size(164, 23)
        Me.uxOperatorsDropDown.TabIndex = 4
        '
        'uxFinishedTimePicker
        '
        Me.uxFinishedTimePicker.CustomFormat = "hh:mm tt"
        Me.uxFinishedTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFinishedTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxFinishedTimePicker.Location = New System.Drawing.Point(167, 107)
        Me.uxFinishedTimePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFinishedTimePicker.Name = "uxFinishedTimePicker"
        Me.uxFinishedTimePicker.ShowUpDown = True
        Me.uxFinishedTimePicker.Size = New System.Drawing.Size(74, 23)
        Me.uxFinishedTimePicker.TabIndex = 10
        Me.uxFinishedTimePicker.TabStop = False
        Me.uxFinishedTimePicker.Value = New Date(CType(0, Long))
        '
        'uxStartTimePicker
        '
        Me.uxStartTimePicker.CustomFormat = "hh:mm tt"
        Me.uxStartTimePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartTimePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxStartTimePicker.Location = New System.Drawing.Point(167, 82)
        Me.uxStartTimePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStartTimePicker.Name = "uxStartTimePicker"
        Me.uxStartTimePicker.ShowUpDown = True
        Me.uxStartTimePicker.Size = New System.Drawing.Size(74, 23)
        Me.uxStartTimePicker.TabIndex = 8
        Me.uxStartTimePicker.TabStop = False
        Me.uxStartTimePicker.Value = New Date(CType(0, Long))
        '
        'uxFinishedDatePicker
        '
        Me.uxFinishedDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFinishedDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFinishedDatePicker.Location = New System.Drawing.Point(77, 107)
        Me.uxFinishedDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFinishedDatePicker.Name = "uxFinishedDatePicker"
        Me.uxFinishedDatePicker.Size = New System.Drawing.Size(88, 23)
        Me.uxFinishedDatePicker.TabIndex = 9
        Me.uxFinishedDatePicker.TabStop = False
        Me.uxFinishedDatePicker.Value = New Date(CType(0, Long))
        '
        'RadLabel6
        '
        Me.RadLabel6.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(0, 110)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel6.TabIndex = 0
        Me.RadLabel6.Text = "Finish Date:"
        '
        'uxStartDatePicker
        '
        Me.uxStartDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxStartDatePicker.Location = New System.Drawing.Point(77, 82)
        Me.uxStartDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStartDatePicker.Name = "uxStartDatePicker"
        Me.uxStartDatePicker.Size = New System.Drawing.Size(88, 23)
        Me.uxStartDatePicker.TabIndex = 7
        Me.uxStartDatePicker.TabStop = False
        Me.uxStartDatePicker.Value = New Date(CType(0, Long))
        '
        'RadLabel5
        '
        Me.RadLabel5.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(6, 83)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(69, 21)
        Me.RadLabel5.TabIndex = 0
        Me.RadLabel5.Text = "Start Date:"
        '
        'RadLabel4
        '
        Me.RadLabel4.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(7, 58)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel4.TabIndex = 0
        Me.RadLabel4.Text = "Reference:"
        '
        'RadLabel3
        '
        Me.RadLabel3.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(22, 34)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel3.TabIndex = 0
        Me.RadLabel3.Text = "Activity:"
        '
        'RadLabel2
        '
        Me.RadLabel2.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(12, 9)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel2.TabIndex = 1
        Me.RadLabel2.Text = "Operator:"
        '
        'RadLabel8
        '
        Me.RadLabel8.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(118, 133)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(25, 21)
        Me.RadLabel8.TabIndex = 42
        Me.RadLabel8.Text = "hrs"
        '
        'RadLabel1
        '
        Me.RadLabel1.BackColor = System.Drawing.Color.Transparent
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(185, 134)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(35, 21)
        Me.RadLabel1.TabIndex = 41
        Me.RadLabel1.Text = "mins"
        '
        'uxFilterByFileNumberLabel
        '
        Me.uxFilterByFileNumberLabel.Location = New System.Drawing.Point(0, 5)
        Me.uxFilterByFileNumberLabel.Name = "uxFilterByFileNumberLabel"
        Me.uxFilterByFileNumberLabel.Size = New System.Drawing.Size(70, 18)
        Me.uxFilterByFileNumberLabel.TabIndex = 36
        Me.uxFilterByFileNumberLabel.Text = "FIle Number:"
        '
        'uxLeftPanel
        '
        Me.uxLeftPanel.Controls.Add(Me.uxFilesPanel)
        Me.uxLeftPanel.Controls.Add(Me.uxSearchFilePanel)
        Me.uxLeftPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.uxLeftPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxLeftPanel.Name = "uxLeftPanel"
        Me.uxLeftPanel.Size = New System.Drawing.Size(173, 395)
        Me.uxLeftPanel.TabIndex = 37
        '
        'uxFilesPanel
        '
        Me.uxFilesPanel.Controls.Add(Me.RadListControl1)
        Me.uxFilesPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFilesPanel.Location = New System.Drawing.Point(0, 27)
        Me.uxFilesPanel.Name = "uxFilesPanel"
        Me.uxFilesPanel.Size = New System.Drawing.Size(173, 368)
        Me.uxFilesPanel.TabIndex = 4
        '
        'RadListControl1
        '
        Me.RadListControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListControl1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListControl1.Location = New System.Drawing.Point(0, 0)
        Me.RadListControl1.Name = "RadListControl1"
        Me.RadListControl1.Size = New System.Drawing.Size(173, 368)
        Me.RadListControl1.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.RadListControl1.TabIndex = 2
        '
        'uxSearchFilePanel
        '
        Me.uxSearchFilePanel.Controls.Add(Me.RadDropDownList1)
        Me.uxSearchFilePanel.Controls.Add(Me.RadButton1)
        Me.uxSearchFilePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSearchFilePanel.Location = New System.Drawing.Point(0, 0)
        Me.uxSearchFilePanel.Name = "uxSearchFilePanel"
        Me.uxSearchFilePanel.Size = New System.Drawing.Size(173, 27)
        Me.uxSearchFilePanel.TabIndex = 3
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.AutoCompleteDisplayMember = Nothing
        Me.RadDropDownList1.AutoCompleteValueMember = Nothing
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(5, 3)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(139, 23)
        Me.RadDropDownList1.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Me.RadDropDownList1.TabIndex = 0
        '
        'RadButton1
        '
        Me.RadButton1.Image = My.Resources.Resources.SearchFolder1
        Me.RadButton1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.RadButton1.Location = New System.Drawing.Point(146, 3)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(22, 22)
        Me.RadButton1.TabIndex = 1
        Me.RadButton1.TabStop = False
        '
        'uxDataId
        '
        Me.uxDataId.BackColor = System.Drawing.Color.Transparent
        Me.uxDataId.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDataId.Location = New System.Drawing.Point(787, 276)
        Me.uxDataId.Name = "uxDataId"
        Me.uxDataId.Size = New System.Drawing.Size(14, 21)
        Me.uxDataId.TabIndex = 42
        Me.uxDataId.Text = "0"
        Me.uxDataId.Visible = False
        '
        'Maintenance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 395)
        Me.Controls.Add(Me.uxDataId)
        Me.Controls.Add(Me.uxLeftPanel)
        Me.Controls.Add(Me.uxFilterByFileNumberLabel)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadGridView1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Maintenance"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Maintenance"
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxElapsedTimeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxElapsedTimeLabelLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCalculateElapsedButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxElapsedTimeMinutes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddRecordButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxElapsedTimeHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateRecordButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDeleteRecordButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelRecordButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReferenceTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxActivitiesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOperatorsDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFinishedTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartTimePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFinishedDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilterByFileNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLeftPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLeftPanel.ResumeLayout(False)
        CType(Me.uxFilesPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFilesPanel.ResumeLayout(False)
        CType(Me.RadListControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearchFilePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSearchFilePanel.ResumeLayout(False)
        Me.uxSearchFilePanel.PerformLayout()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDataId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxReferenceTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxActivitiesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOperatorsDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStartDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxStartTimePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFinishedTimePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFinishedDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxUpdateRecordButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelRecordButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDeleteRecordButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFilterByFileNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxElapsedTimeLabelLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxElapsedTimeHours As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxCalculateElapsedButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddRecordButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxLeftPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxFilesPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadListControl1 As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxSearchFilePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxElapsedTimeMinutes As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxElapsedTimeLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDataId As Telerik.WinControls.UI.RadLabel
End Class
