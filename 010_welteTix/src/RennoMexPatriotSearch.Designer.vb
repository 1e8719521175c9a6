<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RennoMexPatriotSearch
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
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor3 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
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
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrdersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPopupEditor1 = New Telerik.WinControls.UI.RadPopupEditor()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnAddAddtlName = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPartyName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxParties = New Telerik.WinControls.UI.RadGridView()
        Me.btnGetSearch = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderwriter = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOffice = New Telerik.WinControls.UI.RadDropDownList()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.uxOrdersGridView.SuspendLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupEditor1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.btnAddAddtlName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParties.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxParties.SuspendLayout()
        CType(Me.btnGetSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideo})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 631)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(772, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 38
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
        CType(Me.CommandBarSeparator1.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        CType(Me.CommandBarSeparator1.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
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
        CType(Me.uxPartnerLoginSep.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        CType(Me.uxPartnerLoginSep.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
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
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.jalsalor_250
        Me.PictureBox1.Location = New System.Drawing.Point(520, 3)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 461)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(772, 168)
        Me.RadGroupBox4.TabIndex = 42
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.uxDocumentsWaitingBar)
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(2, 23)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxDocumentsGridView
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
        GridViewDateTimeColumn3.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn3.HeaderText = "Saved Date"
        GridViewDateTimeColumn3.MaxWidth = 160
        GridViewDateTimeColumn3.MinWidth = 160
        GridViewDateTimeColumn3.Name = "CreatedDateTime"
        GridViewDateTimeColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn3.Width = 160
        GridViewTextBoxColumn4.FieldName = "FileSize"
        GridViewTextBoxColumn4.HeaderText = "Size"
        GridViewTextBoxColumn4.MaxWidth = 80
        GridViewTextBoxColumn4.MinWidth = 80
        GridViewTextBoxColumn4.Name = "Size"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn4.Width = 80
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
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn3, GridViewTextBoxColumn4, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(768, 143)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'uxDocumentsWaitingBar
        '
        Me.uxDocumentsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocumentsWaitingBar.Location = New System.Drawing.Point(296, 46)
        Me.uxDocumentsWaitingBar.Name = "uxDocumentsWaitingBar"
        Me.uxDocumentsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxDocumentsWaitingBar.TabIndex = 1
        Me.uxDocumentsWaitingBar.Text = "RadWaitingBar1"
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
        Me.RadGroupBox7.Location = New System.Drawing.Point(0, 311)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(772, 147)
        Me.RadGroupBox7.TabIndex = 41
        Me.RadGroupBox7.Text = "Orders"
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Controls.Add(Me.uxOrdersWaitingBar)
        Me.uxOrdersGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxOrdersGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(2, 18)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "OrderNumber"
        GridViewTextBoxColumn5.HeaderText = "Order Number"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "OrderNumber"
        GridViewTextBoxColumn5.Width = 361
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Date Created"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn2.FieldName = "CreatedBy"
        GridViewTextBoxColumn2.HeaderText = "Ordered By"
        GridViewTextBoxColumn2.Name = "OrderedBy"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 608
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn2})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor3.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor3})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.FitToAvailableSize
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(768, 127)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'uxOrdersWaitingBar
        '
        Me.uxOrdersWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxOrdersWaitingBar.Location = New System.Drawing.Point(307, 54)
        Me.uxOrdersWaitingBar.Name = "uxOrdersWaitingBar"
        Me.uxOrdersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxOrdersWaitingBar.TabIndex = 2
        Me.uxOrdersWaitingBar.Text = "RadWaitingBar1"
        Me.uxOrdersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxOrdersWaitingBar.WaitingSpeed = 50
        Me.uxOrdersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        CType(Me.DotsRingWaitingBarIndicatorElement2.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        CType(Me.DotsRingWaitingBarIndicatorElement2.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(2, 91)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(94, 21)
        Me.RadLabel1.TabIndex = 43
        Me.RadLabel1.Text = "Search Parties:"
        '
        'RadPopupEditor1
        '
        Me.RadPopupEditor1.AssociatedControl = Me.RadPopupContainer1
        Me.RadPopupEditor1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadPopupEditor1.Location = New System.Drawing.Point(343, 89)
        Me.RadPopupEditor1.Name = "RadPopupEditor1"
        Me.RadPopupEditor1.ShowTextBox = False
        Me.RadPopupEditor1.Size = New System.Drawing.Size(167, 23)
        Me.RadPopupEditor1.TabIndex = 44
        Me.RadPopupEditor1.Text = "Add Additional Names"
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.Location = New System.Drawing.Point(206, 18)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.RadGroupBox1)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(307, 139)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(309, 141)
        Me.RadPopupContainer1.TabIndex = 1
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.btnAddAddtlName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.txtPartyName)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox1.HeaderText = "Add Name"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(307, 139)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Add Name"
        '
        'btnAddAddtlName
        '
        Me.btnAddAddtlName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddAddtlName.Location = New System.Drawing.Point(88, 79)
        Me.btnAddAddtlName.Name = "btnAddAddtlName"
        Me.btnAddAddtlName.Size = New System.Drawing.Size(110, 24)
        Me.btnAddAddtlName.TabIndex = 2
        Me.btnAddAddtlName.Text = "Add"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(6, 23)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(71, 21)
        Me.RadLabel2.TabIndex = 1
        Me.RadLabel2.Text = "Full Name:"
        '
        'txtPartyName
        '
        Me.txtPartyName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPartyName.Location = New System.Drawing.Point(6, 47)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.Size(296, 23)
        Me.txtPartyName.TabIndex = 0
        '
        'uxParties
        '
        Me.uxParties.Controls.Add(Me.RadPopupContainer1)
        Me.uxParties.Location = New System.Drawing.Point(1, 111)
        '
        'uxParties
        '
        Me.uxParties.MasterTemplate.AllowAddNewRow = False
        Me.uxParties.MasterTemplate.AllowDeleteRow = False
        Me.uxParties.MasterTemplate.AutoGenerateColumns = False
        Me.uxParties.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 28
        GridViewTextBoxColumn10.FieldName = "Type"
        GridViewTextBoxColumn10.HeaderText = "Type"
        GridViewTextBoxColumn10.Name = "Type"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 99
        GridViewTextBoxColumn11.FieldName = "LastName"
        GridViewTextBoxColumn11.HeaderText = "Last Name"
        GridViewTextBoxColumn11.Name = "LastName"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 99
        GridViewTextBoxColumn12.FieldName = "FirstName"
        GridViewTextBoxColumn12.HeaderText = "First Name"
        GridViewTextBoxColumn12.Name = "FirstName"
        GridViewTextBoxColumn12.ReadOnly = True
        GridViewTextBoxColumn12.Width = 99
        GridViewTextBoxColumn13.FieldName = "FullName"
        GridViewTextBoxColumn13.HeaderText = "Full Name"
        GridViewTextBoxColumn13.Name = "FullName"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.Width = 172
        Me.uxParties.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13})
        Me.uxParties.MasterTemplate.EnableGrouping = False
        Me.uxParties.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxParties.Name = "uxParties"
        Me.uxParties.Size = New System.Drawing.Size(514, 197)
        Me.uxParties.TabIndex = 45
        '
        'btnGetSearch
        '
        Me.btnGetSearch.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnGetSearch.Location = New System.Drawing.Point(568, 215)
        Me.btnGetSearch.Name = "btnGetSearch"
        Me.btnGetSearch.Size = New System.Drawing.Size(110, 44)
        Me.btnGetSearch.TabIndex = 46
        Me.btnGetSearch.Text = "Search"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.uxUnderwriter)
        Me.RadGroupBox2.Controls.Add(Me.uxOffice)
        Me.RadGroupBox2.HeaderText = "Firm"
        Me.RadGroupBox2.Location = New System.Drawing.Point(2, 3)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(403, 85)
        Me.RadGroupBox2.TabIndex = 67
        Me.RadGroupBox2.Text = "Firm"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(11, 52)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel12.TabIndex = 72
        Me.RadLabel12.Text = "Underwriter:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(11, 22)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(48, 20)
        Me.RadLabel9.TabIndex = 46
        Me.RadLabel9.Text = "<html>Office:<color=Red>*</html>"
        '
        'uxUnderwriter
        '
        Me.uxUnderwriter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUnderwriter.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnderwriter.Location = New System.Drawing.Point(95, 47)
        Me.uxUnderwriter.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderwriter.Name = "uxUnderwriter"
        Me.uxUnderwriter.Size = New System.Drawing.Size(304, 23)
        Me.uxUnderwriter.TabIndex = 71
        '
        'uxOffice
        '
        Me.uxOffice.DropDownMinSize = New System.Drawing.Size(380, 0)
        Me.uxOffice.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOffice.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOffice.Location = New System.Drawing.Point(61, 21)
        Me.uxOffice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOffice.Name = "uxOffice"
        Me.uxOffice.Size = New System.Drawing.Size(338, 23)
        Me.uxOffice.TabIndex = 44
        CType(Me.uxOffice.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        '
        'RennoMexPatriotSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 660)
        Me.Controls.Add(Me.uxParties)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.btnGetSearch)
        Me.Controls.Add(Me.RadPopupEditor1)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RennoMexPatriotSearch"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "RennoMexPatriotSearch"
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        Me.uxDocumentsGridView.PerformLayout()
        CType(Me.uxDocumentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGridView.ResumeLayout(False)
        Me.uxOrdersGridView.PerformLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPopupEditor1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.btnAddAddtlName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParties.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxParties.ResumeLayout(False)
        Me.uxParties.PerformLayout()
        CType(Me.btnGetSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPopupEditor1 As Telerik.WinControls.UI.RadPopupEditor
    Friend WithEvents RadPopupContainer1 As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnAddAddtlName As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPartyName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxParties As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnGetSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocumentsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxOrdersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderwriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOffice As Telerik.WinControls.UI.RadDropDownList
End Class
