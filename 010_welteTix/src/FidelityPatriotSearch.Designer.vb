<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FidelityPatriotSearch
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
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxGetLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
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
        Me.uxVideo = New Telerik.WinControls.UI.RadButtonElement()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGridView.SuspendLayout()
        CType(Me.uxDocumentsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(1, 310)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(946, 168)
        Me.RadGroupBox4.TabIndex = 30
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.uxDocumentsWaitingBar)
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxDocumentsGridView.MasterTemplate
        '
        Me.uxDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "DocumentName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocumentName"
        GridViewTextBoxColumn1.Width = 210
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Saved Date"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn2.FieldName = "DocType"
        GridViewTextBoxColumn2.HeaderText = "Document Type"
        GridViewTextBoxColumn2.MaxWidth = 120
        GridViewTextBoxColumn2.MinWidth = 120
        GridViewTextBoxColumn2.Name = "DocType"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 120
        GridViewTextBoxColumn3.FieldName = "FileSize"
        GridViewTextBoxColumn3.HeaderText = "Size"
        GridViewTextBoxColumn3.MaxWidth = 80
        GridViewTextBoxColumn3.MinWidth = 80
        GridViewTextBoxColumn3.Name = "Size"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 80
        GridViewCommandColumn1.AllowResize = False
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 40
        GridViewCommandColumn2.AllowResize = False
        GridViewCommandColumn2.DefaultText = "Save"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Save"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(935, 143)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'uxDocumentsWaitingBar
        '
        Me.uxDocumentsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocumentsWaitingBar.Location = New System.Drawing.Point(407, 56)
        Me.uxDocumentsWaitingBar.Name = "uxDocumentsWaitingBar"
        Me.uxDocumentsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxDocumentsWaitingBar.TabIndex = 1
        Me.uxDocumentsWaitingBar.Text = "RadWaitingBar1"
        Me.uxDocumentsWaitingBar.Visible = False
        Me.uxDocumentsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxDocumentsWaitingBar.WaitingSpeed = 50
        Me.uxDocumentsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox7.HeaderText = "Orders"
        Me.RadGroupBox7.Location = New System.Drawing.Point(1, 160)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(946, 147)
        Me.RadGroupBox7.TabIndex = 29
        Me.RadGroupBox7.Text = "Orders"
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxOrdersGridView.MasterTemplate
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "OrderNumber"
        GridViewTextBoxColumn4.HeaderText = "Order Number"
        GridViewTextBoxColumn4.Name = "OrderNumber"
        GridViewTextBoxColumn4.Width = 440
        GridViewDateTimeColumn2.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Date Created"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "CreatedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn5.FieldName = "CreatedBy"
        GridViewTextBoxColumn5.HeaderText = "Ordered By"
        GridViewTextBoxColumn5.Name = "OrderedBy"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 336
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewDateTimeColumn2, GridViewTextBoxColumn5})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(935, 125)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 33
        Me.PictureBox1.TabStop = False
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel4.Location = New System.Drawing.Point(254, 13)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(88, 20)
        Me.RadLabel4.TabIndex = 34
        Me.RadLabel4.Text = "Issuing Agent:"
        '
        'uxJacketAgent
        '
        Me.uxJacketAgent.DropDownAnimationEnabled = True
        Me.uxJacketAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketAgent.Location = New System.Drawing.Point(346, 12)
        Me.uxJacketAgent.Name = "uxJacketAgent"
        Me.uxJacketAgent.Size = New System.Drawing.Size(601, 23)
        Me.uxJacketAgent.TabIndex = 35
        '
        'uxGetLienSearchButton
        '
        Me.uxGetLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGetLienSearchButton.Location = New System.Drawing.Point(807, 122)
        Me.uxGetLienSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetLienSearchButton.Name = "uxGetLienSearchButton"
        Me.uxGetLienSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetLienSearchButton.TabIndex = 36
        Me.uxGetLienSearchButton.Text = "Get Patriot Search"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideo})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 479)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(950, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 37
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
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'uxVideo
        '
        Me.uxVideo.Name = "uxVideo"
        Me.RadStatusStrip1.SetSpring(Me.uxVideo, False)
        Me.uxVideo.Text = "View Tutorial"
        Me.uxVideo.UseCompatibleTextRendering = False
        '
        'FidelityPatriotSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(950, 508)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxGetLienSearchButton)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxJacketAgent)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FidelityPatriotSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "FidelityPatriotSearch"
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        CType(Me.uxDocumentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketAgent As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxGetLienSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideo As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxDocumentsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
