<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmTrustTitleSearchForm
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
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewMultiComboBoxColumn1 As Telerik.WinControls.UI.GridViewMultiComboBoxColumn = New Telerik.WinControls.UI.GridViewMultiComboBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxGetTitleSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCommentsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOrderTypesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxProductGroupsDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxDueDateDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxProductsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxTransactionTypeRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTransactionTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanTypeLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyTypeRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.usPropertyTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxProductsRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.pnlDocs = New Telerik.WinControls.UI.RadPanel()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxNeedByPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxLoanTypeRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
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
        CType(Me.uxCommentsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductGroupsDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDueDateDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.uxProductsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionTypeRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanTypeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypeRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.usPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxProductsRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocs.SuspendLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNeedByPanel.SuspendLayout()
        CType(Me.uxLoanTypeRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Orders"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(4, 333)
        Me.uxTitleSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(1016, 220)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 16
        Me.uxTitleSearchDocumentsGroupBox.Text = "Title Search Orders"
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(7, 26)
        Me.uxTitleSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 80
        GridViewTextBoxColumn2.FieldName = "OrderNumber"
        GridViewTextBoxColumn2.HeaderText = "OrderNumber"
        GridViewTextBoxColumn2.Name = "OrderNumber"
        GridViewTextBoxColumn2.Width = 100
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn3.FieldName = "OrderStatus"
        GridViewTextBoxColumn3.HeaderText = "Package Status"
        GridViewTextBoxColumn3.Name = "OrderStatus"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 100
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn4.FieldName = "DocumentName"
        GridViewTextBoxColumn4.HeaderText = "Document Name"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "DocumentName"
        GridViewTextBoxColumn5.FieldName = "DocumentId"
        GridViewTextBoxColumn5.HeaderText = "Document Id"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Refresh"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Refresh"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 85
        GridViewCommandColumn3.DefaultText = "Add Docs"
        GridViewCommandColumn3.FieldName = "NotesDocs"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "NotesDocs"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 120
        GridViewCommandColumn4.DefaultText = "Notes History"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "NotesHistory"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 100
        GridViewCommandColumn5.DefaultText = "Cancel"
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "Cancel"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        GridViewCommandColumn6.DefaultText = "Bringdown"
        GridViewCommandColumn6.HeaderText = String.Empty
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "Bringdown"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.VisibleInColumnChooser = False
        GridViewCommandColumn6.Width = 80
        GridViewCommandColumn7.FieldName = "RequestResponse"
        GridViewCommandColumn7.HeaderText = String.Empty
        GridViewCommandColumn7.Image = My.Resources.Resources.xml
        GridViewCommandColumn7.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn7.Name = "RequestResponse"
        GridViewCommandColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn7.Width = 40
        GridViewMultiComboBoxColumn1.HeaderText = "column2"
        GridViewMultiComboBoxColumn1.IsVisible = False
        GridViewMultiComboBoxColumn1.Name = "column2"
        GridViewMultiComboBoxColumn1.Width = 150
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewDateTimeColumn1)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn2)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn3)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn4)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn5)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn6)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn7)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewMultiComboBoxColumn1)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(1003, 243)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 10
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(460, 103)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 55
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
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
        Me.uxGetTitleSearchButton.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetTitleSearchButton.Location = New System.Drawing.Point(872, 146)
        Me.uxGetTitleSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetTitleSearchButton.Name = "uxGetTitleSearchButton"
        Me.uxGetTitleSearchButton.Size = New System.Drawing.Size(140, 34)
        Me.uxGetTitleSearchButton.TabIndex = 7
        Me.uxGetTitleSearchButton.Text = "Get Title Search"
        '
        'uxCommentsTextBox
        '
        Me.uxCommentsTextBox.AcceptsReturn = True
        Me.uxCommentsTextBox.AutoSize = False
        Me.uxCommentsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCommentsTextBox.Location = New System.Drawing.Point(4, 179)
        Me.uxCommentsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCommentsTextBox.Multiline = True
        Me.uxCommentsTextBox.Name = "uxCommentsTextBox"
        Me.uxCommentsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxCommentsTextBox.Size = New System.Drawing.Size(247, 149)
        Me.uxCommentsTextBox.TabIndex = 3
        '
        'uxOrderTypesLabel
        '
        Me.uxOrderTypesLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderTypesLabel.Location = New System.Drawing.Point(273, 1)
        Me.uxOrderTypesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesLabel.Name = "uxOrderTypesLabel"
        Me.uxOrderTypesLabel.Size = New System.Drawing.Size(105, 21)
        Me.uxOrderTypesLabel.TabIndex = 1
        Me.uxOrderTypesLabel.Text = "Product Groups:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(7, 25)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn6.FieldName = "DocName"
        GridViewTextBoxColumn6.HeaderText = "Document Name"
        GridViewTextBoxColumn6.Name = "DocName"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 200
        GridViewTextBoxColumn7.FieldName = "Path"
        GridViewTextBoxColumn7.HeaderText = "Path"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "Path"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.VisibleInColumnChooser = False
        GridViewTextBoxColumn7.Width = 100
        GridViewTextBoxColumn8.FieldName = "DocumentId"
        GridViewTextBoxColumn8.HeaderText = "Document ID"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "DocumentId"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.Name = "DocType"
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewCheckBoxColumn1)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn6)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn7)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn8)
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(696, 118)
        Me.uxAttachDocumentsGridView.TabIndex = 5
        '
        'uxProductGroupsDropDown
        '
        Me.uxProductGroupsDropDown.AutoScroll = True
        Me.uxProductGroupsDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxProductGroupsDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxProductGroupsDropDown.Location = New System.Drawing.Point(273, 22)
        Me.uxProductGroupsDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxProductGroupsDropDown.Name = "uxProductGroupsDropDown"
        Me.uxProductGroupsDropDown.Size = New System.Drawing.Size(321, 23)
        Me.uxProductGroupsDropDown.TabIndex = 0
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.AutoSize = False
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(4, 157)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(233, 23)
        Me.uxInstructionsLabel.TabIndex = 1
        Me.uxInstructionsLabel.Text = "Comments"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = False
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(7, 4)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(169, 20)
        Me.uxAttachDocumentsLabel.TabIndex = 24
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.AutoSize = False
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(17, -5)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(81, 22)
        Me.uxNeedByDateLabel.TabIndex = 26
        Me.uxNeedByDateLabel.Text = "Due Date:"
        '
        'uxDueDateDatePicker
        '
        Me.uxDueDateDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxDueDateDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDueDateDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxDueDateDatePicker.Location = New System.Drawing.Point(17, 15)
        Me.uxDueDateDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxDueDateDatePicker.Name = "uxDueDateDatePicker"
        Me.uxDueDateDatePicker.Size = New System.Drawing.Size(196, 23)
        Me.uxDueDateDatePicker.TabIndex = 1
        Me.uxDueDateDatePicker.TabStop = False
        Me.uxDueDateDatePicker.Value = New Date(0L)
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.uxProductsRadGridView)
        Me.uxControlPanel.Controls.Add(Me.uxTransactionTypeRadDropDownList)
        Me.uxControlPanel.Controls.Add(Me.uxTransactionTypeRadLabel)
        Me.uxControlPanel.Controls.Add(Me.uxLoanTypeLabel)
        Me.uxControlPanel.Controls.Add(Me.uxPropertyTypeRadDropDownList)
        Me.uxControlPanel.Controls.Add(Me.usPropertyTypeRadLabel)
        Me.uxControlPanel.Controls.Add(Me.uxProductsRadLabel)
        Me.uxControlPanel.Controls.Add(Me.pnlDocs)
        Me.uxControlPanel.Controls.Add(Me.uxCommentsTextBox)
        Me.uxControlPanel.Controls.Add(Me.uxRefreshOrders)
        Me.uxControlPanel.Controls.Add(Me.btnCredentials)
        Me.uxControlPanel.Controls.Add(Me.uxProductGroupsDropDown)
        Me.uxControlPanel.Controls.Add(Me.uxOrderTypesLabel)
        Me.uxControlPanel.Controls.Add(Me.PictureBox1)
        Me.uxControlPanel.Controls.Add(Me.uxInstructionsLabel)
        Me.uxControlPanel.Controls.Add(Me.uxGetTitleSearchButton)
        Me.uxControlPanel.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.uxControlPanel.Controls.Add(Me.uxNeedByPanel)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(1022, 582)
        Me.uxControlPanel.TabIndex = 27
        '
        'uxProductsRadGridView
        '
        Me.uxProductsRadGridView.AutoSizeRows = True
        Me.uxProductsRadGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxProductsRadGridView.Location = New System.Drawing.Point(273, 69)
        '
        'uxProductsRadGridView
        '
        Me.uxProductsRadGridView.MasterTemplate.AllowCellContextMenu = False
        Me.uxProductsRadGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxProductsRadGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxProductsRadGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxProductsRadGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxProductsRadGridView.MasterTemplate.AllowRowHeaderContextMenu = False
        Me.uxProductsRadGridView.MasterTemplate.AllowRowResize = False
        Me.uxProductsRadGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn2.HeaderText = String.Empty
        GridViewCheckBoxColumn2.HeaderTextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        GridViewCheckBoxColumn2.Name = "colCheckBox"
        GridViewTextBoxColumn9.FieldName = "Name"
        GridViewTextBoxColumn9.HeaderText = "Product Name"
        GridViewTextBoxColumn9.Name = "colProductName"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn10.FieldName = "Id"
        GridViewTextBoxColumn10.HeaderText = "ProductId"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "ProductId"
        Me.uxProductsRadGridView.MasterTemplate.Columns.Add(GridViewCheckBoxColumn2)
        Me.uxProductsRadGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.uxProductsRadGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.uxProductsRadGridView.MasterTemplate.EnableGrouping = False
        Me.uxProductsRadGridView.MasterTemplate.EnableSorting = False
        Me.uxProductsRadGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxProductsRadGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxProductsRadGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxProductsRadGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxProductsRadGridView.Name = "uxProductsRadGridView"
        Me.uxProductsRadGridView.ShowGroupPanel = False
        Me.uxProductsRadGridView.ShowItemToolTips = False
        Me.uxProductsRadGridView.ShowNoDataText = False
        Me.uxProductsRadGridView.ShowRowErrors = False
        Me.uxProductsRadGridView.Size = New System.Drawing.Size(321, 107)
        Me.uxProductsRadGridView.TabIndex = 36
        '
        'uxTransactionTypeRadDropDownList
        '
        Me.uxTransactionTypeRadDropDownList.AutoScroll = True
        Me.uxTransactionTypeRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTransactionTypeRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTransactionTypeRadDropDownList.Location = New System.Drawing.Point(614, 68)
        Me.uxTransactionTypeRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTransactionTypeRadDropDownList.Name = "uxTransactionTypeRadDropDownList"
        Me.uxTransactionTypeRadDropDownList.Size = New System.Drawing.Size(398, 23)
        Me.uxTransactionTypeRadDropDownList.TabIndex = 34
        '
        'uxTransactionTypeRadLabel
        '
        Me.uxTransactionTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTransactionTypeRadLabel.Location = New System.Drawing.Point(614, 47)
        Me.uxTransactionTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTransactionTypeRadLabel.Name = "uxTransactionTypeRadLabel"
        Me.uxTransactionTypeRadLabel.Size = New System.Drawing.Size(112, 21)
        Me.uxTransactionTypeRadLabel.TabIndex = 35
        Me.uxTransactionTypeRadLabel.Text = "Transaction Type:"
        '
        'uxLoanTypeLabel
        '
        Me.uxLoanTypeLabel.AutoSize = False
        Me.uxLoanTypeLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanTypeLabel.Location = New System.Drawing.Point(818, 93)
        Me.uxLoanTypeLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanTypeLabel.Name = "uxLoanTypeLabel"
        Me.uxLoanTypeLabel.Size = New System.Drawing.Size(117, 19)
        Me.uxLoanTypeLabel.TabIndex = 28
        Me.uxLoanTypeLabel.Text = "Loan Type"
        '
        'uxPropertyTypeRadDropDownList
        '
        Me.uxPropertyTypeRadDropDownList.AutoScroll = True
        Me.uxPropertyTypeRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyTypeRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyTypeRadDropDownList.Location = New System.Drawing.Point(614, 22)
        Me.uxPropertyTypeRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypeRadDropDownList.Name = "uxPropertyTypeRadDropDownList"
        Me.uxPropertyTypeRadDropDownList.Size = New System.Drawing.Size(398, 23)
        Me.uxPropertyTypeRadDropDownList.TabIndex = 32
        '
        'usPropertyTypeRadLabel
        '
        Me.usPropertyTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.usPropertyTypeRadLabel.Location = New System.Drawing.Point(614, 1)
        Me.usPropertyTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.usPropertyTypeRadLabel.Name = "usPropertyTypeRadLabel"
        Me.usPropertyTypeRadLabel.Size = New System.Drawing.Size(95, 21)
        Me.usPropertyTypeRadLabel.TabIndex = 33
        Me.usPropertyTypeRadLabel.Text = "Property Type:"
        '
        'uxProductsRadLabel
        '
        Me.uxProductsRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxProductsRadLabel.Location = New System.Drawing.Point(273, 49)
        Me.uxProductsRadLabel.Name = "uxProductsRadLabel"
        Me.uxProductsRadLabel.Size = New System.Drawing.Size(63, 21)
        Me.uxProductsRadLabel.TabIndex = 30
        Me.uxProductsRadLabel.Text = "Products:"
        '
        'pnlDocs
        '
        Me.pnlDocs.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.pnlDocs.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.pnlDocs.Controls.Add(Me.uxUploadDocumentsButton)
        Me.pnlDocs.Location = New System.Drawing.Point(273, 184)
        Me.pnlDocs.Name = "pnlDocs"
        Me.pnlDocs.Size = New System.Drawing.Size(741, 144)
        Me.pnlDocs.TabIndex = 0
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(705, 25)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 6
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(836, 147)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 8
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.Refresh32
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(798, 147)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 9
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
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
        Me.uxNeedByPanel.Controls.Add(Me.uxLoanTypeRadDropDownList)
        Me.uxNeedByPanel.Controls.Add(Me.uxDueDateDatePicker)
        Me.uxNeedByPanel.Controls.Add(Me.uxNeedByDateLabel)
        Me.uxNeedByPanel.Location = New System.Drawing.Point(597, 98)
        Me.uxNeedByPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByPanel.Name = "uxNeedByPanel"
        Me.uxNeedByPanel.Size = New System.Drawing.Size(421, 46)
        Me.uxNeedByPanel.TabIndex = 28
        CType(Me.uxNeedByPanel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxLoanTypeRadDropDownList
        '
        Me.uxLoanTypeRadDropDownList.AutoScroll = True
        Me.uxLoanTypeRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLoanTypeRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLoanTypeRadDropDownList.Location = New System.Drawing.Point(221, 15)
        Me.uxLoanTypeRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanTypeRadDropDownList.Name = "uxLoanTypeRadDropDownList"
        Me.uxLoanTypeRadDropDownList.Size = New System.Drawing.Size(194, 23)
        Me.uxLoanTypeRadDropDownList.TabIndex = 35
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
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1022, 29)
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
        Me.RadLabelElement1.Text = String.Empty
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
        'AmTrustTitleSearchForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 582)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "AmTrustTitleSearchForm"
        '
        '
        '
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Title Search"
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGridView.ResumeLayout(False)
        Me.uxTitleSearchDocumentsGridView.PerformLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetTitleSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCommentsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductGroupsDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDueDateDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        Me.uxControlPanel.PerformLayout()
        CType(Me.uxProductsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionTypeRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanTypeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypeRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.usPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxProductsRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocs.ResumeLayout(False)
        Me.pnlDocs.PerformLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNeedByPanel.ResumeLayout(False)
        Me.uxNeedByPanel.PerformLayout()
        CType(Me.uxLoanTypeRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxTitleSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxGetTitleSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCommentsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxProductGroupsDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDueDateDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents PictureBox1 As Windows.Forms.PictureBox
    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxLoanTypeLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ImageList1 As Windows.Forms.ImageList
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As Windows.Forms.ToolTip
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxExport As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxImport As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents pnlDocs As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxTransactionTypeRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTransactionTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyTypeRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents usPropertyTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxProductsRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanTypeRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxProductsRadGridView As Telerik.WinControls.UI.RadGridView
End Class
