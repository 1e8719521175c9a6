Imports Telerik.WinControls
Imports Telerik.WinControls.UI


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SytatoTitleSearch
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
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn10 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn9 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn11 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTitleSearchDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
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
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxExport = New Telerik.WinControls.UI.RadButton()
        Me.RadDropDownList1 = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadListView1 = New Telerik.WinControls.UI.RadListView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTitleSearchDocumentsGroupBox.SuspendLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTitleSearchDocumentsGroupBox
        '
        Me.uxTitleSearchDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxTitleSearchDocumentsGroupBox.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxTitleSearchDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGroupBox.HeaderText = "Title Search Orders"
        Me.uxTitleSearchDocumentsGroupBox.Location = New System.Drawing.Point(13, 390)
        Me.uxTitleSearchDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(4)
        Me.uxTitleSearchDocumentsGroupBox.Name = "uxTitleSearchDocumentsGroupBox"
        Me.uxTitleSearchDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.uxTitleSearchDocumentsGroupBox.Size = New System.Drawing.Size(897, 278)
        Me.uxTitleSearchDocumentsGroupBox.TabIndex = 66
        Me.uxTitleSearchDocumentsGroupBox.Text = "Title Search Orders"
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(365, 125)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 56
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        Me.DotsRingWaitingBarIndicatorElement3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        Me.DotsRingWaitingBarIndicatorElement3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(7, 26)
        Me.uxTitleSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        'uxTitleSearchDocumentsGridView.MasterTemplate
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn13.FieldName = "OrderID"
        GridViewTextBoxColumn13.HeaderText = "Order ID"
        GridViewTextBoxColumn13.Name = "OrderID"
        GridViewTextBoxColumn13.Width = 80
        GridViewTextBoxColumn14.FieldName = "ReqyestType"
        GridViewTextBoxColumn14.HeaderText = "Type"
        GridViewTextBoxColumn14.Name = "Type"
        GridViewTextBoxColumn15.FieldName = "OrderNumber"
        GridViewTextBoxColumn15.HeaderText = "OrderNumber"
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "OrderNumber"
        GridViewTextBoxColumn15.Width = 100
        GridViewDateTimeColumn2.FieldName = "CreateDatetime"
        GridViewDateTimeColumn2.HeaderText = "Created Date"
        GridViewDateTimeColumn2.Name = "CreateDatetime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 100
        GridViewTextBoxColumn16.FieldName = "OrderStatus"
        GridViewTextBoxColumn16.HeaderText = "Package Status"
        GridViewTextBoxColumn16.Name = "OrderStatus"
        GridViewTextBoxColumn16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn16.Width = 100
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn4.Name = "View"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.Width = 40
        GridViewCommandColumn10.DefaultText = "Add Documents"
        GridViewCommandColumn10.FieldName = "DocName"
        GridViewCommandColumn10.HeaderText = ""
        GridViewCommandColumn10.Name = "AddDocs"
        GridViewCommandColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn10.UseDefaultText = True
        GridViewCommandColumn10.Width = 140
        GridViewTextBoxColumn22.FieldName = "DocumentName"
        GridViewTextBoxColumn22.HeaderText = "Document Name"
        GridViewTextBoxColumn22.IsVisible = False
        GridViewTextBoxColumn22.Name = "DocumentName"
        GridViewTextBoxColumn23.FieldName = "DocumentId"
        GridViewTextBoxColumn23.HeaderText = "Document Id"
        GridViewTextBoxColumn23.IsVisible = False
        GridViewTextBoxColumn23.Name = "DocumentId"
        GridViewCommandColumn5.FieldName = "partner"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Name = "Refresh"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.Width = 85
        GridViewCommandColumn7.DefaultText = "Add Notes/Docs"
        GridViewCommandColumn7.FieldName = "NotesDocs"
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.IsVisible = False
        GridViewCommandColumn7.Name = "NotesDocs"
        GridViewCommandColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn7.UseDefaultText = True
        GridViewCommandColumn7.Width = 120
        GridViewCommandColumn8.DefaultText = "Notes History"
        GridViewCommandColumn8.HeaderText = ""
        GridViewCommandColumn8.IsVisible = False
        GridViewCommandColumn8.Name = "NotesHistory"
        GridViewCommandColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn8.UseDefaultText = True
        GridViewCommandColumn8.Width = 100
        GridViewCommandColumn9.DefaultText = "Cancel"
        GridViewCommandColumn9.HeaderText = ""
        GridViewCommandColumn9.IsVisible = False
        GridViewCommandColumn9.Name = "Cancel"
        GridViewCommandColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn9.UseDefaultText = True
        GridViewCommandColumn9.Width = 60
        GridViewCommandColumn6.DefaultText = "Update"
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "Update"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.VisibleInColumnChooser = False
        GridViewCommandColumn6.Width = 60
        GridViewCommandColumn11.DefaultText = "Update"
        GridViewCommandColumn11.HeaderText = ""
        GridViewCommandColumn11.Name = "BringDown"
        GridViewCommandColumn11.UseDefaultText = True
        GridViewCommandColumn11.Width = 100
        GridViewCommandColumn11.WrapText = True
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn13)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn14)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn15)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewDateTimeColumn2)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn16)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn4)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn10)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn22)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn23)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn5)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn7)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn8)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn9)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn6)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn11)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(883, 247)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 7
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxClassicImport, Me.CommandBarSeparator2, Me.uxVideos})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 678)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(910, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 67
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
        Me.uxClassicImport.Alignment = System.Drawing.ContentAlignment.MiddleCenter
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
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(694, 361)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 5
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.Refresh32
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(657, 361)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 6
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxExport
        '
        Me.uxExport.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxExport.Location = New System.Drawing.Point(731, 361)
        Me.uxExport.Margin = New System.Windows.Forms.Padding(1)
        Me.uxExport.Name = "uxExport"
        Me.uxExport.Size = New System.Drawing.Size(140, 34)
        Me.uxExport.TabIndex = 4
        Me.uxExport.Text = "Submit Title Search"
        '
        'RadDropDownList1
        '
        Me.RadDropDownList1.DropDownAnimationEnabled = True
        Me.RadDropDownList1.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.RadDropDownList1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadDropDownList1.Location = New System.Drawing.Point(274, 24)
        Me.RadDropDownList1.Name = "RadDropDownList1"
        Me.RadDropDownList1.Size = New System.Drawing.Size(198, 23)
        Me.RadDropDownList1.TabIndex = 0
        CType(Me.RadDropDownList1.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        CType(Me.RadDropDownList1.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'RadListView1
        '
        Me.RadListView1.AllowColumnReorder = False
        Me.RadListView1.AllowColumnResize = False
        Me.RadListView1.AllowEdit = False
        Me.RadListView1.AllowRemove = False
        Me.RadListView1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadListView1.Location = New System.Drawing.Point(498, 24)
        Me.RadListView1.Name = "RadListView1"
        Me.RadListView1.ShowColumnHeaders = False
        Me.RadListView1.ShowItemToolTips = False
        Me.RadListView1.Size = New System.Drawing.Size(412, 165)
        Me.RadListView1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 70
        Me.PictureBox1.TabStop = False
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(274, 112)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(218, 77)
        Me.uxInstructionsTextBox.TabIndex = 3
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(274, 68)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(148, 23)
        Me.uxNeedByDatePicker.TabIndex = 2
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(0)
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.AutoSize = False
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(274, 47)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(81, 23)
        Me.uxNeedByDateLabel.TabIndex = 74
        Me.uxNeedByDateLabel.Text = "Need By:"
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.AutoSize = False
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(274, 91)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(198, 23)
        Me.uxInstructionsLabel.TabIndex = 72
        Me.uxInstructionsLabel.Text = "Remarks / Special Requests:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(274, 3)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(96, 21)
        Me.RadLabel1.TabIndex = 75
        Me.RadLabel1.Text = "Product Types:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(498, 3)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel2.TabIndex = 76
        Me.RadLabel2.Text = "Products:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(234, 208)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 78
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGridView.Location = New System.Drawing.Point(274, 208)
        Me.uxDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        'uxDocsGridView.MasterTemplate
        '
        Me.uxDocsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxDocsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn2.FieldName = "Selected"
        GridViewCheckBoxColumn2.HeaderText = ""
        GridViewCheckBoxColumn2.Name = "Select"
        GridViewCheckBoxColumn2.Width = 20
        GridViewTextBoxColumn2.FieldName = "Name"
        GridViewTextBoxColumn2.HeaderText = "Document Name"
        GridViewTextBoxColumn2.Name = "DocName"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 600
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.IsVisible = False
        GridViewComboBoxColumn1.MaxWidth = 200
        GridViewComboBoxColumn1.MinWidth = 200
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 200
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.upload
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.MaxWidth = 25
        GridViewCommandColumn1.MinWidth = 25
        GridViewCommandColumn1.Name = "Upload"
        GridViewCommandColumn1.Width = 25
        GridViewTextBoxColumn3.FieldName = "Id"
        GridViewTextBoxColumn3.HeaderText = "DocumentId"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "DocumentId"
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewCheckBoxColumn2)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewComboBoxColumn1)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxDocsGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocsGridView.Name = "uxDocsGridView"
        Me.uxDocsGridView.Size = New System.Drawing.Size(636, 150)
        Me.uxDocsGridView.TabIndex = 5
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(274, 188)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(81, 22)
        Me.RadLabel3.TabIndex = 79
        Me.RadLabel3.Text = "Documents:"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'SytatoTitleSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 707)
        Me.Controls.Add(Me.uxDocsGridView)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Controls.Add(Me.RadListView1)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadDropDownList1)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.uxNeedByDatePicker)
        Me.Controls.Add(Me.uxNeedByDateLabel)
        Me.Controls.Add(Me.uxInstructionsLabel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.uxRefreshOrders)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.uxExport)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SytatoTitleSearch"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sytato Title Search"
        CType(Me.uxTitleSearchDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTitleSearchDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadDropDownList1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxTitleSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadDropDownList1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadListView1 As Telerik.WinControls.UI.RadListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uxInstructionsTextBox As RadTextBox
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxClassicImport As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
