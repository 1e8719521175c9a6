<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Main
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim FileNoColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TrackNameColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.uxGroupsDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumbersDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxReferenceTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxActivityListBox = New Telerik.WinControls.UI.RadListControl()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement3 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxBranchLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxBranchDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.uxBranchSeparator = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOperatorLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxOperatorDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.uxOperatorSeparator = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxEditButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxEditSeparator = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxReportingButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxReportingSeparator = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRebuildDatabaseButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxRebuildSeparator = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxAboutButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxCommandBarRow2 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxCurrentActivityLabelLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxCurrentActivityLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxFinishButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxElapsedLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxMessageLabel = New Telerik.WinControls.UI.CommandBarLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.uxStartTimerButton = New Telerik.WinControls.UI.RadButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxMessageStatusLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGroupsDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumbersDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReferenceTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxActivityListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartTimerButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGridView1
        '
        Me.RadGridView1.AutoSizeRows = True
        Me.RadGridView1.Location = New System.Drawing.Point(84, 137)
        '
        '
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AllowColumnReorder = False
        Me.RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView1.MasterTemplate.AllowEditRow = False
        Me.RadGridView1.MasterTemplate.AllowRowResize = False
        Me.RadGridView1.MasterTemplate.AutoGenerateColumns = False
        FileNoColumn.FieldName = "FileNo"
        FileNoColumn.HeaderText = "File Number"
        FileNoColumn.Name = "FileNo"
        FileNoColumn.Width = 100
        TrackNameColumn.FieldName = "TrackName"
        TrackNameColumn.HeaderText = "Tracking Name"
        TrackNameColumn.Name = "TrackName"
        TrackNameColumn.Width = 175
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {FileNoColumn, TrackNameColumn})
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.ShowRowHeaderColumn = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.MaximumSize = New System.Drawing.Size(282, 141)
        Me.RadGridView1.MinimumSize = New System.Drawing.Size(282, 1)
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.ReadOnly = True
        Me.RadGridView1.RootElement.MaxSize = New System.Drawing.Size(282, 141)
        Me.RadGridView1.RootElement.MinSize = New System.Drawing.Size(282, 1)
        Me.RadGridView1.Size = New System.Drawing.Size(282, 141)
        Me.RadGridView1.TabIndex = 13
        Me.RadGridView1.Visible = False
        '
        'uxGroupsDropDown
        '
        Me.uxGroupsDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxGroupsDropDown.AutoCompleteValueMember = Nothing
        Me.uxGroupsDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGroupsDropDown.Location = New System.Drawing.Point(84, 139)
        Me.uxGroupsDropDown.Name = "uxGroupsDropDown"
        Me.uxGroupsDropDown.Size = New System.Drawing.Size(161, 23)
        Me.uxGroupsDropDown.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(0, 115)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel2.TabIndex = 9
        Me.RadLabel2.Text = "File Number:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxFileNumbersDropDown
        '
        Me.uxFileNumbersDropDown.AutoCompleteDisplayMember = Nothing
        Me.uxFileNumbersDropDown.AutoCompleteValueMember = Nothing
        Me.uxFileNumbersDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileNumbersDropDown.Location = New System.Drawing.Point(84, 113)
        Me.uxFileNumbersDropDown.Name = "uxFileNumbersDropDown"
        Me.uxFileNumbersDropDown.Size = New System.Drawing.Size(177, 23)
        Me.uxFileNumbersDropDown.TabIndex = 1
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(326, 115)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel3.TabIndex = 11
        Me.RadLabel3.Text = "Reference:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxReferenceTextBox
        '
        Me.uxReferenceTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxReferenceTextBox.Location = New System.Drawing.Point(398, 113)
        Me.uxReferenceTextBox.Name = "uxReferenceTextBox"
        Me.uxReferenceTextBox.Size = New System.Drawing.Size(131, 23)
        Me.uxReferenceTextBox.TabIndex = 2
        '
        'uxActivityListBox
        '
        Me.uxActivityListBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxActivityListBox.Location = New System.Drawing.Point(84, 167)
        Me.uxActivityListBox.Name = "uxActivityListBox"
        Me.uxActivityListBox.Size = New System.Drawing.Size(461, 140)
        Me.uxActivityListBox.TabIndex = 4
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(28, 140)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel4.TabIndex = 15
        Me.RadLabel4.Text = "Activity:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 51)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement3, Me.CommandBarRowElement1, Me.uxCommandBarRow2})
        Me.RadCommandBar1.Size = New System.Drawing.Size(590, 60)
        Me.RadCommandBar1.TabIndex = 0
        '
        'CommandBarRowElement3
        '
        Me.CommandBarRowElement3.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement3.Name = "CommandBarRowElement3"
        Me.CommandBarRowElement3.Text = ""
        Me.CommandBarRowElement3.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.BorderLeftWidth = 1.0!
        Me.CommandBarStripElement1.BorderRightWidth = 1.0!
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.EnableDragging = False
        Me.CommandBarStripElement1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxBranchLabel, Me.uxBranchDropDown, Me.uxBranchSeparator, Me.uxOperatorLabel, Me.uxOperatorDropDown, Me.uxOperatorSeparator, Me.uxEditButton, Me.uxEditSeparator, Me.uxReportingButton, Me.uxReportingSeparator, Me.uxRebuildDatabaseButton, Me.uxRebuildSeparator, Me.uxAboutButton})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement1.StretchHorizontally = True
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxBranchLabel
        '
        Me.uxBranchLabel.DisplayName = "CommandBarLabel1"
        Me.uxBranchLabel.Name = "uxBranchLabel"
        Me.uxBranchLabel.Text = "Branch:"
        '
        'uxBranchDropDown
        '
        Me.uxBranchDropDown.AccessibleDescription = "uxBranchDropDown"
        Me.uxBranchDropDown.AccessibleName = "uxBranchDropDown"
        Me.uxBranchDropDown.AutoEllipsis = True
        Me.uxBranchDropDown.DisplayName = "CommandBarDropDownList1"
        Me.uxBranchDropDown.DropDownAnimationEnabled = True
        Me.uxBranchDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchDropDown.MaxDropDownItems = 0
        Me.uxBranchDropDown.Name = "uxBranchDropDown"
        Me.uxBranchDropDown.Text = ""
        '
        'uxBranchSeparator
        '
        Me.uxBranchSeparator.AccessibleDescription = "CommandBarSeparator1"
        Me.uxBranchSeparator.AccessibleName = "CommandBarSeparator1"
        Me.uxBranchSeparator.DisplayName = "CommandBarSeparator1"
        Me.uxBranchSeparator.Name = "uxBranchSeparator"
        Me.uxBranchSeparator.VisibleInOverflowMenu = False
        '
        'uxOperatorLabel
        '
        Me.uxOperatorLabel.DisplayName = "CommandBarLabel1"
        Me.uxOperatorLabel.Name = "uxOperatorLabel"
        Me.uxOperatorLabel.Text = "I am:"
        '
        'uxOperatorDropDown
        '
        Me.uxOperatorDropDown.AutoSize = True
        Me.uxOperatorDropDown.DisplayName = "CommandBarDropDownList1"
        Me.uxOperatorDropDown.DropDownAnimationEnabled = True
        Me.uxOperatorDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOperatorDropDown.MaxDropDownItems = 0
        Me.uxOperatorDropDown.Name = "uxOperatorDropDown"
        Me.uxOperatorDropDown.Text = "uxOperatorDropdown"
        '
        'uxOperatorSeparator
        '
        Me.uxOperatorSeparator.AccessibleDescription = "CommandBarSeparator1"
        Me.uxOperatorSeparator.AccessibleName = "CommandBarSeparator1"
        Me.uxOperatorSeparator.DisplayName = "CommandBarSeparator1"
        Me.uxOperatorSeparator.Name = "uxOperatorSeparator"
        Me.uxOperatorSeparator.VisibleInOverflowMenu = False
        '
        'uxEditButton
        '
        Me.uxEditButton.DisplayName = "CommandBarButton1"
        Me.uxEditButton.Image = My.Resources.Resources.EditPencil.ToBitmap
        Me.uxEditButton.Name = "uxEditButton"
        Me.uxEditButton.Text = "Edit Records"
        Me.uxEditButton.ToolTipText = "Edit Records"
        '
        'uxEditSeparator
        '
        Me.uxEditSeparator.AccessibleDescription = "CommandBarSeparator6"
        Me.uxEditSeparator.AccessibleName = "CommandBarSeparator6"
        Me.uxEditSeparator.DisplayName = "CommandBarSeparator6"
        Me.uxEditSeparator.Name = "uxEditSeparator"
        Me.uxEditSeparator.VisibleInOverflowMenu = False
        '
        'uxReportingButton
        '
        Me.uxReportingButton.DisplayName = "CommandBarButton1"
        Me.uxReportingButton.Image = My.Resources.Resources.report
        Me.uxReportingButton.Name = "uxReportingButton"
        Me.uxReportingButton.Text = "Reporting"
        Me.uxReportingButton.ToolTipText = "Reporting"
        '
        'uxReportingSeparator
        '
        Me.uxReportingSeparator.AccessibleDescription = "CommandBarSeparator4"
        Me.uxReportingSeparator.AccessibleName = "CommandBarSeparator4"
        Me.uxReportingSeparator.DisplayName = "CommandBarSeparator4"
        Me.uxReportingSeparator.Name = "uxReportingSeparator"
        Me.uxReportingSeparator.VisibleInOverflowMenu = False
        '
        'uxRebuildDatabaseButton
        '
        Me.uxRebuildDatabaseButton.DisplayName = "CommandBarButton1"
        Me.uxRebuildDatabaseButton.Image = My.Resources.Resources.Cog
        Me.uxRebuildDatabaseButton.Name = "uxRebuildDatabaseButton"
        Me.uxRebuildDatabaseButton.Text = "Rebuild"
        Me.uxRebuildDatabaseButton.ToolTipText = "Rebuild"
        '
        'uxRebuildSeparator
        '
        Me.uxRebuildSeparator.AccessibleDescription = "CommandBarSeparator5"
        Me.uxRebuildSeparator.AccessibleName = "CommandBarSeparator5"
        Me.uxRebuildSeparator.DisplayName = "CommandBarSeparator5"
        Me.uxRebuildSeparator.Name = "uxRebuildSeparator"
        Me.uxRebuildSeparator.VisibleInOverflowMenu = False
        '
        'uxAboutButton
        '
        Me.uxAboutButton.AccessibleDescription = "CommandBarButton1"
        Me.uxAboutButton.AccessibleName = "CommandBarButton1"
        Me.uxAboutButton.DisplayName = "CommandBarButton1"
        Me.uxAboutButton.Image = My.Resources.Resources.About
        Me.uxAboutButton.Name = "uxAboutButton"
        Me.uxAboutButton.Text = "About Closers' Link"
        Me.uxAboutButton.ToolTipText = "About Closers' Link"
        '
        'uxCommandBarRow2
        '
        Me.uxCommandBarRow2.MinSize = New System.Drawing.Size(25, 25)
        Me.uxCommandBarRow2.Name = "uxCommandBarRow2"
        Me.uxCommandBarRow2.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement2})
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement2"
        Me.CommandBarStripElement2.EnableDragging = False
        Me.CommandBarStripElement2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxCurrentActivityLabelLabel, Me.uxCurrentActivityLabel, Me.CommandBarSeparator2, Me.uxFinishButton, Me.CommandBarSeparator3, Me.uxElapsedLabel, Me.uxMessageLabel})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement2"
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextWrap = True
        CType(Me.CommandBarStripElement2.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        CType(Me.CommandBarStripElement2.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxCurrentActivityLabelLabel
        '
        Me.uxCurrentActivityLabelLabel.AccessibleDescription = "Current Activity:"
        Me.uxCurrentActivityLabelLabel.AccessibleName = "Current Activity:"
        Me.uxCurrentActivityLabelLabel.BorderLeftWidth = 1.0!
        Me.uxCurrentActivityLabelLabel.DisplayName = "CommandBarLabel1"
        Me.uxCurrentActivityLabelLabel.Name = "uxCurrentActivityLabelLabel"
        Me.uxCurrentActivityLabelLabel.Text = "Current:"
        '
        'uxCurrentActivityLabel
        '
        Me.uxCurrentActivityLabel.DisplayName = "CommandBarLabel1"
        Me.uxCurrentActivityLabel.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
        Me.uxCurrentActivityLabel.MaxSize = New System.Drawing.Size(340, 0)
        Me.uxCurrentActivityLabel.Name = "uxCurrentActivityLabel"
        Me.uxCurrentActivityLabel.Text = "(Nothing Active)"
        Me.uxCurrentActivityLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.uxCurrentActivityLabel.TextWrap = True
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.AccessibleDescription = "CommandBarSeparator2"
        Me.CommandBarSeparator2.AccessibleName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxFinishButton
        '
        Me.uxFinishButton.DisplayName = "CommandBarButton1"
        Me.uxFinishButton.Image = My.Resources.Resources.Stop_playing_16
        Me.uxFinishButton.Name = "uxFinishButton"
        Me.uxFinishButton.Text = ""
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.AccessibleDescription = "CommandBarSeparator3"
        Me.CommandBarSeparator3.AccessibleName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxElapsedLabel
        '
        Me.uxElapsedLabel.AccessibleDescription = "0:00:00"
        Me.uxElapsedLabel.AccessibleName = "0:00:00"
        Me.uxElapsedLabel.DisplayName = "CommandBarLabel1"
        Me.uxElapsedLabel.Name = "uxElapsedLabel"
        Me.uxElapsedLabel.Text = ""
        '
        'uxMessageLabel
        '
        Me.uxMessageLabel.DisplayName = "CommandBarLabel1"
        Me.uxMessageLabel.ForeColor = System.Drawing.Color.Red
        Me.uxMessageLabel.Name = "uxMessageLabel"
        Me.uxMessageLabel.Text = ""
        '
        'Timer1
        '
        '
        'uxStartTimerButton
        '
        Me.uxStartTimerButton.Image = My.Resources.Resources.Start1
        Me.uxStartTimerButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxStartTimerButton.Location = New System.Drawing.Point(551, 266)
        Me.uxStartTimerButton.Name = "uxStartTimerButton"
        Me.uxStartTimerButton.Size = New System.Drawing.Size(38, 38)
        Me.uxStartTimerButton.TabIndex = 5
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxMessageStatusLabel})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 312)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(590, 29)
        Me.RadStatusStrip1.TabIndex = 16
        '
        'uxMessageStatusLabel
        '
        Me.uxMessageStatusLabel.ForeColor = System.Drawing.Color.Red
        Me.uxMessageStatusLabel.MinSize = New System.Drawing.Size(0, 0)
        Me.uxMessageStatusLabel.Name = "uxMessageStatusLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxMessageStatusLabel, True)
        Me.uxMessageStatusLabel.Text = ""
        Me.uxMessageStatusLabel.TextWrap = True
        '
        'uxSearchButton
        '
        Me.uxSearchButton.Image = My.Resources.Resources.SearchFolder11
        Me.uxSearchButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxSearchButton.Location = New System.Drawing.Point(267, 113)
        Me.uxSearchButton.Name = "uxSearchButton"
        Me.uxSearchButton.Size = New System.Drawing.Size(25, 23)
        Me.uxSearchButton.TabIndex = 17
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.RadLabel1.Controls.Add(Me.PictureBox1)
        Me.RadLabel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel1.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(590, 51)
        Me.RadLabel1.TabIndex = 19
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.cc_time_keeper__1_
        Me.PictureBox1.Location = New System.Drawing.Point(18, -3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(549, 55)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 19
        Me.PictureBox1.TabStop = False
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(590, 341)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.uxSearchButton)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadCommandBar1)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxStartTimerButton)
        Me.Controls.Add(Me.uxActivityListBox)
        Me.Controls.Add(Me.uxReferenceTextBox)
        Me.Controls.Add(Me.uxFileNumbersDropDown)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxGroupsDropDown)
        Me.Controls.Add(Me.RadLabel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(557, 261)
        Me.Name = "Main"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Closers' Time Keeper"
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGroupsDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumbersDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReferenceTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxActivityListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartTimerButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel1.ResumeLayout(False)
        Me.RadLabel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxGroupsDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumbersDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxReferenceTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxActivityListBox As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxStartTimerButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxBranchLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxBranchDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents uxBranchSeparator As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOperatorLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxOperatorDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Friend WithEvents uxCommandBarRow2 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement2 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxCurrentActivityLabelLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxCurrentActivityLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxElapsedLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxFinishButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents uxOperatorSeparator As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxAboutButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarRowElement3 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents uxRebuildDatabaseButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxReportingSeparator As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxReportingButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxRebuildSeparator As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxEditButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxEditSeparator As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxMessageLabel As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxMessageStatusLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox

End Class
