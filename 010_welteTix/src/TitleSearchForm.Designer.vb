Partial Class TitleSearchForm
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn33 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn34 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn35 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn12 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn36 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn37 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn13 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn14 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn15 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn16 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn17 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn18 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewMultiComboBoxColumn6 As Telerik.WinControls.UI.GridViewMultiComboBoxColumn = New Telerik.WinControls.UI.GridViewMultiComboBoxColumn()
        Dim TableViewDefinition20 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn7 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn38 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn39 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn40 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition21 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxGetTitleSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxHighPriority = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxDatePanel = New Telerik.WinControls.UI.RadPanel()
        Me.ckLoanCmmitDeadline = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckSecondEscrowDeadlin = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxSecondEscrowDeadlineDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.ckisRefinance = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInspectionDeadline = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanCommitmentDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxSpecialEffDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxEscrowDeadlineApplicable = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxEscrowDeadlineDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.lblSecondEscDeadlineDate = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblLoanComitDeadlineDate = New Telerik.WinControls.UI.RadLabel()
        Me.lblEscrowDeadline = New Telerik.WinControls.UI.RadLabel()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxNeedByPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxAdditionalEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAdditionalEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSearchFromDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxSearchFromDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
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
        Me.uxImport = New Telerik.WinControls.UI.RadButtonElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxVideos = New Telerik.WinControls.UI.RadButtonElement()
        Me.uxExport = New Telerik.WinControls.UI.RadButtonElement()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGridView.SuspendLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetTitleSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxDatePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDatePanel.SuspendLayout()
        CType(Me.ckLoanCmmitDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckSecondEscrowDeadlin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSecondEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckisRefinance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInspectionDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanCommitmentDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSpecialEffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEscrowDeadlineApplicable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSecondEscDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLoanComitDeadlineDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEscrowDeadline, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNeedByPanel.SuspendLayout()
        CType(Me.uxAdditionalEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearchFromDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearchFromDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAttachDocumentsGroupBox.SuspendLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Orders"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(2, 273)
        Me.uxTitleSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(990, 282)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 16
        Me.uxTitleSearchDocumentsGroupBox.Text = "Title Search Orders"
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(7, 26)
        Me.uxTitleSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn33.FieldName = "OrderID"
        GridViewTextBoxColumn33.HeaderText = "Order ID"
        GridViewTextBoxColumn33.Name = "OrderID"
        GridViewTextBoxColumn33.Width = 80
        GridViewTextBoxColumn34.FieldName = "OrderNumber"
        GridViewTextBoxColumn34.HeaderText = "OrderNumber"
        GridViewTextBoxColumn34.Name = "OrderNumber"
        GridViewTextBoxColumn34.Width = 100
        GridViewDateTimeColumn2.FieldName = "CreateDatetime"
        GridViewDateTimeColumn2.HeaderText = "Created Date"
        GridViewDateTimeColumn2.Name = "CreateDatetime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 100
        GridViewTextBoxColumn35.FieldName = "OrderStatus"
        GridViewTextBoxColumn35.HeaderText = "Package Status"
        GridViewTextBoxColumn35.Name = "OrderStatus"
        GridViewTextBoxColumn35.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn35.Width = 100
        GridViewCommandColumn12.HeaderText = ""
        GridViewCommandColumn12.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn12.Name = "View"
        GridViewCommandColumn12.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn12.Width = 40
        GridViewTextBoxColumn36.FieldName = "DocumentName"
        GridViewTextBoxColumn36.HeaderText = "Document Name"
        GridViewTextBoxColumn36.IsVisible = False
        GridViewTextBoxColumn36.Name = "DocumentName"
        GridViewTextBoxColumn37.FieldName = "DocumentId"
        GridViewTextBoxColumn37.HeaderText = "Document Id"
        GridViewTextBoxColumn37.IsVisible = False
        GridViewTextBoxColumn37.Name = "DocumentId"
        GridViewCommandColumn13.DefaultText = "Refresh"
        GridViewCommandColumn13.HeaderText = ""
        GridViewCommandColumn13.Name = "Refresh"
        GridViewCommandColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn13.UseDefaultText = True
        GridViewCommandColumn13.Width = 85
        GridViewCommandColumn14.DefaultText = "Add Notes/Docs"
        GridViewCommandColumn14.FieldName = "NotesDocs"
        GridViewCommandColumn14.HeaderText = ""
        GridViewCommandColumn14.Name = "NotesDocs"
        GridViewCommandColumn14.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn14.UseDefaultText = True
        GridViewCommandColumn14.Width = 120
        GridViewCommandColumn15.DefaultText = "Notes History"
        GridViewCommandColumn15.HeaderText = ""
        GridViewCommandColumn15.Name = "NotesHistory"
        GridViewCommandColumn15.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn15.UseDefaultText = True
        GridViewCommandColumn15.Width = 100
        GridViewCommandColumn16.DefaultText = "Cancel"
        GridViewCommandColumn16.HeaderText = ""
        GridViewCommandColumn16.Name = "Cancel"
        GridViewCommandColumn16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn16.UseDefaultText = True
        GridViewCommandColumn16.Width = 60
        GridViewCommandColumn17.DefaultText = "Bringdown"
        GridViewCommandColumn17.HeaderText = ""
        GridViewCommandColumn17.Name = "Bringdown"
        GridViewCommandColumn17.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn17.UseDefaultText = True
        GridViewCommandColumn17.VisibleInColumnChooser = False
        GridViewCommandColumn17.Width = 80
        GridViewCommandColumn18.FieldName = "RequestResponse"
        GridViewCommandColumn18.HeaderText = ""
        GridViewCommandColumn18.Image = My.Resources.Resources.xml
        GridViewCommandColumn18.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn18.Name = "RequestResponse"
        GridViewCommandColumn18.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn18.Width = 40
        GridViewMultiComboBoxColumn6.HeaderText = "column2"
        GridViewMultiComboBoxColumn6.IsVisible = False
        GridViewMultiComboBoxColumn6.Name = "column2"
        GridViewMultiComboBoxColumn6.Width = 150
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn33, GridViewTextBoxColumn34, GridViewDateTimeColumn2, GridViewTextBoxColumn35, GridViewCommandColumn12, GridViewTextBoxColumn36, GridViewTextBoxColumn37, GridViewCommandColumn13, GridViewCommandColumn14, GridViewCommandColumn15, GridViewCommandColumn16, GridViewCommandColumn17, GridViewCommandColumn18, GridViewMultiComboBoxColumn6})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition20
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(975, 247)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 10
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.Transparent
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(460, 103)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxGetTitleSearchButton
        '
        Me.uxGetTitleSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold)
        Me.uxGetTitleSearchButton.Location = New System.Drawing.Point(852, 240)
        Me.uxGetTitleSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetTitleSearchButton.Name = "uxGetTitleSearchButton"
        Me.uxGetTitleSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetTitleSearchButton.TabIndex = 7
        Me.uxGetTitleSearchButton.Text = "Get Title Search"
        '
        'uxHighPriority
        '
        Me.uxHighPriority.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxHighPriority.Location = New System.Drawing.Point(4, 123)
        Me.uxHighPriority.Margin = New System.Windows.Forms.Padding(1)
        Me.uxHighPriority.Name = "uxHighPriority"
        Me.uxHighPriority.Size = New System.Drawing.Size(95, 21)
        Me.uxHighPriority.TabIndex = 5
        Me.uxHighPriority.Text = "High Priority"
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(4, 76)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(320, 45)
        Me.uxInstructionsTextBox.TabIndex = 3
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(262, 4)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(76, 21)
        Me.uxOrderTypesLabel.TabIndex = 1
        Me.uxOrderTypesLabel.Text = "Order Type:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(4, 18)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn7.FieldName = "Selected"
        GridViewCheckBoxColumn7.HeaderText = ""
        GridViewCheckBoxColumn7.Name = "Selected"
        GridViewCheckBoxColumn7.Width = 20
        GridViewTextBoxColumn38.FieldName = "DocName"
        GridViewTextBoxColumn38.HeaderText = "Document Name"
        GridViewTextBoxColumn38.Name = "DocName"
        GridViewTextBoxColumn38.ReadOnly = True
        GridViewTextBoxColumn38.Width = 250
        GridViewTextBoxColumn39.FieldName = "Path"
        GridViewTextBoxColumn39.HeaderText = "Path"
        GridViewTextBoxColumn39.IsVisible = False
        GridViewTextBoxColumn39.Name = "Path"
        GridViewTextBoxColumn39.ReadOnly = True
        GridViewTextBoxColumn39.VisibleInColumnChooser = False
        GridViewTextBoxColumn40.FieldName = "DocumentId"
        GridViewTextBoxColumn40.HeaderText = "Document ID"
        GridViewTextBoxColumn40.IsVisible = False
        GridViewTextBoxColumn40.Name = "DocumentId"
        GridViewTextBoxColumn40.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn7, GridViewTextBoxColumn38, GridViewTextBoxColumn39, GridViewTextBoxColumn40})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition21
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(355, 212)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.AutoScroll = True
        Me.uxOrderTypesDropDown.DropDownAnimationEnabled = True
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(262, 27)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(321, 23)
        Me.uxOrderTypesDropDown.TabIndex = 0
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(4, 54)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(171, 21)
        Me.uxInstructionsLabel.TabIndex = 1
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(100, 18)
        Me.uxAttachDocumentsLabel.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(4, 3)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(59, 21)
        Me.uxNeedByDateLabel.TabIndex = 26
        Me.uxNeedByDateLabel.Text = "Need By:"
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(4, 26)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(148, 23)
        Me.uxNeedByDatePicker.TabIndex = 1
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(0)
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxRefreshOrders)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesDropDown)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesLabel)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.uxGetTitleSearchButton)
        Me.uxControlPanel.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByPanel)
        Me.uxControlPanel.Controls.Add(Me.uxAttachDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxDatePanel)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(1000, 582)
        Me.uxControlPanel.TabIndex = 27
        '
        'uxDatePanel
        '
        Me.uxDatePanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDatePanel.Controls.Add(Me.ckLoanCmmitDeadline)
        Me.uxDatePanel.Controls.Add(Me.ckSecondEscrowDeadlin)
        Me.uxDatePanel.Controls.Add(Me.uxSecondEscrowDeadlineDate)
        Me.uxDatePanel.Controls.Add(Me.ckisRefinance)
        Me.uxDatePanel.Controls.Add(Me.uxInspectionDeadline)
        Me.uxDatePanel.Controls.Add(Me.RadLabel6)
        Me.uxDatePanel.Controls.Add(Me.uxLoanCommitmentDate)
        Me.uxDatePanel.Controls.Add(Me.uxSpecialEffDate)
        Me.uxDatePanel.Controls.Add(Me.uxEscrowDeadlineApplicable)
        Me.uxDatePanel.Controls.Add(Me.uxEscrowDeadlineDate)
        Me.uxDatePanel.Controls.Add(Me.lblSecondEscDeadlineDate)
        Me.uxDatePanel.Controls.Add(Me.RadLabel5)
        Me.uxDatePanel.Controls.Add(Me.lblLoanComitDeadlineDate)
        Me.uxDatePanel.Controls.Add(Me.lblEscrowDeadline)
        Me.uxDatePanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxDatePanel.Location = New System.Drawing.Point(603, 2)
        Me.uxDatePanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDatePanel.Name = "uxDatePanel"
        Me.uxDatePanel.Size = New System.Drawing.Size(391, 234)
        Me.uxDatePanel.TabIndex = 29
        Me.uxDatePanel.Visible = False
        '
        'ckLoanCmmitDeadline
        '
        Me.ckLoanCmmitDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckLoanCmmitDeadline.Location = New System.Drawing.Point(7, 180)
        Me.ckLoanCmmitDeadline.Margin = New System.Windows.Forms.Padding(1)
        Me.ckLoanCmmitDeadline.Name = "ckLoanCmmitDeadline"
        Me.ckLoanCmmitDeadline.Size = New System.Drawing.Size(258, 21)
        Me.ckLoanCmmitDeadline.TabIndex = 54
        Me.ckLoanCmmitDeadline.Text = "Loan Commitment Deadline Applicable?"
        '
        'ckSecondEscrowDeadlin
        '
        Me.ckSecondEscrowDeadlin.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckSecondEscrowDeadlin.Location = New System.Drawing.Point(7, 105)
        Me.ckSecondEscrowDeadlin.Margin = New System.Windows.Forms.Padding(1)
        Me.ckSecondEscrowDeadlin.Name = "ckSecondEscrowDeadlin"
        Me.ckSecondEscrowDeadlin.Size = New System.Drawing.Size(286, 21)
        Me.ckSecondEscrowDeadlin.TabIndex = 52
        Me.ckSecondEscrowDeadlin.Text = "Second Escrow Deposit Deadline Applicable?"
        '
        'uxSecondEscrowDeadlineDate
        '
        Me.uxSecondEscrowDeadlineDate.Enabled = False
        Me.uxSecondEscrowDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSecondEscrowDeadlineDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxSecondEscrowDeadlineDate.Location = New System.Drawing.Point(135, 128)
        Me.uxSecondEscrowDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSecondEscrowDeadlineDate.Name = "uxSecondEscrowDeadlineDate"
        Me.uxSecondEscrowDeadlineDate.Size = New System.Drawing.Size(92, 23)
        Me.uxSecondEscrowDeadlineDate.TabIndex = 51
        Me.uxSecondEscrowDeadlineDate.TabStop = False
        Me.uxSecondEscrowDeadlineDate.Text = "2/18/2020"
        Me.uxSecondEscrowDeadlineDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'ckisRefinance
        '
        Me.ckisRefinance.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckisRefinance.Location = New System.Drawing.Point(7, 5)
        Me.ckisRefinance.Margin = New System.Windows.Forms.Padding(1)
        Me.ckisRefinance.Name = "ckisRefinance"
        Me.ckisRefinance.Size = New System.Drawing.Size(91, 21)
        Me.ckisRefinance.TabIndex = 50
        Me.ckisRefinance.Text = "Is Refinance"
        '
        'uxInspectionDeadline
        '
        Me.uxInspectionDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInspectionDeadline.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxInspectionDeadline.Location = New System.Drawing.Point(134, 153)
        Me.uxInspectionDeadline.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInspectionDeadline.Name = "uxInspectionDeadline"
        Me.uxInspectionDeadline.Size = New System.Drawing.Size(92, 23)
        Me.uxInspectionDeadline.TabIndex = 48
        Me.uxInspectionDeadline.TabStop = False
        Me.uxInspectionDeadline.Text = "2/18/2020"
        Me.uxInspectionDeadline.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(5, 153)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(127, 21)
        Me.RadLabel6.TabIndex = 49
        Me.RadLabel6.Text = "Inspection Deadline:"
        '
        'uxLoanCommitmentDate
        '
        Me.uxLoanCommitmentDate.Enabled = False
        Me.uxLoanCommitmentDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanCommitmentDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxLoanCommitmentDate.Location = New System.Drawing.Point(134, 203)
        Me.uxLoanCommitmentDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanCommitmentDate.Name = "uxLoanCommitmentDate"
        Me.uxLoanCommitmentDate.Size = New System.Drawing.Size(92, 23)
        Me.uxLoanCommitmentDate.TabIndex = 43
        Me.uxLoanCommitmentDate.TabStop = False
        Me.uxLoanCommitmentDate.Text = "2/18/2020"
        Me.uxLoanCommitmentDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'uxSpecialEffDate
        '
        Me.uxSpecialEffDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSpecialEffDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxSpecialEffDate.Location = New System.Drawing.Point(186, 25)
        Me.uxSpecialEffDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSpecialEffDate.Name = "uxSpecialEffDate"
        Me.uxSpecialEffDate.Size = New System.Drawing.Size(92, 23)
        Me.uxSpecialEffDate.TabIndex = 41
        Me.uxSpecialEffDate.TabStop = False
        Me.uxSpecialEffDate.Text = "2/18/2020"
        Me.uxSpecialEffDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'uxEscrowDeadlineApplicable
        '
        Me.uxEscrowDeadlineApplicable.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEscrowDeadlineApplicable.Location = New System.Drawing.Point(7, 53)
        Me.uxEscrowDeadlineApplicable.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEscrowDeadlineApplicable.Name = "uxEscrowDeadlineApplicable"
        Me.uxEscrowDeadlineApplicable.Size = New System.Drawing.Size(238, 21)
        Me.uxEscrowDeadlineApplicable.TabIndex = 45
        Me.uxEscrowDeadlineApplicable.Text = "Escrow Deposit Deadline Applicable?"
        '
        'uxEscrowDeadlineDate
        '
        Me.uxEscrowDeadlineDate.Enabled = False
        Me.uxEscrowDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEscrowDeadlineDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxEscrowDeadlineDate.Location = New System.Drawing.Point(134, 76)
        Me.uxEscrowDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEscrowDeadlineDate.Name = "uxEscrowDeadlineDate"
        Me.uxEscrowDeadlineDate.Size = New System.Drawing.Size(92, 23)
        Me.uxEscrowDeadlineDate.TabIndex = 42
        Me.uxEscrowDeadlineDate.TabStop = False
        Me.uxEscrowDeadlineDate.Text = "2/18/2020"
        Me.uxEscrowDeadlineDate.Value = New Date(2020, 2, 18, 10, 45, 45, 328)
        '
        'lblSecondEscDeadlineDate
        '
        Me.lblSecondEscDeadlineDate.Enabled = False
        Me.lblSecondEscDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblSecondEscDeadlineDate.Location = New System.Drawing.Point(39, 128)
        Me.lblSecondEscDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblSecondEscDeadlineDate.Name = "lblSecondEscDeadlineDate"
        Me.lblSecondEscDeadlineDate.Size = New System.Drawing.Size(93, 21)
        Me.lblSecondEscDeadlineDate.TabIndex = 53
        Me.lblSecondEscDeadlineDate.Text = "Deadline Date:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(39, 26)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(145, 21)
        Me.RadLabel5.TabIndex = 44
        Me.RadLabel5.Text = "Contract Effective Date:"
        '
        'lblLoanComitDeadlineDate
        '
        Me.lblLoanComitDeadlineDate.Enabled = False
        Me.lblLoanComitDeadlineDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblLoanComitDeadlineDate.Location = New System.Drawing.Point(39, 203)
        Me.lblLoanComitDeadlineDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblLoanComitDeadlineDate.Name = "lblLoanComitDeadlineDate"
        Me.lblLoanComitDeadlineDate.Size = New System.Drawing.Size(93, 21)
        Me.lblLoanComitDeadlineDate.TabIndex = 47
        Me.lblLoanComitDeadlineDate.Text = "Deadline Date:"
        '
        'lblEscrowDeadline
        '
        Me.lblEscrowDeadline.Enabled = False
        Me.lblEscrowDeadline.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblEscrowDeadline.Location = New System.Drawing.Point(39, 77)
        Me.lblEscrowDeadline.Margin = New System.Windows.Forms.Padding(1)
        Me.lblEscrowDeadline.Name = "lblEscrowDeadline"
        Me.lblEscrowDeadline.Size = New System.Drawing.Size(93, 21)
        Me.lblEscrowDeadline.TabIndex = 46
        Me.lblEscrowDeadline.Text = "Deadline Date:"
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.BackColor = System.Drawing.Color.Transparent
        Me.uxRefreshOrders.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxRefreshOrders.Image = My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(812, 240)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 8
        Me.uxRefreshOrders.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.BackColor = System.Drawing.Color.Transparent
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(772, 240)
        Me.btnCredentials.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 9
        Me.btnCredentials.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'uxNeedByPanel
        '
        Me.uxNeedByPanel.Controls.Add(Me.uxAdditionalEmail)
        Me.uxNeedByPanel.Controls.Add(Me.uxInstructionsTextBox)
        Me.uxNeedByPanel.Controls.Add(Me.uxNeedByDatePicker)
        Me.uxNeedByPanel.Controls.Add(Me.uxAdditionalEmailLabel)
        Me.uxNeedByPanel.Controls.Add(Me.uxSearchFromDatePicker)
        Me.uxNeedByPanel.Controls.Add(Me.uxNeedByDateLabel)
        Me.uxNeedByPanel.Controls.Add(Me.uxSearchFromDateLabel)
        Me.uxNeedByPanel.Controls.Add(Me.uxHighPriority)
        Me.uxNeedByPanel.Controls.Add(Me.uxInstructionsLabel)
        Me.uxNeedByPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNeedByPanel.Location = New System.Drawing.Point(262, 57)
        Me.uxNeedByPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByPanel.Name = "uxNeedByPanel"
        Me.uxNeedByPanel.Size = New System.Drawing.Size(330, 179)
        Me.uxNeedByPanel.TabIndex = 28
        '
        'uxAdditionalEmail
        '
        Me.uxAdditionalEmail.AcceptsReturn = True
        Me.uxAdditionalEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAdditionalEmail.Location = New System.Drawing.Point(109, 144)
        Me.uxAdditionalEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionalEmail.Name = "uxAdditionalEmail"
        Me.uxAdditionalEmail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAdditionalEmail.Size = New System.Drawing.Size(215, 23)
        Me.uxAdditionalEmail.TabIndex = 4
        Me.uxAdditionalEmail.Visible = False
        '
        'uxAdditionalEmailLabel
        '
        Me.uxAdditionalEmailLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAdditionalEmailLabel.Location = New System.Drawing.Point(109, 123)
        Me.uxAdditionalEmailLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAdditionalEmailLabel.Name = "uxAdditionalEmailLabel"
        Me.uxAdditionalEmailLabel.Size = New System.Drawing.Size(179, 21)
        Me.uxAdditionalEmailLabel.TabIndex = 46
        Me.uxAdditionalEmailLabel.Text = "Additional Notification Email:"
        Me.uxAdditionalEmailLabel.Visible = False
        '
        'uxSearchFromDatePicker
        '
        Me.uxSearchFromDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxSearchFromDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSearchFromDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxSearchFromDatePicker.Location = New System.Drawing.Point(173, 26)
        Me.uxSearchFromDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxSearchFromDatePicker.Name = "uxSearchFromDatePicker"
        Me.uxSearchFromDatePicker.Size = New System.Drawing.Size(148, 23)
        Me.uxSearchFromDatePicker.TabIndex = 2
        Me.uxSearchFromDatePicker.TabStop = False
        Me.uxSearchFromDatePicker.Value = New Date(0)
        Me.uxSearchFromDatePicker.Visible = False
        '
        'uxSearchFromDateLabel
        '
        Me.uxSearchFromDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSearchFromDateLabel.Location = New System.Drawing.Point(173, 3)
        Me.uxSearchFromDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSearchFromDateLabel.Name = "uxSearchFromDateLabel"
        Me.uxSearchFromDateLabel.Size = New System.Drawing.Size(83, 21)
        Me.uxSearchFromDateLabel.TabIndex = 28
        Me.uxSearchFromDateLabel.Text = "Search From:"
        Me.uxSearchFromDateLabel.Visible = False
        '
        'uxAttachDocumentsGroupBox
        '
        Me.uxAttachDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxUploadDocumentsButton)
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.uxAttachDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachDocumentsGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.HeaderText = "Attach Documents:"
        Me.uxAttachDocumentsGroupBox.HeaderTextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxAttachDocumentsGroupBox.Location = New System.Drawing.Point(602, 2)
        Me.uxAttachDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.Name = "uxAttachDocumentsGroupBox"
        Me.uxAttachDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(4, 18, 32, 4)
        Me.uxAttachDocumentsGroupBox.Size = New System.Drawing.Size(391, 234)
        Me.uxAttachDocumentsGroupBox.TabIndex = 70
        Me.uxAttachDocumentsGroupBox.TabStop = False
        Me.uxAttachDocumentsGroupBox.Text = "Attach Documents:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.Transparent
        Me.uxUploadDocumentsButton.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxUploadDocumentsButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(362, 18)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(26, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxImport, Me.CommandBarSeparator2, Me.uxVideos, Me.uxExport})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 553)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1000, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 61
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
        'uxImport
        '
        Me.uxImport.Name = "uxImport"
        Me.RadStatusStrip1.SetSpring(Me.uxImport, False)
        Me.uxImport.Text = "Classic Import"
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
        'uxExport
        '
        Me.uxExport.Name = "uxExport"
        Me.RadStatusStrip1.SetSpring(Me.uxExport, False)
        Me.uxExport.Text = "Classic Export"
        Me.uxExport.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'TitleSearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1000, 582)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(1)
        Me.Name = "TitleSearchForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Title Search"
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGridView.ResumeLayout(False)
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetTitleSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHighPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxDatePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDatePanel.ResumeLayout(False)
        Me.uxDatePanel.PerformLayout()
        CType(Me.ckLoanCmmitDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckSecondEscrowDeadlin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSecondEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckisRefinance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInspectionDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanCommitmentDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSpecialEffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEscrowDeadlineApplicable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEscrowDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSecondEscDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLoanComitDeadlineDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEscrowDeadline, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNeedByPanel.ResumeLayout(False)
        Me.uxNeedByPanel.PerformLayout()
        CType(Me.uxAdditionalEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearchFromDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearchFromDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAttachDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
