<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Nexsys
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
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.popUpSessionURL = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnCopyToClip = New Telerik.WinControls.UI.RadButton()
        Me.btnGetLatestURL = New Telerik.WinControls.UI.RadButton()
        Me.txtSessionURL = New TXTextControl.TextControl()
        Me.btnEmail = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxScheduledTime = New Telerik.WinControls.UI.RadTimePicker()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxSigningState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxScheduledDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxCreateOrder = New Telerik.WinControls.UI.RadButton()
        Me.uxOrderType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.PopUpEditOrder = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUpdatescheduledTime = New Telerik.WinControls.UI.RadTimePicker()
        Me.uxUpdateSignState = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxUpdateScheduledDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.btnUpdateOrder = New Telerik.WinControls.UI.RadButton()
        Me.uxUpdateOrderType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.btnCopytoClipboard = New Telerik.WinControls.UI.RadButton()
        Me.uxEditOrder = New Telerik.WinControls.UI.RadPopupEditor()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.btnDownload = New Telerik.WinControls.UI.RadButton()
        Me.uxOrders = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.btnDigitizeDoc = New Telerik.WinControls.UI.RadButton()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.uxAddParticipant = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocuments = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxParticipants = New Telerik.WinControls.UI.RadGridView()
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
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.popUpSessionURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popUpSessionURL.PanelContainer.SuspendLayout()
        Me.popUpSessionURL.SuspendLayout()
        CType(Me.btnCopyToClip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnGetLatestURL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxScheduledTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxScheduledDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCreateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.PopUpEditOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PopUpEditOrder.PanelContainer.SuspendLayout()
        Me.PopUpEditOrder.SuspendLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdatescheduledTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateSignState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateScheduledDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateOrderType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.btnCopytoClipboard, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEditOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDigitizeDoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddParticipant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxParticipants.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParticipants, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage2)
        Me.RadPageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPageView1.Location = New System.Drawing.Point(0, 0)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage1
        Me.RadPageView1.Size = New System.Drawing.Size(903, 625)
        Me.RadPageView1.TabIndex = 0
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.popUpSessionURL)
        Me.RadPageViewPage1.Controls.Add(Me.RadPanel1)
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(81.0!, 28.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(882, 577)
        Me.RadPageViewPage1.Text = "Create Order"
        '
        'popUpSessionURL
        '
        Me.popUpSessionURL.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.popUpSessionURL.Location = New System.Drawing.Point(7, 226)
        Me.popUpSessionURL.Name = "popUpSessionURL"
        '
        'popUpSessionURL.PanelContainer
        '
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnCopyToClip)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnGetLatestURL)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.txtSessionURL)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnEmail)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnClose)
        Me.popUpSessionURL.PanelContainer.Size = New System.Drawing.Size(873, 304)
        Me.popUpSessionURL.Size = New System.Drawing.Size(875, 306)
        Me.popUpSessionURL.TabIndex = 79
        '
        'btnCopyToClip
        '
        Me.btnCopyToClip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCopyToClip.Location = New System.Drawing.Point(501, 274)
        Me.btnCopyToClip.Name = "btnCopyToClip"
        Me.btnCopyToClip.Size = New System.Drawing.Size(134, 24)
        Me.btnCopyToClip.TabIndex = 5
        Me.btnCopyToClip.Text = "Copy to Clipboard"
        '
        'btnGetLatestURL
        '
        Me.btnGetLatestURL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnGetLatestURL.Location = New System.Drawing.Point(17, 277)
        Me.btnGetLatestURL.Name = "btnGetLatestURL"
        Me.btnGetLatestURL.Size = New System.Drawing.Size(124, 24)
        Me.btnGetLatestURL.TabIndex = 4
        Me.btnGetLatestURL.Text = "Get Latest URL"
        '
        'txtSessionURL
        '
        Me.txtSessionURL.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtSessionURL.Location = New System.Drawing.Point(0, 6)
        Me.txtSessionURL.Name = "txtSessionURL"
        Me.txtSessionURL.Size = New System.Drawing.Size(873, 262)
        Me.txtSessionURL.TabIndex = 3
        Me.txtSessionURL.Text = "TextControl1"
        Me.txtSessionURL.UserNames = Nothing
        Me.txtSessionURL.ViewMode = TXTextControl.ViewMode.Normal
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnEmail.Location = New System.Drawing.Point(638, 274)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(110, 24)
        Me.btnEmail.TabIndex = 2
        Me.btnEmail.Text = "E-mail"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(754, 275)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'RadPanel1
        '
        Me.RadPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadPanel1.Controls.Add(Me.RadLabel9)
        Me.RadPanel1.Controls.Add(Me.uxScheduledTime)
        Me.RadPanel1.Controls.Add(Me.RadGroupBox1)
        Me.RadPanel1.Controls.Add(Me.PictureBox1)
        Me.RadPanel1.Controls.Add(Me.uxSigningState)
        Me.RadPanel1.Controls.Add(Me.RadLabel7)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.uxScheduledDate)
        Me.RadPanel1.Controls.Add(Me.btnCredentials)
        Me.RadPanel1.Controls.Add(Me.uxCreateOrder)
        Me.RadPanel1.Controls.Add(Me.uxOrderType)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(882, 577)
        Me.RadPanel1.TabIndex = 2
        '
        'uxScheduledTime
        '
        Me.uxScheduledTime.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxScheduledTime.Location = New System.Drawing.Point(595, 49)
        Me.uxScheduledTime.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.uxScheduledTime.MinValue = New Date(CType(0, Long))
        Me.uxScheduledTime.Name = "uxScheduledTime"
        Me.uxScheduledTime.Size = New System.Drawing.Size(100, 23)
        Me.uxScheduledTime.TabIndex = 81
        Me.uxScheduledTime.TabStop = False
        Me.uxScheduledTime.Value = New Date(2020, 1, 3, 11, 15, 17, 995)
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxOrdersGrid)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Orders"
        Me.RadGroupBox1.Location = New System.Drawing.Point(4, 189)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(869, 348)
        Me.RadGroupBox1.TabIndex = 74
        Me.RadGroupBox1.Text = "Orders"
        '
        'uxOrdersGrid
        '
        Me.uxOrdersGrid.AutoSizeRows = True
        Me.uxOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrdersGrid.Location = New System.Drawing.Point(3, 22)
        Me.uxOrdersGrid.Margin = New System.Windows.Forms.Padding(4)
        '
        'uxOrdersGrid.MasterTemplate
        '
        Me.uxOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "OrderNumber"
        GridViewTextBoxColumn1.Name = "OrderNumber"
        GridViewTextBoxColumn1.Width = 115
        GridViewTextBoxColumn2.FieldName = "OrderType"
        GridViewTextBoxColumn2.HeaderText = "Order Type"
        GridViewTextBoxColumn2.Name = "orderType"
        GridViewTextBoxColumn2.Width = 101
        GridViewDateTimeColumn1.FieldName = "ModifiedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 148
        GridViewDateTimeColumn2.FieldName = "ScheduleDate"
        GridViewDateTimeColumn2.HeaderText = "Scheduled Date"
        GridViewDateTimeColumn2.Name = "ScheduleDate"
        GridViewDateTimeColumn2.Width = 147
        GridViewTextBoxColumn3.FieldName = "OrderStatus"
        GridViewTextBoxColumn3.HeaderText = "Order Status"
        GridViewTextBoxColumn3.Name = "OrderStatus"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 148
        GridViewCommandColumn1.DefaultText = "Session URL"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "ParticipantURL"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 116
        GridViewCommandColumn2.DefaultText = "Cancel"
        GridViewCommandColumn2.FieldName = "Cancel"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Cancel"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 93
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn1)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn2)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewDateTimeColumn1)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewDateTimeColumn2)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn3)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxOrdersGrid.MasterTemplate.Columns.Add(GridViewCommandColumn2)
        Me.uxOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOrdersGrid.Name = "uxOrdersGrid"
        Me.uxOrdersGrid.ReadOnly = True
        Me.uxOrdersGrid.ShowGroupPanel = False
        Me.uxOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxOrdersGrid.Size = New System.Drawing.Size(863, 324)
        Me.uxOrdersGrid.TabIndex = 10
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Nexsys_Logo_Retina1
        Me.PictureBox1.Location = New System.Drawing.Point(3, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(315, 111)
        Me.PictureBox1.TabIndex = 73
        Me.PictureBox1.TabStop = False
        '
        'uxSigningState
        '
        Me.uxSigningState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSigningState.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSigningState.Location = New System.Drawing.Point(454, 85)
        Me.uxSigningState.Name = "uxSigningState"
        Me.uxSigningState.Size = New System.Drawing.Size(128, 23)
        Me.uxSigningState.TabIndex = 72
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(363, 86)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(88, 21)
        Me.RadLabel7.TabIndex = 71
        Me.RadLabel7.Text = "Signing State:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(321, 47)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(131, 21)
        Me.RadLabel6.TabIndex = 70
        Me.RadLabel6.Text = "Scheduled DateTime:"
        '
        'uxScheduledDate
        '
        Me.uxScheduledDate.CustomFormat = "MM/dd/yyyy"
        Me.uxScheduledDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxScheduledDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxScheduledDate.Location = New System.Drawing.Point(455, 49)
        Me.uxScheduledDate.Name = "uxScheduledDate"
        Me.uxScheduledDate.Size = New System.Drawing.Size(134, 23)
        Me.uxScheduledDate.TabIndex = 69
        Me.uxScheduledDate.TabStop = False
        Me.uxScheduledDate.Text = "12/11/2019"
        Me.uxScheduledDate.Value = New Date(2019, 12, 11, 0, 0, 0, 0)
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(454, 137)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 64
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxCreateOrder
        '
        Me.uxCreateOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxCreateOrder.Location = New System.Drawing.Point(492, 139)
        Me.uxCreateOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCreateOrder.Name = "uxCreateOrder"
        Me.uxCreateOrder.Size = New System.Drawing.Size(140, 34)
        Me.uxCreateOrder.TabIndex = 63
        Me.uxCreateOrder.Text = "Create Order"
        '
        'uxOrderType
        '
        Me.uxOrderType.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrderType.Location = New System.Drawing.Point(455, 15)
        Me.uxOrderType.Name = "uxOrderType"
        Me.uxOrderType.Size = New System.Drawing.Size(227, 23)
        Me.uxOrderType.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(414, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(38, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Type:"
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.PopUpEditOrder)
        Me.RadPageViewPage2.Controls.Add(Me.RadPanel2)
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(221.0!, 28.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(882, 577)
        Me.RadPageViewPage2.Text = "Add/Update Participants and Documents"
        '
        'PopUpEditOrder
        '
        Me.PopUpEditOrder.Location = New System.Drawing.Point(43, 22)
        Me.PopUpEditOrder.Name = "PopUpEditOrder"
        '
        'PopUpEditOrder.PanelContainer
        '
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.RadLabel10)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.RadLabel8)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.RadLabel5)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.RadLabel4)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.uxUpdatescheduledTime)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.uxUpdateSignState)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.uxUpdateScheduledDate)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.btnUpdateOrder)
        Me.PopUpEditOrder.PanelContainer.Controls.Add(Me.uxUpdateOrderType)
        Me.PopUpEditOrder.PanelContainer.Size = New System.Drawing.Size(406, 256)
        Me.PopUpEditOrder.Size = New System.Drawing.Size(408, 258)
        Me.PopUpEditOrder.TabIndex = 1
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel8.Location = New System.Drawing.Point(21, 92)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(88, 21)
        Me.RadLabel8.TabIndex = 83
        Me.RadLabel8.Text = "Signing State:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(5, 55)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(103, 21)
        Me.RadLabel5.TabIndex = 82
        Me.RadLabel5.Text = "Scheduled Date:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(29, 22)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(76, 21)
        Me.RadLabel4.TabIndex = 81
        Me.RadLabel4.Text = "Order Type:"
        '
        'uxUpdatescheduledTime
        '
        Me.uxUpdatescheduledTime.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUpdatescheduledTime.Location = New System.Drawing.Point(252, 55)
        Me.uxUpdatescheduledTime.MaxValue = New Date(9999, 12, 31, 23, 59, 59, 0)
        Me.uxUpdatescheduledTime.MinValue = New Date(CType(0, Long))
        Me.uxUpdatescheduledTime.Name = "uxUpdatescheduledTime"
        Me.uxUpdatescheduledTime.Size = New System.Drawing.Size(100, 23)
        Me.uxUpdatescheduledTime.TabIndex = 80
        Me.uxUpdatescheduledTime.TabStop = False
        Me.uxUpdatescheduledTime.Value = New Date(2020, 1, 3, 11, 15, 17, 995)
        '
        'uxUpdateSignState
        '
        Me.uxUpdateSignState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUpdateSignState.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUpdateSignState.Location = New System.Drawing.Point(112, 91)
        Me.uxUpdateSignState.Name = "uxUpdateSignState"
        Me.uxUpdateSignState.Size = New System.Drawing.Size(128, 23)
        Me.uxUpdateSignState.TabIndex = 79
        '
        'uxUpdateScheduledDate
        '
        Me.uxUpdateScheduledDate.CustomFormat = "MM/dd/yyyy"
        Me.uxUpdateScheduledDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUpdateScheduledDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxUpdateScheduledDate.Location = New System.Drawing.Point(111, 55)
        Me.uxUpdateScheduledDate.Name = "uxUpdateScheduledDate"
        Me.uxUpdateScheduledDate.Size = New System.Drawing.Size(134, 23)
        Me.uxUpdateScheduledDate.TabIndex = 78
        Me.uxUpdateScheduledDate.TabStop = False
        Me.uxUpdateScheduledDate.Text = "12/11/2019"
        Me.uxUpdateScheduledDate.Value = New Date(2019, 12, 11, 0, 0, 0, 0)
        '
        'btnUpdateOrder
        '
        Me.btnUpdateOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnUpdateOrder.Location = New System.Drawing.Point(258, 145)
        Me.btnUpdateOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.btnUpdateOrder.Name = "btnUpdateOrder"
        Me.btnUpdateOrder.Size = New System.Drawing.Size(140, 34)
        Me.btnUpdateOrder.TabIndex = 77
        Me.btnUpdateOrder.Text = "Update Order"
        '
        'uxUpdateOrderType
        '
        Me.uxUpdateOrderType.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUpdateOrderType.Location = New System.Drawing.Point(113, 21)
        Me.uxUpdateOrderType.Name = "uxUpdateOrderType"
        Me.uxUpdateOrderType.ReadOnly = True
        Me.uxUpdateOrderType.Size = New System.Drawing.Size(227, 23)
        Me.uxUpdateOrderType.TabIndex = 76
        '
        'RadPanel2
        '
        Me.RadPanel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadPanel2.Controls.Add(Me.btnCopytoClipboard)
        Me.RadPanel2.Controls.Add(Me.uxEditOrder)
        Me.RadPanel2.Controls.Add(Me.RadLabel3)
        Me.RadPanel2.Controls.Add(Me.btnDownload)
        Me.RadPanel2.Controls.Add(Me.uxOrders)
        Me.RadPanel2.Controls.Add(Me.RadLabel2)
        Me.RadPanel2.Controls.Add(Me.btnDigitizeDoc)
        Me.RadPanel2.Controls.Add(Me.RadButton1)
        Me.RadPanel2.Controls.Add(Me.uxAddParticipant)
        Me.RadPanel2.Controls.Add(Me.RadGroupBox3)
        Me.RadPanel2.Controls.Add(Me.RadGroupBox2)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(882, 577)
        Me.RadPanel2.TabIndex = 0
        '
        'btnCopytoClipboard
        '
        Me.btnCopytoClipboard.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCopytoClipboard.Location = New System.Drawing.Point(276, 507)
        Me.btnCopytoClipboard.Name = "btnCopytoClipboard"
        Me.btnCopytoClipboard.Size = New System.Drawing.Size(174, 46)
        Me.btnCopytoClipboard.TabIndex = 88
        Me.btnCopytoClipboard.Text = "Copy Digitize URL " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to clipboard"
        '
        'uxEditOrder
        '
        Me.uxEditOrder.AssociatedControl = Me.PopUpEditOrder
        Me.uxEditOrder.Location = New System.Drawing.Point(742, 20)
        Me.uxEditOrder.Name = "uxEditOrder"
        Me.uxEditOrder.ShowTextBox = False
        Me.uxEditOrder.Size = New System.Drawing.Size(125, 20)
        Me.uxEditOrder.TabIndex = 87
        Me.uxEditOrder.Text = "Edit Order"
        '
        'RadLabel3
        '
        Me.RadLabel3.ForeColor = System.Drawing.Color.Red
        Me.RadLabel3.Location = New System.Drawing.Point(18, 225)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(456, 18)
        Me.RadLabel3.TabIndex = 86
        Me.RadLabel3.Text = "* Please add yourself as a Participant (NBTH) to be able to see the order in Nexs" &
    "ys website"
        '
        'btnDownload
        '
        Me.btnDownload.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnDownload.Location = New System.Drawing.Point(14, 509)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(174, 24)
        Me.btnDownload.TabIndex = 85
        Me.btnDownload.Text = "Download Package"
        '
        'uxOrders
        '
        Me.uxOrders.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrders.Location = New System.Drawing.Point(294, 20)
        Me.uxOrders.Name = "uxOrders"
        Me.uxOrders.Size = New System.Drawing.Size(441, 23)
        Me.uxOrders.TabIndex = 84
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(190, 20)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(103, 21)
        Me.RadLabel2.TabIndex = 83
        Me.RadLabel2.Text = "Updating Order:"
        '
        'btnDigitizeDoc
        '
        Me.btnDigitizeDoc.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnDigitizeDoc.Location = New System.Drawing.Point(459, 509)
        Me.btnDigitizeDoc.Name = "btnDigitizeDoc"
        Me.btnDigitizeDoc.Size = New System.Drawing.Size(174, 24)
        Me.btnDigitizeDoc.TabIndex = 82
        Me.btnDigitizeDoc.Text = "Digitize Documents"
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton1.Location = New System.Drawing.Point(652, 509)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(174, 24)
        Me.RadButton1.TabIndex = 81
        Me.RadButton1.Text = "Add/Update Documents"
        '
        'uxAddParticipant
        '
        Me.uxAddParticipant.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAddParticipant.Location = New System.Drawing.Point(688, 227)
        Me.uxAddParticipant.Name = "uxAddParticipant"
        Me.uxAddParticipant.Size = New System.Drawing.Size(174, 24)
        Me.uxAddParticipant.TabIndex = 80
        Me.uxAddParticipant.Text = "Add Participant"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxDocuments)
        Me.RadGroupBox3.HeaderText = "Documents"
        Me.RadGroupBox3.Location = New System.Drawing.Point(12, 246)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(853, 257)
        Me.RadGroupBox3.TabIndex = 79
        Me.RadGroupBox3.Text = "Documents"
        '
        'uxDocuments
        '
        Me.uxDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocuments.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxDocuments.Location = New System.Drawing.Point(2, 18)
        '
        'uxDocuments.MasterTemplate
        '
        Me.uxDocuments.MasterTemplate.AllowAddNewRow = False
        Me.uxDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn9.FieldName = "name"
        GridViewTextBoxColumn9.HeaderText = "Name"
        GridViewTextBoxColumn9.Name = "Name"
        GridViewTextBoxColumn9.Width = 326
        GridViewTextBoxColumn10.FieldName = "pageType"
        GridViewTextBoxColumn10.HeaderText = "Page Type"
        GridViewTextBoxColumn10.Name = "pageType"
        GridViewTextBoxColumn10.Width = 373
        GridViewCommandColumn3.DefaultText = "Delete"
        GridViewCommandColumn3.FieldName = "Delete"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Delete"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 131
        Me.uxDocuments.MasterTemplate.Columns.Add(GridViewTextBoxColumn9)
        Me.uxDocuments.MasterTemplate.Columns.Add(GridViewTextBoxColumn10)
        Me.uxDocuments.MasterTemplate.Columns.Add(GridViewCommandColumn3)
        Me.uxDocuments.MasterTemplate.EnableGrouping = False
        Me.uxDocuments.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocuments.Name = "uxDocuments"
        Me.uxDocuments.Size = New System.Drawing.Size(849, 237)
        Me.uxDocuments.TabIndex = 1
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxParticipants)
        Me.RadGroupBox2.HeaderText = "Participants"
        Me.RadGroupBox2.Location = New System.Drawing.Point(12, 44)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(855, 177)
        Me.RadGroupBox2.TabIndex = 78
        Me.RadGroupBox2.Text = "Participants"
        '
        'uxParticipants
        '
        Me.uxParticipants.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxParticipants.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxParticipants.Location = New System.Drawing.Point(2, 18)
        '
        'uxParticipants.MasterTemplate
        '
        Me.uxParticipants.MasterTemplate.AllowAddNewRow = False
        Me.uxParticipants.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.FieldName = "Name"
        GridViewTextBoxColumn4.HeaderText = "Name"
        GridViewTextBoxColumn4.Name = "Name"
        GridViewTextBoxColumn4.Width = 235
        GridViewTextBoxColumn5.FieldName = "email"
        GridViewTextBoxColumn5.HeaderText = "E-mail"
        GridViewTextBoxColumn5.Name = "email"
        GridViewTextBoxColumn5.Width = 269
        GridViewTextBoxColumn11.FieldName = "role"
        GridViewTextBoxColumn11.HeaderText = "Type"
        GridViewTextBoxColumn11.Name = "role"
        GridViewTextBoxColumn11.Width = 137
        GridViewCommandColumn4.DefaultText = "Update"
        GridViewCommandColumn4.FieldName = "Update"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Name = "Update"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 99
        GridViewCommandColumn5.DefaultText = "Delete"
        GridViewCommandColumn5.FieldName = "Delete"
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.Name = "Delete"
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 94
        Me.uxParticipants.MasterTemplate.Columns.Add(GridViewTextBoxColumn4)
        Me.uxParticipants.MasterTemplate.Columns.Add(GridViewTextBoxColumn5)
        Me.uxParticipants.MasterTemplate.Columns.Add(GridViewTextBoxColumn11)
        Me.uxParticipants.MasterTemplate.Columns.Add(GridViewCommandColumn4)
        Me.uxParticipants.MasterTemplate.Columns.Add(GridViewCommandColumn5)
        Me.uxParticipants.MasterTemplate.EnableGrouping = False
        Me.uxParticipants.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxParticipants.Name = "uxParticipants"
        Me.uxParticipants.Size = New System.Drawing.Size(851, 157)
        Me.uxParticipants.TabIndex = 0
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 596)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(903, 29)
        Me.RadStatusStrip1.SizingGrip = False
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
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel9.Location = New System.Drawing.Point(699, 51)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel9.TabIndex = 82
        Me.RadLabel9.Text = "EST"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel10.Location = New System.Drawing.Point(358, 57)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel10.TabIndex = 84
        Me.RadLabel10.Text = "EST"
        '
        'Nexsys
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(903, 625)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadPageView1)
        Me.Name = "Nexsys"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmNexsys"
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.RadPageViewPage1.ResumeLayout(False)
        Me.popUpSessionURL.PanelContainer.ResumeLayout(False)
        CType(Me.popUpSessionURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpSessionURL.ResumeLayout(False)
        CType(Me.btnCopyToClip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnGetLatestURL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxScheduledTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxScheduledDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCreateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage2.ResumeLayout(False)
        Me.PopUpEditOrder.PanelContainer.ResumeLayout(False)
        Me.PopUpEditOrder.PanelContainer.PerformLayout()
        CType(Me.PopUpEditOrder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PopUpEditOrder.ResumeLayout(False)
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdatescheduledTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateSignState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateScheduledDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateOrderType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        Me.RadPanel2.PerformLayout()
        CType(Me.btnCopytoClipboard, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEditOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDigitizeDoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddParticipant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.uxParticipants.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParticipants, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxSigningState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxScheduledDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCreateOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOrderType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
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
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddParticipant As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxParticipants As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxDocuments As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnDigitizeDoc As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOrders As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents popUpSessionURL As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents btnEmail As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtSessionURL As TXTextControl.TextControl
    Friend WithEvents btnDownload As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnGetLatestURL As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEditOrder As Telerik.WinControls.UI.RadPopupEditor
    Friend WithEvents PopUpEditOrder As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUpdatescheduledTime As Telerik.WinControls.UI.RadTimePicker
    Friend WithEvents uxUpdateSignState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxUpdateScheduledDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents btnUpdateOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUpdateOrderType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnCopytoClipboard As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCopyToClip As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxScheduledTime As Telerik.WinControls.UI.RadTimePicker
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
End Class
