Partial Class DocsPanelControl
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DocsPanelControl))
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxEmailsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxMainSplitter = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxDocListsSplitter = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxDocsCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxNewDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxBrowseButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator14 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOpenDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDeleteDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRenameDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRefreshList = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDownloadDocs = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSimplifile = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxCSC = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxErnst = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator16 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxCombineDocuments = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator11 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxScanButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator18 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNexsys = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocuSign = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator20 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarRowElement3 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement3 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel1 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxDocumentSearch = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.CommandBarSeparator15 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocumentCount = New Telerik.WinControls.UI.CommandBarLabel()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement2 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxNewEmails = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOpenEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDeleteEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator10 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.xRefreshEmails = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator12 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxAddNotesEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarRowElement4 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement4 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel2 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxEmailSearch = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.CommandBarSeparator13 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxEmailCount = New Telerik.WinControls.UI.CommandBarLabel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxViewerPageView = New Telerik.WinControls.UI.RadPageView()
        Me.uxDocsGrid = New ccViewer.DragAndDropRadGrid()
        CType(Me.uxEmailsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxMainSplitter.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.uxDocListsSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocListsSplitter.SuspendLayout()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel3.SuspendLayout()
        CType(Me.uxDocsCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel4.SuspendLayout()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.uxViewerPageView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxEmailsGrid
        '
        Me.uxEmailsGrid.AllowDrop = True
        Me.uxEmailsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEmailsGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmailsGrid.Location = New System.Drawing.Point(0, 60)
        '
        '
        '
        Me.uxEmailsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxEmailsGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxEmailsGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "DIsplayText"
        GridViewTextBoxColumn1.HeaderText = "Email Description"
        GridViewTextBoxColumn1.Name = "docName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 200
        GridViewDateTimeColumn1.CustomFormat = ""
        GridViewDateTimeColumn1.FieldName = "createDate"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn1.FormatString = "{0: MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn1.HeaderText = "Created"
        GridViewDateTimeColumn1.MinWidth = 0
        GridViewDateTimeColumn1.Name = "createDate"
        GridViewDateTimeColumn1.ReadOnly = True
        GridViewDateTimeColumn1.Width = 145
        GridViewTextBoxColumn10.FieldName = "Opened"
        GridViewTextBoxColumn10.HeaderText = ""
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "Opened"
        GridViewTextBoxColumn11.FieldName = "Notes"
        GridViewTextBoxColumn11.HeaderText = "Notes"
        GridViewTextBoxColumn11.Name = "Notes"
        GridViewTextBoxColumn11.Width = 200
        Me.uxEmailsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn10, GridViewTextBoxColumn11})
        Me.uxEmailsGrid.MasterTemplate.EnableFiltering = True
        Me.uxEmailsGrid.MasterTemplate.EnableGrouping = False
        Me.uxEmailsGrid.MasterTemplate.MultiSelect = True
        Me.uxEmailsGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxEmailsGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxEmailsGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxEmailsGrid.Name = "uxEmailsGrid"
        Me.uxEmailsGrid.Size = New System.Drawing.Size(660, 279)
        Me.uxEmailsGrid.TabIndex = 0
        '
        'uxMainSplitter
        '
        Me.uxMainSplitter.Controls.Add(Me.SplitPanel1)
        Me.uxMainSplitter.Controls.Add(Me.SplitPanel2)
        Me.uxMainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainSplitter.Location = New System.Drawing.Point(0, 0)
        Me.uxMainSplitter.Name = "uxMainSplitter"
        '
        '
        '
        Me.uxMainSplitter.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.uxMainSplitter.Size = New System.Drawing.Size(1366, 699)
        Me.uxMainSplitter.TabIndex = 1
        Me.uxMainSplitter.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.uxDocListsSplitter)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel1.Size = New System.Drawing.Size(660, 699)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.0154185!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(-26, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'uxDocListsSplitter
        '
        Me.uxDocListsSplitter.Controls.Add(Me.SplitPanel3)
        Me.uxDocListsSplitter.Controls.Add(Me.SplitPanel4)
        Me.uxDocListsSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocListsSplitter.Location = New System.Drawing.Point(0, 0)
        Me.uxDocListsSplitter.Name = "uxDocListsSplitter"
        Me.uxDocListsSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.uxDocListsSplitter.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.uxDocListsSplitter.Size = New System.Drawing.Size(660, 699)
        Me.uxDocListsSplitter.TabIndex = 0
        Me.uxDocListsSplitter.TabStop = False
        '
        'SplitPanel3
        '
        Me.SplitPanel3.Controls.Add(Me.uxDocsGrid)
        Me.SplitPanel3.Controls.Add(Me.uxDocsCommandBar)
        Me.SplitPanel3.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel3.Name = "SplitPanel3"
        '
        '
        '
        Me.SplitPanel3.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel3.Size = New System.Drawing.Size(660, 356)
        Me.SplitPanel3.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, 0.01223022!)
        Me.SplitPanel3.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, -20)
        Me.SplitPanel3.TabIndex = 0
        Me.SplitPanel3.TabStop = False
        Me.SplitPanel3.Text = "SplitPanel3"
        '
        'uxDocsCommandBar
        '
        Me.uxDocsCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDocsCommandBar.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsCommandBar.Name = "uxDocsCommandBar"
        Me.uxDocsCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1, Me.CommandBarRowElement3})
        Me.uxDocsCommandBar.Size = New System.Drawing.Size(660, 85)
        Me.uxDocsCommandBar.TabIndex = 0
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.AutoSize = True
        Me.CommandBarRowElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        Me.CommandBarRowElement1.Text = ""
        Me.CommandBarRowElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxNewDocument, Me.CommandBarSeparator1, Me.uxBrowseButton, Me.CommandBarSeparator14, Me.uxOpenDocument, Me.CommandBarSeparator2, Me.uxDeleteDocument, Me.CommandBarSeparator3, Me.uxRenameDocument, Me.CommandBarSeparator4, Me.uxRefreshList, Me.CommandBarSeparator5, Me.uxDownloadDocs, Me.CommandBarSeparator6, Me.uxSimplifile, Me.CommandBarSeparator7, Me.uxCSC, Me.CommandBarSeparator17, Me.uxErnst, Me.CommandBarSeparator16, Me.uxCombineDocuments, Me.CommandBarSeparator11, Me.uxScanButton, Me.CommandBarSeparator18, Me.uxNexsys, Me.CommandBarSeparator19, Me.uxDocuSign, Me.CommandBarSeparator20})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Visible
        Me.CommandBarStripElement1.ShowHorizontalLine = True
        Me.CommandBarStripElement1.StretchHorizontally = True
        Me.CommandBarStripElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.UseCompatibleTextRendering = False
        Me.CommandBarStripElement1.Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uxNewDocument
        '
        Me.uxNewDocument.AutoSize = False
        Me.uxNewDocument.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxNewDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewDocument.DisplayName = "CommandBarButton1"
        Me.uxNewDocument.Image = CType(resources.GetObject("uxNewDocument.Image"), System.Drawing.Image)
        Me.uxNewDocument.Name = "uxNewDocument"
        Me.uxNewDocument.Text = "Import Documents"
        Me.uxNewDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewDocument.ToolTipText = "Import Documents"
        Me.uxNewDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxBrowseButton
        '
        Me.uxBrowseButton.AutoSize = False
        Me.uxBrowseButton.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxBrowseButton.DisplayName = "CommandBarButton1"
        Me.uxBrowseButton.Image = My.Resources.Resources.SearchFolder11
        Me.uxBrowseButton.Name = "uxBrowseButton"
        Me.uxBrowseButton.Text = "CommandBarButton1"
        '
        'CommandBarSeparator14
        '
        Me.CommandBarSeparator14.DisplayName = "CommandBarSeparator14"
        Me.CommandBarSeparator14.Name = "CommandBarSeparator14"
        Me.CommandBarSeparator14.VisibleInOverflowMenu = False
        '
        'uxOpenDocument
        '
        Me.uxOpenDocument.AutoSize = False
        Me.uxOpenDocument.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxOpenDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenDocument.DisplayName = "CommandBarButton2"
        Me.uxOpenDocument.Image = CType(resources.GetObject("uxOpenDocument.Image"), System.Drawing.Image)
        Me.uxOpenDocument.Name = "uxOpenDocument"
        Me.uxOpenDocument.Text = "Open Document"
        Me.uxOpenDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenDocument.ToolTipText = "Open Document"
        Me.uxOpenDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxDeleteDocument
        '
        Me.uxDeleteDocument.AutoSize = False
        Me.uxDeleteDocument.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxDeleteDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteDocument.DisplayName = "CommandBarButton3"
        Me.uxDeleteDocument.Image = CType(resources.GetObject("uxDeleteDocument.Image"), System.Drawing.Image)
        Me.uxDeleteDocument.Name = "uxDeleteDocument"
        Me.uxDeleteDocument.Text = "Delete Document"
        Me.uxDeleteDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteDocument.ToolTipText = "Delete Document"
        Me.uxDeleteDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.UseCompatibleTextRendering = False
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxRenameDocument
        '
        Me.uxRenameDocument.AutoSize = False
        Me.uxRenameDocument.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxRenameDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRenameDocument.DisplayName = "CommandBarButton4"
        Me.uxRenameDocument.Image = CType(resources.GetObject("uxRenameDocument.Image"), System.Drawing.Image)
        Me.uxRenameDocument.Name = "uxRenameDocument"
        Me.uxRenameDocument.Text = "Rename Document"
        Me.uxRenameDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRenameDocument.ToolTipText = "Rename Document"
        Me.uxRenameDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator4.UseCompatibleTextRendering = False
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxRefreshList
        '
        Me.uxRefreshList.AutoSize = False
        Me.uxRefreshList.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxRefreshList.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRefreshList.DisplayName = "CommandBarButton5"
        Me.uxRefreshList.Image = CType(resources.GetObject("uxRefreshList.Image"), System.Drawing.Image)
        Me.uxRefreshList.Name = "uxRefreshList"
        Me.uxRefreshList.Text = "Refresh Document"
        Me.uxRefreshList.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRefreshList.ToolTipText = "Refresh Document"
        Me.uxRefreshList.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.UseCompatibleTextRendering = False
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'uxDownloadDocs
        '
        Me.uxDownloadDocs.DisplayName = "CommandBarButton1"
        Me.uxDownloadDocs.Image = My.Resources.Resources.DownloadIcon_sm
        Me.uxDownloadDocs.Name = "uxDownloadDocs"
        Me.uxDownloadDocs.Text = "CommandBarButton1"
        Me.uxDownloadDocs.ToolTipText = "Download Docs from Cloud"
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.UseCompatibleTextRendering = False
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxSimplifile
        '
        Me.uxSimplifile.AutoSize = False
        Me.uxSimplifile.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxSimplifile.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxSimplifile.DisplayName = "CommandBarButton1"
        Me.uxSimplifile.Image = CType(resources.GetObject("uxSimplifile.Image"), System.Drawing.Image)
        Me.uxSimplifile.Name = "uxSimplifile"
        Me.uxSimplifile.Text = "Simplifile"
        Me.uxSimplifile.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxSimplifile.ToolTipText = "Simplifile"
        Me.uxSimplifile.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.UseCompatibleTextRendering = False
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'uxCSC
        '
        Me.uxCSC.DisplayName = "CommandBarButton1"
        Me.uxCSC.Image = My.Resources.Resources.csc_16x16
        Me.uxCSC.Name = "uxCSC"
        Me.uxCSC.Text = "CommandBarButton1"
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'uxErnst
        '
        Me.uxErnst.DisplayName = "CommandBarButton1"
        Me.uxErnst.Image = My.Resources.Resources.Ernst
        Me.uxErnst.Name = "uxErnst"
        Me.uxErnst.Text = "CommandBarButton1"
        '
        'CommandBarSeparator16
        '
        Me.CommandBarSeparator16.DisplayName = "CommandBarSeparator16"
        Me.CommandBarSeparator16.Name = "CommandBarSeparator16"
        Me.CommandBarSeparator16.VisibleInOverflowMenu = False
        '
        'uxCombineDocuments
        '
        Me.uxCombineDocuments.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxCombineDocuments.DisplayName = "CommandBarButton1"
        Me.uxCombineDocuments.DrawText = True
        Me.uxCombineDocuments.Image = CType(resources.GetObject("uxCombineDocuments.Image"), System.Drawing.Image)
        Me.uxCombineDocuments.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxCombineDocuments.Name = "uxCombineDocuments"
        Me.uxCombineDocuments.Text = "Combine"
        Me.uxCombineDocuments.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxCombineDocuments.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.uxCombineDocuments.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxCombineDocuments.ToolTipText = "Combine Documents"
        Me.uxCombineDocuments.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator11
        '
        Me.CommandBarSeparator11.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator11.DisplayName = "CommandBarSeparator11"
        Me.CommandBarSeparator11.Name = "CommandBarSeparator11"
        Me.CommandBarSeparator11.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator11.UseCompatibleTextRendering = False
        Me.CommandBarSeparator11.VisibleInOverflowMenu = False
        '
        'uxScanButton
        '
        Me.uxScanButton.AutoSize = False
        Me.uxScanButton.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxScanButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxScanButton.DisplayName = "CommandBarButton1"
        Me.uxScanButton.Image = CType(resources.GetObject("uxScanButton.Image"), System.Drawing.Image)
        Me.uxScanButton.Name = "uxScanButton"
        Me.uxScanButton.Text = "CommandBarButton1"
        Me.uxScanButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxScanButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator18
        '
        Me.CommandBarSeparator18.DisplayName = "CommandBarSeparator18"
        Me.CommandBarSeparator18.Name = "CommandBarSeparator18"
        Me.CommandBarSeparator18.VisibleInOverflowMenu = False
        '
        'uxNexsys
        '
        Me.uxNexsys.DisplayName = "CommandBarButton1"
        Me.uxNexsys.Image = My.Resources.Resources.Nexsys_Logo
        Me.uxNexsys.Name = "uxNexsys"
        Me.uxNexsys.Text = "CommandBarButton1"
        Me.uxNexsys.ToolTipText = "Nexsys"
        Me.uxNexsys.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.uxNexsys.VisibleInOverflowMenu = False
        Me.uxNexsys.VisibleInStrip = False
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        Me.CommandBarSeparator19.VisibleInStrip = False
        '
        'uxDocuSign
        '
        Me.uxDocuSign.DisplayName = "CommandBarButton1"
        Me.uxDocuSign.Image = CType(resources.GetObject("uxDocuSign.Image"), System.Drawing.Image)
        Me.uxDocuSign.Name = "uxDocuSign"
        Me.uxDocuSign.Text = "DocuSign"
        Me.uxDocuSign.ToolTipText = "DocuSign"
        '
        'CommandBarSeparator20
        '
        Me.CommandBarSeparator20.DisplayName = "CommandBarSeparator20"
        Me.CommandBarSeparator20.Name = "CommandBarSeparator20"
        Me.CommandBarSeparator20.VisibleInOverflowMenu = False
        '
        'CommandBarRowElement3
        '
        Me.CommandBarRowElement3.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement3.Name = "CommandBarRowElement3"
        Me.CommandBarRowElement3.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement3})
        '
        'CommandBarStripElement3
        '
        Me.CommandBarStripElement3.DisplayName = "CommandBarStripElement3"
        Me.CommandBarStripElement3.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement3.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel1, Me.uxDocumentSearch, Me.CommandBarSeparator15, Me.uxDocumentCount})
        Me.CommandBarStripElement3.Name = "CommandBarStripElement3"
        Me.CommandBarStripElement3.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement3.StretchHorizontally = True
        CType(Me.CommandBarStripElement3.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement3.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarLabel1
        '
        Me.CommandBarLabel1.DisplayName = "CommandBarLabel1"
        Me.CommandBarLabel1.Name = "CommandBarLabel1"
        Me.CommandBarLabel1.Text = "Search: "
        '
        'uxDocumentSearch
        '
        Me.uxDocumentSearch.AutoSize = False
        Me.uxDocumentSearch.Bounds = New System.Drawing.Rectangle(0, 0, 250, 22)
        Me.uxDocumentSearch.DisplayName = "CommandBarTextBox1"
        Me.uxDocumentSearch.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.uxDocumentSearch.Name = "uxDocumentSearch"
        Me.uxDocumentSearch.Text = ""
        Me.uxDocumentSearch.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CommandBarSeparator15
        '
        Me.CommandBarSeparator15.DisplayName = "CommandBarSeparator15"
        Me.CommandBarSeparator15.Name = "CommandBarSeparator15"
        Me.CommandBarSeparator15.VisibleInOverflowMenu = False
        '
        'uxDocumentCount
        '
        Me.uxDocumentCount.DisplayName = "CommandBarLabel2"
        Me.uxDocumentCount.Name = "uxDocumentCount"
        Me.uxDocumentCount.Text = "0 Total Documents"
        '
        'SplitPanel4
        '
        Me.SplitPanel4.Controls.Add(Me.uxEmailsGrid)
        Me.SplitPanel4.Controls.Add(Me.RadCommandBar1)
        Me.SplitPanel4.Location = New System.Drawing.Point(0, 360)
        Me.SplitPanel4.Name = "SplitPanel4"
        '
        '
        '
        Me.SplitPanel4.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel4.Size = New System.Drawing.Size(660, 339)
        Me.SplitPanel4.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.0!, -0.01223022!)
        Me.SplitPanel4.SizeInfo.SplitterCorrection = New System.Drawing.Size(0, 20)
        Me.SplitPanel4.TabIndex = 1
        Me.SplitPanel4.TabStop = False
        Me.SplitPanel4.Text = "SplitPanel4"
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement2, Me.CommandBarRowElement4})
        Me.RadCommandBar1.Size = New System.Drawing.Size(660, 60)
        Me.RadCommandBar1.TabIndex = 2
        '
        'CommandBarRowElement2
        '
        Me.CommandBarRowElement2.AutoSize = True
        Me.CommandBarRowElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement2.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        Me.CommandBarRowElement2.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement2.Name = "CommandBarRowElement2"
        Me.CommandBarRowElement2.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement2})
        Me.CommandBarRowElement2.Text = ""
        Me.CommandBarRowElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement2.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxNewEmails, Me.CommandBarSeparator8, Me.uxOpenEmail, Me.CommandBarSeparator9, Me.uxDeleteEmail, Me.CommandBarSeparator10, Me.xRefreshEmails, Me.CommandBarSeparator12, Me.uxAddNotesEmail})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement2.ShowHorizontalLine = True
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.UseCompatibleTextRendering = False
        Me.CommandBarStripElement2.Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.CommandBarStripElement2.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement2.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxNewEmails
        '
        Me.uxNewEmails.AutoSize = False
        Me.uxNewEmails.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxNewEmails.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewEmails.DisplayName = "CommandBarButton1"
        Me.uxNewEmails.Image = CType(resources.GetObject("uxNewEmails.Image"), System.Drawing.Image)
        Me.uxNewEmails.Name = "uxNewEmails"
        Me.uxNewEmails.Text = "Import Documents"
        Me.uxNewEmails.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewEmails.ToolTipText = "Import Documents"
        Me.uxNewEmails.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator8.UseCompatibleTextRendering = False
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxOpenEmail
        '
        Me.uxOpenEmail.AutoSize = False
        Me.uxOpenEmail.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxOpenEmail.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenEmail.DisplayName = "CommandBarButton2"
        Me.uxOpenEmail.Image = CType(resources.GetObject("uxOpenEmail.Image"), System.Drawing.Image)
        Me.uxOpenEmail.Name = "uxOpenEmail"
        Me.uxOpenEmail.Text = "Open Document"
        Me.uxOpenEmail.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenEmail.ToolTipText = "Open Document"
        Me.uxOpenEmail.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator9.UseCompatibleTextRendering = False
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'uxDeleteEmail
        '
        Me.uxDeleteEmail.AutoSize = False
        Me.uxDeleteEmail.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxDeleteEmail.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteEmail.DisplayName = "CommandBarButton3"
        Me.uxDeleteEmail.Image = CType(resources.GetObject("uxDeleteEmail.Image"), System.Drawing.Image)
        Me.uxDeleteEmail.Name = "uxDeleteEmail"
        Me.uxDeleteEmail.Text = "Delete Document"
        Me.uxDeleteEmail.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteEmail.ToolTipText = "Delete Document"
        Me.uxDeleteEmail.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator10
        '
        Me.CommandBarSeparator10.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator10.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator10.Name = "CommandBarSeparator10"
        Me.CommandBarSeparator10.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator10.UseCompatibleTextRendering = False
        Me.CommandBarSeparator10.VisibleInOverflowMenu = False
        '
        'xRefreshEmails
        '
        Me.xRefreshEmails.AutoSize = False
        Me.xRefreshEmails.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.xRefreshEmails.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.xRefreshEmails.DisplayName = "CommandBarButton5"
        Me.xRefreshEmails.Image = CType(resources.GetObject("xRefreshEmails.Image"), System.Drawing.Image)
        Me.xRefreshEmails.Name = "xRefreshEmails"
        Me.xRefreshEmails.Text = "Refresh Document"
        Me.xRefreshEmails.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.xRefreshEmails.ToolTipText = "Refresh Document"
        Me.xRefreshEmails.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator12
        '
        Me.CommandBarSeparator12.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator12.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator12.Name = "CommandBarSeparator12"
        Me.CommandBarSeparator12.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator12.UseCompatibleTextRendering = False
        Me.CommandBarSeparator12.VisibleInOverflowMenu = False
        '
        'uxAddNotesEmail
        '
        Me.uxAddNotesEmail.AutoSize = False
        Me.uxAddNotesEmail.Bounds = New System.Drawing.Rectangle(0, 0, 26, 26)
        Me.uxAddNotesEmail.DisplayName = "CommandBarButton1"
        Me.uxAddNotesEmail.Image = My.Resources.Resources.StickyNote_16
        Me.uxAddNotesEmail.Name = "uxAddNotesEmail"
        Me.uxAddNotesEmail.Text = "CommandBarButton1"
        '
        'CommandBarRowElement4
        '
        Me.CommandBarRowElement4.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement4.Name = "CommandBarRowElement4"
        Me.CommandBarRowElement4.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement4})
        '
        'CommandBarStripElement4
        '
        Me.CommandBarStripElement4.DisplayName = "CommandBarStripElement4"
        Me.CommandBarStripElement4.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement4.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel2, Me.uxEmailSearch, Me.CommandBarSeparator13, Me.uxEmailCount})
        Me.CommandBarStripElement4.Name = "CommandBarStripElement4"
        Me.CommandBarStripElement4.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement4.StretchHorizontally = True
        CType(Me.CommandBarStripElement4.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement4.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarLabel2
        '
        Me.CommandBarLabel2.DisplayName = "CommandBarLabel2"
        Me.CommandBarLabel2.Name = "CommandBarLabel2"
        Me.CommandBarLabel2.Text = "Search: "
        '
        'uxEmailSearch
        '
        Me.uxEmailSearch.AutoSize = False
        Me.uxEmailSearch.Bounds = New System.Drawing.Rectangle(0, 0, 250, 22)
        Me.uxEmailSearch.DisplayName = "CommandBarTextBox2"
        Me.uxEmailSearch.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.uxEmailSearch.Name = "uxEmailSearch"
        Me.uxEmailSearch.Text = ""
        Me.uxEmailSearch.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CommandBarSeparator13
        '
        Me.CommandBarSeparator13.DisplayName = "CommandBarSeparator13"
        Me.CommandBarSeparator13.Name = "CommandBarSeparator13"
        Me.CommandBarSeparator13.VisibleInOverflowMenu = False
        '
        'uxEmailCount
        '
        Me.uxEmailCount.DisplayName = "CommandBarLabel3"
        Me.uxEmailCount.Name = "uxEmailCount"
        Me.uxEmailCount.Text = "0 Total Emails"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.uxViewerPageView)
        Me.SplitPanel2.Location = New System.Drawing.Point(664, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(702, 699)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.01541853!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(26, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'uxViewerPageView
        '
        Me.uxViewerPageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxViewerPageView.Location = New System.Drawing.Point(0, 0)
        Me.uxViewerPageView.Name = "uxViewerPageView"
        Me.uxViewerPageView.Size = New System.Drawing.Size(702, 699)
        Me.uxViewerPageView.TabIndex = 0
        CType(Me.uxViewerPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll
        CType(Me.uxViewerPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ItemFitMode = Telerik.WinControls.UI.StripViewItemFitMode.None
        CType(Me.uxViewerPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = True
        '
        'uxDocsGrid
        '
        Me.uxDocsGrid.AllowDrop = True
        Me.uxDocsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGrid.Location = New System.Drawing.Point(0, 85)
        '
        '
        '
        Me.uxDocsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxDocsGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn2.FieldName = "DisplayText"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "docName"
        GridViewTextBoxColumn2.Width = 200
        GridViewDateTimeColumn2.FieldName = "createDate"
        GridViewDateTimeColumn2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn2.FormatString = "{0: MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn2.HeaderText = "Created"
        GridViewDateTimeColumn2.MinWidth = 0
        GridViewDateTimeColumn2.Name = "createDate"
        GridViewDateTimeColumn2.ReadOnly = True
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 145
        GridViewDateTimeColumn3.FieldName = "ModifiedDate"
        GridViewDateTimeColumn3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn3.FormatString = "{0: MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn3.HeaderText = "Modified"
        GridViewDateTimeColumn3.Name = "ModifiedDate"
        GridViewDateTimeColumn3.ReadOnly = True
        GridViewDateTimeColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn3.Width = 145
        GridViewTextBoxColumn12.FieldName = "Opened"
        GridViewTextBoxColumn12.HeaderText = ""
        GridViewTextBoxColumn12.IsVisible = False
        GridViewTextBoxColumn12.Name = "Opened"
        GridViewTextBoxColumn13.FieldName = "CreatedBy"
        GridViewTextBoxColumn13.HeaderText = "Created By"
        GridViewTextBoxColumn13.Name = "CreatedBy"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn13.Width = 200
        GridViewTextBoxColumn14.FieldName = "FileSize"
        GridViewTextBoxColumn14.HeaderText = "Size"
        GridViewTextBoxColumn14.MinWidth = 0
        GridViewTextBoxColumn14.Name = "FileSize"
        GridViewTextBoxColumn14.ReadOnly = True
        GridViewTextBoxColumn14.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn14.Width = 95
        Me.uxDocsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn2, GridViewDateTimeColumn2, GridViewDateTimeColumn3, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14})
        Me.uxDocsGrid.MasterTemplate.EnableFiltering = True
        Me.uxDocsGrid.MasterTemplate.EnableGrouping = False
        Me.uxDocsGrid.MasterTemplate.MultiSelect = True
        Me.uxDocsGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxDocsGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGrid.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocsGrid.Name = "uxDocsGrid"
        Me.uxDocsGrid.Size = New System.Drawing.Size(660, 271)
        Me.uxDocsGrid.TabIndex = 1
        '
        'DocsPanelControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uxMainSplitter)
        Me.Name = "DocsPanelControl"
        Me.Size = New System.Drawing.Size(1366, 699)
        CType(Me.uxEmailsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxMainSplitter.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.uxDocListsSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocListsSplitter.ResumeLayout(False)
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel3.ResumeLayout(False)
        Me.SplitPanel3.PerformLayout()
        CType(Me.uxDocsCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel4.ResumeLayout(False)
        Me.SplitPanel4.PerformLayout()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.uxViewerPageView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
