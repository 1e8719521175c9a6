<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimplifileForm
    Inherits Telerik.WinControls.UI.RadForm

    'System.Windows.Forms.Form overrides dispose to clean up the component list.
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
        Dim GridViewHyperlinkColumn1 As Telerik.WinControls.UI.GridViewHyperlinkColumn = New Telerik.WinControls.UI.GridViewHyperlinkColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxErrorListBox = New Telerik.WinControls.UI.RadListControl()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxOrganizationId = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxUserName = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPasswordError = New Telerik.WinControls.UI.RadLabelElement()
        Me.lblBranchesUpdated = New Telerik.WinControls.UI.RadLabelElement()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUploadedGroup = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxPackageDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxStatusLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDocGroup = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdDown = New Telerik.WinControls.UI.RadButton()
        Me.cmdUp = New Telerik.WinControls.UI.RadButton()
        Me.uxDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxPackageGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxDeletePackage = New Telerik.WinControls.UI.RadButton()
        Me.uxAddPackage = New Telerik.WinControls.UI.RadButton()
        Me.uxViewPackage = New Telerik.WinControls.UI.RadButton()
        Me.uxSidsDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxUpdateResponseStatus = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectDocs = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxErrorListBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadedGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxUploadedGroup.SuspendLayout()
        CType(Me.uxPackageDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPackageDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStatusLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocGroup.SuspendLayout()
        CType(Me.cmdDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPackageGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPackageGroupBox.SuspendLayout()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDeletePackage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddPackage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxViewPackage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSidsDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateResponseStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxErrorListBox)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Messages:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 290)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox4.Size = New System.Drawing.Size(493, 167)
        Me.RadGroupBox4.TabIndex = 2
        Me.RadGroupBox4.Text = "Messages:"
        '
        'uxErrorListBox
        '
        Me.uxErrorListBox.Location = New System.Drawing.Point(6, 23)
        Me.uxErrorListBox.Name = "uxErrorListBox"
        Me.uxErrorListBox.Size = New System.Drawing.Size(482, 138)
        Me.uxErrorListBox.TabIndex = 8
        Me.uxErrorListBox.TabStop = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxOrganizationId, Me.CommandBarSeparator1, Me.uxUserName, Me.CommandBarSeparator2, Me.uxPasswordError, Me.lblBranchesUpdated})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 464)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1036, 26)
        Me.RadStatusStrip1.TabIndex = 3
        '
        'uxOrganizationId
        '
        Me.uxOrganizationId.Name = "uxOrganizationId"
        Me.RadStatusStrip1.SetSpring(Me.uxOrganizationId, False)
        Me.uxOrganizationId.Text = "uxOrganizationId"
        Me.uxOrganizationId.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxUserName
        '
        Me.uxUserName.Name = "uxUserName"
        Me.RadStatusStrip1.SetSpring(Me.uxUserName, False)
        Me.uxUserName.Text = "uxUserName"
        Me.uxUserName.TextWrap = True
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxPasswordError
        '
        Me.uxPasswordError.Name = "uxPasswordError"
        Me.RadStatusStrip1.SetSpring(Me.uxPasswordError, False)
        Me.uxPasswordError.Text = "uxPasswordError"
        Me.uxPasswordError.TextWrap = True
        '
        'lblBranchesUpdated
        '
        Me.lblBranchesUpdated.Name = "lblBranchesUpdated"
        Me.RadStatusStrip1.SetSpring(Me.lblBranchesUpdated, False)
        Me.lblBranchesUpdated.Text = String.Empty
        Me.lblBranchesUpdated.TextWrap = True
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(4, 19)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Status:"
        '
        'uxUploadedGroup
        '
        Me.uxUploadedGroup.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxUploadedGroup.Controls.Add(Me.uxPackageDocsGridView)
        Me.uxUploadedGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUploadedGroup.HeaderText = "Uploaded Documents:"
        Me.uxUploadedGroup.Location = New System.Drawing.Point(5, 63)
        Me.uxUploadedGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.uxUploadedGroup.Name = "uxUploadedGroup"
        Me.uxUploadedGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.uxUploadedGroup.Size = New System.Drawing.Size(495, 218)
        Me.uxUploadedGroup.TabIndex = 2
        Me.uxUploadedGroup.Text = "Uploaded Documents:"
        '
        'uxPackageDocsGridView
        '
        Me.uxPackageDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPackageDocsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxPackageDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        'uxPackageDocsGridView
        '
        Me.uxPackageDocsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxPackageDocsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxPackageDocsGridView.MasterTemplate.AllowEditRow = False
        Me.uxPackageDocsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "name"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn2.FieldName = "status"
        GridViewTextBoxColumn2.HeaderText = "Status"
        GridViewTextBoxColumn2.MaxWidth = 100
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "DocStatus"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 100
        GridViewHyperlinkColumn1.FieldName = "uri"
        GridViewHyperlinkColumn1.HeaderText = "Url"
        GridViewHyperlinkColumn1.IsVisible = False
        GridViewHyperlinkColumn1.Name = "DocUrl"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.ViewDocument
        GridViewCommandColumn1.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.MaxWidth = 25
        GridViewCommandColumn1.MinWidth = 25
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 25
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.delete
        GridViewCommandColumn2.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.MaxWidth = 25
        GridViewCommandColumn2.MinWidth = 25
        GridViewCommandColumn2.Name = "Delete"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.Width = 25
        Me.uxPackageDocsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.uxPackageDocsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxPackageDocsGridView.MasterTemplate.Columns.Add(GridViewHyperlinkColumn1)
        Me.uxPackageDocsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxPackageDocsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn2)
        Me.uxPackageDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxPackageDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxPackageDocsGridView.MasterTemplate.VerticalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysShow
        Me.uxPackageDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxPackageDocsGridView.Name = "uxPackageDocsGridView"
        Me.uxPackageDocsGridView.Size = New System.Drawing.Size(478, 195)
        Me.uxPackageDocsGridView.TabIndex = 4
        '
        'uxStatusLabel
        '
        Me.uxStatusLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStatusLabel.Location = New System.Drawing.Point(50, 19)
        Me.uxStatusLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxStatusLabel.Name = "uxStatusLabel"
        Me.uxStatusLabel.Size = New System.Drawing.Size(95, 21)
        Me.uxStatusLabel.TabIndex = 4
        Me.uxStatusLabel.Text = "uxStatusLabel"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(27, 39)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(23, 21)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "ID:"
        '
        'uxDocGroup
        '
        Me.uxDocGroup.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocGroup.Controls.Add(Me.cmdDown)
        Me.uxDocGroup.Controls.Add(Me.cmdUp)
        Me.uxDocGroup.Controls.Add(Me.uxDocsGridView)
        Me.uxDocGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocGroup.HeaderText = "Selected Documents:"
        Me.uxDocGroup.Location = New System.Drawing.Point(528, 63)
        Me.uxDocGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.uxDocGroup.Name = "uxDocGroup"
        Me.uxDocGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.uxDocGroup.Size = New System.Drawing.Size(502, 218)
        Me.uxDocGroup.TabIndex = 1
        Me.uxDocGroup.Text = "Selected Documents:"
        '
        'cmdDown
        '
        Me.cmdDown.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdDown.Image = My.Resources.Resources.down___Copy
        Me.cmdDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDown.Location = New System.Drawing.Point(465, 124)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(31, 48)
        Me.cmdDown.TabIndex = 7
        Me.cmdDown.TabStop = False
        '
        'cmdUp
        '
        Me.cmdUp.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdUp.Image = My.Resources.Resources.up___Copy
        Me.cmdUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdUp.Location = New System.Drawing.Point(465, 71)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(31, 48)
        Me.cmdUp.TabIndex = 6
        Me.cmdUp.TabStop = False
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxDocsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Select"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn3.FieldName = "Name"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.Name = "DocName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 250
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.MaxWidth = 150
        GridViewComboBoxColumn1.MinWidth = 150
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 150
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Image = My.Resources.Resources.upload
        GridViewCommandColumn3.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn3.MaxWidth = 25
        GridViewCommandColumn3.MinWidth = 25
        GridViewCommandColumn3.Name = "Upload"
        GridViewCommandColumn3.Width = 25
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewCheckBoxColumn1)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn3)
        Me.uxDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocsGridView.Name = "uxDocsGridView"
        Me.uxDocsGridView.Size = New System.Drawing.Size(458, 195)
        Me.uxDocsGridView.TabIndex = 5
        '
        'uxPackageGroupBox
        '
        Me.uxPackageGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxPackageGroupBox.Controls.Add(Me.btnCredentials)
        Me.uxPackageGroupBox.Controls.Add(Me.uxDeletePackage)
        Me.uxPackageGroupBox.Controls.Add(Me.uxAddPackage)
        Me.uxPackageGroupBox.Controls.Add(Me.uxViewPackage)
        Me.uxPackageGroupBox.Controls.Add(Me.uxSidsDropDown)
        Me.uxPackageGroupBox.Controls.Add(Me.uxDocGroup)
        Me.uxPackageGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxPackageGroupBox.Controls.Add(Me.uxStatusLabel)
        Me.uxPackageGroupBox.Controls.Add(Me.uxUploadedGroup)
        Me.uxPackageGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxPackageGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPackageGroupBox.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPackageGroupBox.HeaderText = "Package Name:"
        Me.uxPackageGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.uxPackageGroupBox.Margin = New System.Windows.Forms.Padding(0)
        Me.uxPackageGroupBox.Name = "uxPackageGroupBox"
        Me.uxPackageGroupBox.Padding = New System.Windows.Forms.Padding(0)
        Me.uxPackageGroupBox.Size = New System.Drawing.Size(1036, 285)
        Me.uxPackageGroupBox.TabIndex = 0
        Me.uxPackageGroupBox.Text = "Package Name:"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(951, 17)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 7
        Me.btnCredentials.TabStop = False
        Me.btnCredentials.Text = "RadButton1"
        '
        'uxDeletePackage
        '
        Me.uxDeletePackage.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxDeletePackage.Image = My.Resources.Resources.delete
        Me.uxDeletePackage.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxDeletePackage.Location = New System.Drawing.Point(503, 38)
        Me.uxDeletePackage.Name = "uxDeletePackage"
        Me.uxDeletePackage.Size = New System.Drawing.Size(23, 23)
        Me.uxDeletePackage.TabIndex = 3
        Me.uxDeletePackage.TabStop = False
        Me.uxDeletePackage.Text = "RadButton3"
        '
        'uxAddPackage
        '
        Me.uxAddPackage.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxAddPackage.Image = My.Resources.Resources.add
        Me.uxAddPackage.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxAddPackage.Location = New System.Drawing.Point(477, 38)
        Me.uxAddPackage.Name = "uxAddPackage"
        Me.uxAddPackage.Size = New System.Drawing.Size(23, 23)
        Me.uxAddPackage.TabIndex = 2
        Me.uxAddPackage.TabStop = False
        Me.uxAddPackage.Text = "RadButton2"
        '
        'uxViewPackage
        '
        Me.uxViewPackage.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxViewPackage.Image = My.Resources.Resources.ZoomPlain
        Me.uxViewPackage.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxViewPackage.Location = New System.Drawing.Point(444, 38)
        Me.uxViewPackage.Name = "uxViewPackage"
        Me.uxViewPackage.Size = New System.Drawing.Size(23, 23)
        Me.uxViewPackage.TabIndex = 1
        Me.uxViewPackage.TabStop = False
        Me.uxViewPackage.Text = "RadButton1"
        '
        'uxSidsDropDown
        '
        Me.uxSidsDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSidsDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSidsDropDown.Location = New System.Drawing.Point(51, 38)
        Me.uxSidsDropDown.Name = "uxSidsDropDown"
        Me.uxSidsDropDown.Size = New System.Drawing.Size(390, 23)
        Me.uxSidsDropDown.TabIndex = 0
        '
        'ToolTip1
        '
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Simplifile_250
        Me.PictureBox1.Location = New System.Drawing.Point(774, 290)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'uxUpdateResponseStatus
        '
        Me.uxUpdateResponseStatus.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUpdateResponseStatus.Location = New System.Drawing.Point(500, 434)
        Me.uxUpdateResponseStatus.Name = "uxUpdateResponseStatus"
        Me.uxUpdateResponseStatus.Size = New System.Drawing.Size(227, 24)
        Me.uxUpdateResponseStatus.TabIndex = 5
        Me.uxUpdateResponseStatus.Text = "Activate e-Recording Response"
        '
        'uxSelectDocs
        '
        Me.uxSelectDocs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSelectDocs.Location = New System.Drawing.Point(533, 290)
        Me.uxSelectDocs.Name = "uxSelectDocs"
        Me.uxSelectDocs.Size = New System.Drawing.Size(227, 38)
        Me.uxSelectDocs.TabIndex = 6
        Me.uxSelectDocs.Text = "Select Documents"
        '
        'SimplifileForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1036, 490)
        Me.Controls.Add(Me.uxSelectDocs)
        Me.Controls.Add(Me.uxUpdateResponseStatus)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxPackageGroupBox)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SimplifileForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Simplifile"
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxErrorListBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadedGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxUploadedGroup.ResumeLayout(False)
        CType(Me.uxPackageDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPackageDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStatusLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocGroup.ResumeLayout(False)
        CType(Me.cmdDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPackageGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPackageGroupBox.ResumeLayout(False)
        Me.uxPackageGroupBox.PerformLayout()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDeletePackage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddPackage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxViewPackage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSidsDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateResponseStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxOrganizationId As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUserName As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPasswordError As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadedGroup As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPackageDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxStatusLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocGroup As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxPackageGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSidsDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxAddPackage As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxViewPackage As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDeletePackage As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxErrorListBox As Telerik.WinControls.UI.RadListControl
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents cmdDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUpdateResponseStatus As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectDocs As Telerik.WinControls.UI.RadButton
    Friend WithEvents lblBranchesUpdated As Telerik.WinControls.UI.RadLabelElement
End Class
