<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalsaLorTitleSearchUpdates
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
        Dim OrderID As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CreatedDate As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim CreatedBy As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim PackageStatus As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim DocumentName As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim DocumentId As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim OpenTitleOrderID As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CreateDateTime As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxTitleSearchUpdates = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUpdateLoanInfo = New Telerik.WinControls.UI.RadButton()
        Me.uxRefreshButton = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxNotesDoc = New Telerik.WinControls.UI.RadButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxClassicImport = New Telerik.WinControls.UI.RadButtonElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxVideos = New Telerik.WinControls.UI.RadButtonElement()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchUpdates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchUpdates.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxUpdateLoanInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Order"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(274, 4)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(651, 87)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 34
        Me.uxTitleSearchDocumentsGroupBox.Text = "Title Search Order"
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(5, 21)
        '
        'uxTitleSearchDocumentsGridView.MasterTemplate
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        OrderID.FieldName = "OrderNumber"
        OrderID.HeaderText = "Order Number"
        OrderID.Name = "OrderNumber"
        OrderID.Width = 125
        CreatedDate.FieldName = "CreateDatetime"
        CreatedDate.HeaderText = "Created Date"
        CreatedDate.Name = "CreateDatetime"
        CreatedDate.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CreatedDate.Width = 180
        CreatedBy.FieldName = "Userid"
        CreatedBy.HeaderText = "CreatedBy"
        CreatedBy.Name = "CreatedBy"
        CreatedBy.Width = 100
        PackageStatus.FieldName = "OrderStatus"
        PackageStatus.HeaderText = "Package Status"
        PackageStatus.Name = "OrderStatus"
        PackageStatus.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        PackageStatus.Width = 175
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        DocumentName.FieldName = "DocumentName"
        DocumentName.HeaderText = "Document Name"
        DocumentName.IsVisible = False
        DocumentName.Name = "DocumentName"
        DocumentId.FieldName = "DocumentId"
        DocumentId.HeaderText = "Document Id"
        DocumentId.IsVisible = False
        DocumentId.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Update"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "Update"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 60
        GridViewCommandColumn3.DefaultText = "View Updates"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.IsVisible = False
        GridViewCommandColumn3.Name = "ViewUpdates"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 90
        GridViewTextBoxColumn1.FieldName = "ParentOrderId"
        GridViewTextBoxColumn1.HeaderText = ""
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "ParentOrderId"
        GridViewTextBoxColumn2.FieldName = "OrderID"
        GridViewTextBoxColumn2.HeaderText = "Order ID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "OrderID"
        GridViewTextBoxColumn2.VisibleInColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {OrderID, CreatedDate, CreatedBy, PackageStatus, GridViewCommandColumn1, DocumentName, DocumentId, GridViewCommandColumn2, GridViewCommandColumn3, GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.HorizontalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysHide
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.VerticalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysHide
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(642, 60)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 0
        '
        'uxTitleSearchUpdates
        '
        Me.uxTitleSearchUpdates.AutoSizeRows = True
        Me.uxTitleSearchUpdates.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchUpdates.Location = New System.Drawing.Point(5, 21)
        '
        'uxTitleSearchUpdates.MasterTemplate
        '
        Me.uxTitleSearchUpdates.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchUpdates.MasterTemplate.AllowRowResize = False
        Me.uxTitleSearchUpdates.MasterTemplate.AutoGenerateColumns = False
        OpenTitleOrderID.FieldName = "OrderId"
        OpenTitleOrderID.HeaderText = "Order Id"
        OpenTitleOrderID.Name = "OrderId"
        OpenTitleOrderID.Width = 180
        GridViewTextBoxColumn3.FieldName = "RequestType"
        GridViewTextBoxColumn3.HeaderText = "Products"
        GridViewTextBoxColumn3.Name = "Products"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 250
        GridViewTextBoxColumn4.FieldName = "Userid"
        GridViewTextBoxColumn4.HeaderText = "Created By"
        GridViewTextBoxColumn4.Name = "CreatedBy"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 210
        CreateDateTime.FieldName = "CreateDateTime"
        CreateDateTime.HeaderText = "Created Date"
        CreateDateTime.Name = "CreatedDate"
        CreateDateTime.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CreateDateTime.Width = 210
        Me.uxTitleSearchUpdates.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {OpenTitleOrderID, GridViewTextBoxColumn3, GridViewTextBoxColumn4, CreateDateTime})
        Me.uxTitleSearchUpdates.MasterTemplate.ShowFilteringRow = False
        Me.uxTitleSearchUpdates.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchUpdates.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxTitleSearchUpdates.Name = "uxTitleSearchUpdates"
        Me.uxTitleSearchUpdates.ReadOnly = True
        Me.uxTitleSearchUpdates.ShowGroupPanel = False
        Me.uxTitleSearchUpdates.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchUpdates.Size = New System.Drawing.Size(871, 201)
        Me.uxTitleSearchUpdates.TabIndex = 5
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxTitleSearchUpdates)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Title Search Updates"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 196)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(883, 227)
        Me.RadGroupBox1.TabIndex = 36
        Me.RadGroupBox1.Text = "Title Search Updates"
        '
        'uxUpdateLoanInfo
        '
        Me.uxUpdateLoanInfo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUpdateLoanInfo.Location = New System.Drawing.Point(427, 93)
        Me.uxUpdateLoanInfo.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUpdateLoanInfo.Name = "uxUpdateLoanInfo"
        Me.uxUpdateLoanInfo.Size = New System.Drawing.Size(150, 24)
        Me.uxUpdateLoanInfo.TabIndex = 2
        Me.uxUpdateLoanInfo.Text = "Update Info"
        '
        'uxRefreshButton
        '
        Me.uxRefreshButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRefreshButton.Location = New System.Drawing.Point(274, 93)
        Me.uxRefreshButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshButton.Name = "uxRefreshButton"
        Me.uxRefreshButton.Size = New System.Drawing.Size(150, 24)
        Me.uxRefreshButton.TabIndex = 1
        Me.uxRefreshButton.Text = "Refresh"
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 40
        Me.PictureBox1.TabStop = False
        '
        'uxNotesDoc
        '
        Me.uxNotesDoc.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotesDoc.Location = New System.Drawing.Point(580, 93)
        Me.uxNotesDoc.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotesDoc.Name = "uxNotesDoc"
        Me.uxNotesDoc.Size = New System.Drawing.Size(150, 24)
        Me.uxNotesDoc.TabIndex = 3
        Me.uxNotesDoc.Text = "Add Notes/Document"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxClassicImport, Me.CommandBarSeparator2, Me.uxVideos})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 423)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(925, 29)
        Me.RadStatusStrip1.TabIndex = 63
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
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        Me.uxDocsInCloud.UseCompatibleTextRendering = False
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        Me.uxPartnerLoginLabel.UseCompatibleTextRendering = False
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        '
        'uxClassicImport
        '
        Me.uxClassicImport.Name = "uxClassicImport"
        Me.RadStatusStrip1.SetSpring(Me.uxClassicImport, False)
        Me.uxClassicImport.Text = "Classic Import"
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxVideos
        '
        Me.uxVideos.Name = "uxVideos"
        Me.RadStatusStrip1.SetSpring(Me.uxVideos, False)
        Me.uxVideos.Text = "View Tutorial"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(753, 93)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 4
        Me.btnCredentials.TabStop = False
        '
        'JalsaLorTitleSearchUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(925, 452)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxNotesDoc)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxUpdateLoanInfo)
        Me.Controls.Add(Me.uxRefreshButton)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JalsaLorTitleSearchUpdates"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JalsaLor Title Search"
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchUpdates.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchUpdates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxUpdateLoanInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxTitleSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxTitleSearchUpdates As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUpdateLoanInfo As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRefreshButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uxNotesDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxClassicImport As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
End Class
