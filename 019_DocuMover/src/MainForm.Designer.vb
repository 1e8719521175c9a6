<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainForm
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsSourceGridView = New DragAndDropRadGrid()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRefreshSource = New Telerik.WinControls.UI.RadButton()
        Me.uxSourceImportPath = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsTargetGridView = New DragAndDropRadGrid()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBranchTargetDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBranchRecentFilesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxMoveButton = New Telerik.WinControls.UI.RadButton()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxCopyButton = New Telerik.WinControls.UI.RadButton()
        Me.uxHistory = New Telerik.WinControls.UI.RadButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxDocumentsSourceGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsSourceGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel3.SuspendLayout()
        CType(Me.uxRefreshSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxDocumentsTargetGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsTargetGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel5.SuspendLayout()
        CType(Me.uxBranchTargetDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranchRecentFilesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMoveButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxCopyButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxDocumentsSourceGridView)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Document Source Location:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(574, 667)
        Me.RadGroupBox1.TabIndex = 20
        Me.RadGroupBox1.Text = "Document Source Location:"
        '
        'uxDocumentsSourceGridView
        '
        Me.uxDocumentsSourceGridView.AllowDrop = True
        Me.uxDocumentsSourceGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocumentsSourceGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsSourceGridView.Location = New System.Drawing.Point(2, 49)
        '
        '
        '
        Me.uxDocumentsSourceGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsSourceGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "Name"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocumentName"
        GridViewTextBoxColumn1.Width = 210
        GridViewTextBoxColumn2.FieldName = "ModifiedDate"
        GridViewTextBoxColumn2.HeaderText = "Dated"
        GridViewTextBoxColumn2.Name = "CreatedDateTime"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 160
        GridViewTextBoxColumn3.FieldName = "FileSize"
        GridViewTextBoxColumn3.HeaderText = "Size"
        GridViewTextBoxColumn3.Name = "Size"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 80
        GridViewTextBoxColumn4.FieldName = "Opened"
        GridViewTextBoxColumn4.HeaderText = ""
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Opened"
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 40
        Me.uxDocumentsSourceGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewCommandColumn1})
        Me.uxDocumentsSourceGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsSourceGridView.MasterTemplate.MultiSelect = True
        Me.uxDocumentsSourceGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocumentsSourceGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocumentsSourceGridView.Name = "uxDocumentsSourceGridView"
        Me.uxDocumentsSourceGridView.ShowGroupPanel = False
        Me.uxDocumentsSourceGridView.Size = New System.Drawing.Size(570, 616)
        Me.uxDocumentsSourceGridView.TabIndex = 27
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Controls.Add(Me.uxRefreshSource)
        Me.RadLabel3.Controls.Add(Me.uxSourceImportPath)
        Me.RadLabel3.Controls.Add(Me.RadLabel4)
        Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel3.Location = New System.Drawing.Point(2, 18)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(570, 31)
        Me.RadLabel3.TabIndex = 28
        '
        'uxRefreshSource
        '
        Me.uxRefreshSource.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshSource.Image = My.Resources.Resources.Refresh
        Me.uxRefreshSource.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshSource.Location = New System.Drawing.Point(524, 5)
        Me.uxRefreshSource.Name = "uxRefreshSource"
        Me.uxRefreshSource.Size = New System.Drawing.Size(23, 23)
        Me.uxRefreshSource.TabIndex = 23
        Me.uxRefreshSource.TabStop = False
        '
        'uxSourceImportPath
        '
        Me.uxSourceImportPath.DropDownAnimationEnabled = True
        Me.uxSourceImportPath.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSourceImportPath.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSourceImportPath.Location = New System.Drawing.Point(80, 5)
        Me.uxSourceImportPath.Name = "uxSourceImportPath"
        Me.uxSourceImportPath.Size = New System.Drawing.Size(441, 23)
        Me.uxSourceImportPath.TabIndex = 26
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(0, 5)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel4.TabIndex = 25
        Me.RadLabel4.Text = "Import Path:"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxDocumentsTargetGridView)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "Document Target Location"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(574, 667)
        Me.RadGroupBox2.TabIndex = 21
        Me.RadGroupBox2.Text = "Document Target Location"
        '
        'uxDocumentsTargetGridView
        '
        Me.uxDocumentsTargetGridView.AllowDrop = True
        Me.uxDocumentsTargetGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocumentsTargetGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsTargetGridView.Location = New System.Drawing.Point(2, 49)
        '
        '
        '
        Me.uxDocumentsTargetGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsTargetGridView.MasterTemplate.AllowRowReorder = True
        Me.uxDocumentsTargetGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn5.FieldName = "Name"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.Name = "DocumentName"
        GridViewTextBoxColumn5.Width = 210
        GridViewTextBoxColumn6.FieldName = "ModifiedDate"
        GridViewTextBoxColumn6.HeaderText = "Dated"
        GridViewTextBoxColumn6.Name = "CreatedDateTime"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 160
        GridViewTextBoxColumn7.FieldName = "FileSize"
        GridViewTextBoxColumn7.HeaderText = "Size"
        GridViewTextBoxColumn7.Name = "Size"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.Width = 80
        GridViewTextBoxColumn8.FieldName = "Opened"
        GridViewTextBoxColumn8.HeaderText = ""
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "Opened"
        GridViewCommandColumn2.DefaultText = "View"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "View"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 40
        Me.uxDocumentsTargetGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn2})
        Me.uxDocumentsTargetGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsTargetGridView.MasterTemplate.MultiSelect = True
        Me.uxDocumentsTargetGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocumentsTargetGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentsTargetGridView.Name = "uxDocumentsTargetGridView"
        Me.uxDocumentsTargetGridView.ReadOnly = True
        Me.uxDocumentsTargetGridView.ShowGroupPanel = False
        Me.uxDocumentsTargetGridView.Size = New System.Drawing.Size(570, 616)
        Me.uxDocumentsTargetGridView.TabIndex = 28
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Controls.Add(Me.uxBranchTargetDropDown)
        Me.RadLabel5.Controls.Add(Me.RadLabel1)
        Me.RadLabel5.Controls.Add(Me.uxBranchRecentFilesDropDown)
        Me.RadLabel5.Controls.Add(Me.RadLabel2)
        Me.RadLabel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel5.Location = New System.Drawing.Point(2, 18)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(570, 31)
        Me.RadLabel5.TabIndex = 29
        '
        'uxBranchTargetDropDown
        '
        Me.uxBranchTargetDropDown.DropDownAnimationEnabled = True
        Me.uxBranchTargetDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchTargetDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranchTargetDropDown.Location = New System.Drawing.Point(67, 5)
        Me.uxBranchTargetDropDown.Name = "uxBranchTargetDropDown"
        Me.uxBranchTargetDropDown.Size = New System.Drawing.Size(222, 23)
        Me.uxBranchTargetDropDown.TabIndex = 22
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(4, 5)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Branches:"
        '
        'uxBranchRecentFilesDropDown
        '
        Me.uxBranchRecentFilesDropDown.DropDownAnimationEnabled = True
        Me.uxBranchRecentFilesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranchRecentFilesDropDown.Location = New System.Drawing.Point(329, 5)
        Me.uxBranchRecentFilesDropDown.Name = "uxBranchRecentFilesDropDown"
        Me.uxBranchRecentFilesDropDown.Size = New System.Drawing.Size(210, 23)
        Me.uxBranchRecentFilesDropDown.TabIndex = 24
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(294, 5)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(35, 21)
        Me.RadLabel2.TabIndex = 23
        Me.RadLabel2.Text = "Files:"
        '
        'uxMoveButton
        '
        Me.uxMoveButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxMoveButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMoveButton.Location = New System.Drawing.Point(973, 0)
        Me.uxMoveButton.Name = "uxMoveButton"
        Me.uxMoveButton.Size = New System.Drawing.Size(179, 48)
        Me.uxMoveButton.TabIndex = 22
        Me.uxMoveButton.Text = "Move Documents"
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1152, 667)
        Me.RadSplitContainer1.TabIndex = 23
        Me.RadSplitContainer1.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.RadGroupBox1)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel1.Size = New System.Drawing.Size(574, 667)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.RadGroupBox2)
        Me.SplitPanel2.Location = New System.Drawing.Point(578, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(574, 667)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxCopyButton)
        Me.RadPanel1.Controls.Add(Me.uxHistory)
        Me.RadPanel1.Controls.Add(Me.uxMoveButton)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel1.Location = New System.Drawing.Point(0, 590)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1152, 48)
        Me.RadPanel1.TabIndex = 24
        '
        'uxCopyButton
        '
        Me.uxCopyButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxCopyButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCopyButton.Location = New System.Drawing.Point(794, 0)
        Me.uxCopyButton.Name = "uxCopyButton"
        Me.uxCopyButton.Size = New System.Drawing.Size(179, 48)
        Me.uxCopyButton.TabIndex = 24
        Me.uxCopyButton.Text = "Copy Documents"
        '
        'uxHistory
        '
        Me.uxHistory.Dock = System.Windows.Forms.DockStyle.Left
        Me.uxHistory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHistory.Location = New System.Drawing.Point(0, 0)
        Me.uxHistory.Name = "uxHistory"
        Me.uxHistory.Size = New System.Drawing.Size(179, 48)
        Me.uxHistory.TabIndex = 23
        Me.uxHistory.Text = "History"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 638)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1152, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 62
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        Me.uxUserLabel.UseCompatibleTextRendering = False
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1152, 667)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DocuMover"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxDocumentsSourceGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsSourceGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel3.ResumeLayout(False)
        Me.RadLabel3.PerformLayout()
        CType(Me.uxRefreshSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.uxDocumentsTargetGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsTargetGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel5.ResumeLayout(False)
        Me.RadLabel5.PerformLayout()
        CType(Me.uxBranchTargetDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBranchRecentFilesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMoveButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.uxCopyButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxBranchTargetDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBranchRecentFilesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSourceImportPath As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxDocumentsSourceGridView As DragAndDropRadGrid
    Friend WithEvents uxDocumentsTargetGridView As DragAndDropRadGrid
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMoveButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRefreshSource As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxHistory As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxCopyButton As Telerik.WinControls.UI.RadButton
End Class
