<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NotaryLoop
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uxSigningCityState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSigningZip = New Telerik.WinControls.UI.RadTextBox()
        Me.uxRemarks = New Telerik.WinControls.UI.RadTextBox()
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrderHistoryGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrderHistoryGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRequestSigningOrder = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxNotaries = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxDeliverDocsBy = New Telerik.WinControls.UI.RadDropDownList()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSigningServiceFor = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSigningAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPreviousAddressesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSigningTime = New System.Windows.Forms.DateTimePicker()
        Me.uxSigningDate = New System.Windows.Forms.DateTimePicker()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxAddress = New Telerik.WinControls.UI.RadLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ckScanBack = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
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
        CType(Me.uxSigningCityState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRemarks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderHistoryGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrderHistoryGroupBox.SuspendLayout()
        CType(Me.uxOrderHistoryGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderHistoryGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequestSigningOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotaries, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDeliverDocsBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningServiceFor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPreviousAddressesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.ckScanBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxSigningCityState
        '
        Me.uxSigningCityState.Enabled = False
        Me.uxSigningCityState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSigningCityState.Location = New System.Drawing.Point(126, 116)
        Me.uxSigningCityState.Name = "uxSigningCityState"
        Me.uxSigningCityState.Size = New System.Drawing.Size(198, 23)
        Me.uxSigningCityState.TabIndex = 7
        '
        'uxSigningZip
        '
        Me.uxSigningZip.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSigningZip.Location = New System.Drawing.Point(126, 91)
        Me.uxSigningZip.Name = "uxSigningZip"
        Me.uxSigningZip.Size = New System.Drawing.Size(126, 23)
        Me.uxSigningZip.TabIndex = 6
        '
        'uxRemarks
        '
        Me.uxRemarks.AcceptsReturn = True
        Me.uxRemarks.AutoSize = False
        Me.uxRemarks.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRemarks.Location = New System.Drawing.Point(2, 281)
        Me.uxRemarks.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRemarks.Multiline = True
        Me.uxRemarks.Name = "uxRemarks"
        Me.uxRemarks.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxRemarks.Size = New System.Drawing.Size(359, 122)
        Me.uxRemarks.TabIndex = 9
        '
        'uxInstructionsLabel
        '
        Me.uxInstructionsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInstructionsLabel.Location = New System.Drawing.Point(2, 258)
        Me.uxInstructionsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsLabel.Name = "uxInstructionsLabel"
        Me.uxInstructionsLabel.Size = New System.Drawing.Size(193, 21)
        Me.uxInstructionsLabel.TabIndex = 15
        Me.uxInstructionsLabel.Text = "Special Notes && Circumstances:"
        Me.uxInstructionsLabel.TextWrap = False
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = Global.welteTix.My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(724, 281)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 11
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(367, 258)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(119, 21)
        Me.uxAttachDocumentsLabel.TabIndex = 27
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.AutoSizeRows = True
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(364, 281)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn1.WrapText = True
        GridViewTextBoxColumn2.FieldName = "Path"
        GridViewTextBoxColumn2.HeaderText = "Path"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "Path"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.VisibleInColumnChooser = False
        GridViewTextBoxColumn3.FieldName = "DocumentId"
        GridViewTextBoxColumn3.HeaderText = "Document ID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "DocumentId"
        GridViewTextBoxColumn3.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(359, 122)
        Me.uxAttachDocumentsGridView.TabIndex = 10
        '
        'uxOrderHistoryGroupBox
        '
        Me.uxOrderHistoryGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOrderHistoryGroupBox.Controls.Add(Me.uxOrderHistoryGridView)
        Me.uxOrderHistoryGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderHistoryGroupBox.HeaderText = "Order History"
        Me.uxOrderHistoryGroupBox.Location = New System.Drawing.Point(1, 434)
        Me.uxOrderHistoryGroupBox.Name = "uxOrderHistoryGroupBox"
        Me.uxOrderHistoryGroupBox.Size = New System.Drawing.Size(757, 169)
        Me.uxOrderHistoryGroupBox.TabIndex = 29
        Me.uxOrderHistoryGroupBox.Text = "Order History"
        '
        'uxOrderHistoryGridView
        '
        Me.uxOrderHistoryGridView.AutoScroll = True
        Me.uxOrderHistoryGridView.AutoSizeRows = True
        Me.uxOrderHistoryGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOrderHistoryGridView.Location = New System.Drawing.Point(8, 21)
        '
        'uxOrderHistoryGridView
        '
        Me.uxOrderHistoryGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxOrderHistoryGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxOrderHistoryGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn4.FieldName = "ID"
        GridViewTextBoxColumn4.HeaderText = "Order ID"
        GridViewTextBoxColumn4.Name = "ID"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "NLOrderID"
        GridViewTextBoxColumn5.HeaderText = "Notary Order Id"
        GridViewTextBoxColumn5.Name = "NLOrderID"
        GridViewTextBoxColumn5.Width = 120
        GridViewTextBoxColumn6.FieldName = "OrderStatus"
        GridViewTextBoxColumn6.HeaderText = "Status"
        GridViewTextBoxColumn6.Name = "OrderStatus"
        GridViewTextBoxColumn6.Width = 100
        GridViewDateTimeColumn1.FieldName = "CreatedDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreatedDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 100
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = Global.welteTix.My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.Width = 40
        GridViewCommandColumn2.DefaultText = "Update"
        GridViewCommandColumn2.FieldName = "Update"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "Update"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 60
        GridViewCommandColumn3.DefaultText = "Cancel"
        GridViewCommandColumn3.FieldName = "Cancel"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "Cancel"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn4.DefaultText = "Send Note"
        GridViewCommandColumn4.FieldName = "Note"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "Note"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 80
        Me.uxOrderHistoryGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewDateTimeColumn1, GridViewCommandColumn1, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxOrderHistoryGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxOrderHistoryGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxOrderHistoryGridView.Name = "uxOrderHistoryGridView"
        Me.uxOrderHistoryGridView.ReadOnly = True
        Me.uxOrderHistoryGridView.ShowGroupPanel = False
        Me.uxOrderHistoryGridView.ShowGroupPanelScrollbars = False
        Me.uxOrderHistoryGridView.Size = New System.Drawing.Size(744, 142)
        Me.uxOrderHistoryGridView.TabIndex = 13
        Me.uxOrderHistoryGridView.TabStop = False
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(62, 93)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel2.TabIndex = 30
        Me.RadLabel2.Text = "ZipCode :"
        '
        'uxRequestSigningOrder
        '
        Me.uxRequestSigningOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRequestSigningOrder.Location = New System.Drawing.Point(300, 411)
        Me.uxRequestSigningOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRequestSigningOrder.Name = "uxRequestSigningOrder"
        Me.uxRequestSigningOrder.Size = New System.Drawing.Size(149, 24)
        Me.uxRequestSigningOrder.TabIndex = 12
        Me.uxRequestSigningOrder.Text = "Submit"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(272, 33)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(114, 21)
        Me.RadLabel3.TabIndex = 9
        Me.RadLabel3.Text = "Notary Company :"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(279, 211)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(143, 21)
        Me.RadLabel4.TabIndex = 34
        Me.RadLabel4.Text = "Deliver Documents By :"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxNotaries
        '
        Me.uxNotaries.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxNotaries.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotaries.Location = New System.Drawing.Point(392, 33)
        Me.uxNotaries.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotaries.Name = "uxNotaries"
        Me.uxNotaries.Size = New System.Drawing.Size(334, 23)
        Me.uxNotaries.TabIndex = 1
        '
        'uxDeliverDocsBy
        '
        Me.uxDeliverDocsBy.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxDeliverDocsBy.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDeliverDocsBy.Location = New System.Drawing.Point(421, 211)
        Me.uxDeliverDocsBy.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDeliverDocsBy.Name = "uxDeliverDocsBy"
        Me.uxDeliverDocsBy.Size = New System.Drawing.Size(125, 23)
        Me.uxDeliverDocsBy.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.welteTix.My.Resources.Resources.notary_loop_logo_250
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(252, 154)
        Me.PictureBox1.TabIndex = 11
        Me.PictureBox1.TabStop = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(260, 6)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(127, 21)
        Me.RadLabel1.TabIndex = 37
        Me.RadLabel1.Text = "Sigining Service for :"
        '
        'uxSigningServiceFor
        '
        Me.uxSigningServiceFor.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSigningServiceFor.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        RadListDataItem1.Text = "Borrower"
        RadListDataItem2.Text = "Seller"
        RadListDataItem3.Text = "Borrower and Seller"
        Me.uxSigningServiceFor.Items.Add(RadListDataItem1)
        Me.uxSigningServiceFor.Items.Add(RadListDataItem2)
        Me.uxSigningServiceFor.Items.Add(RadListDataItem3)
        Me.uxSigningServiceFor.Location = New System.Drawing.Point(392, 6)
        Me.uxSigningServiceFor.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSigningServiceFor.Name = "uxSigningServiceFor"
        Me.uxSigningServiceFor.Size = New System.Drawing.Size(214, 23)
        Me.uxSigningServiceFor.TabIndex = 0
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(64, 67)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(61, 21)
        Me.RadLabel5.TabIndex = 40
        Me.RadLabel5.Text = "Address :"
        '
        'uxSigningAddress
        '
        Me.uxSigningAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSigningAddress.Location = New System.Drawing.Point(126, 66)
        Me.uxSigningAddress.Name = "uxSigningAddress"
        Me.uxSigningAddress.Size = New System.Drawing.Size(257, 23)
        Me.uxSigningAddress.TabIndex = 5
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(2, 42)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(129, 21)
        Me.RadLabel6.TabIndex = 41
        Me.RadLabel6.Text = "Signing Date/Time :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadLabel9)
        Me.GroupBox1.Controls.Add(Me.RadLabel8)
        Me.GroupBox1.Controls.Add(Me.uxPreviousAddressesDropDown)
        Me.GroupBox1.Controls.Add(Me.RadLabel7)
        Me.GroupBox1.Controls.Add(Me.uxSigningTime)
        Me.GroupBox1.Controls.Add(Me.uxSigningDate)
        Me.GroupBox1.Controls.Add(Me.RadLabel6)
        Me.GroupBox1.Controls.Add(Me.RadLabel5)
        Me.GroupBox1.Controls.Add(Me.RadLabel2)
        Me.GroupBox1.Controls.Add(Me.uxSigningAddress)
        Me.GroupBox1.Controls.Add(Me.uxSigningCityState)
        Me.GroupBox1.Controls.Add(Me.uxSigningZip)
        Me.GroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(267, 58)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(491, 143)
        Me.GroupBox1.TabIndex = 39
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Signing Info"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel9.Location = New System.Drawing.Point(57, 116)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(69, 21)
        Me.RadLabel9.TabIndex = 49
        Me.RadLabel9.Text = "City, State:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel8.Location = New System.Drawing.Point(3, 17)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel8.TabIndex = 49
        Me.RadLabel8.Text = "Previous Addresses:"
        '
        'uxPreviousAddressesDropDown
        '
        Me.uxPreviousAddressesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPreviousAddressesDropDown.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPreviousAddressesDropDown.Location = New System.Drawing.Point(126, 15)
        Me.uxPreviousAddressesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPreviousAddressesDropDown.Name = "uxPreviousAddressesDropDown"
        Me.uxPreviousAddressesDropDown.Size = New System.Drawing.Size(334, 23)
        Me.uxPreviousAddressesDropDown.TabIndex = 2
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(327, 41)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(31, 21)
        Me.RadLabel7.TabIndex = 47
        Me.RadLabel7.Text = "EDT"
        '
        'uxSigningTime
        '
        Me.uxSigningTime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigningTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.uxSigningTime.Location = New System.Drawing.Point(230, 40)
        Me.uxSigningTime.Margin = New System.Windows.Forms.Padding(2)
        Me.uxSigningTime.Name = "uxSigningTime"
        Me.uxSigningTime.Size = New System.Drawing.Size(96, 25)
        Me.uxSigningTime.TabIndex = 4
        '
        'uxSigningDate
        '
        Me.uxSigningDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigningDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxSigningDate.Location = New System.Drawing.Point(127, 40)
        Me.uxSigningDate.Margin = New System.Windows.Forms.Padding(2)
        Me.uxSigningDate.Name = "uxSigningDate"
        Me.uxSigningDate.Size = New System.Drawing.Size(101, 25)
        Me.uxSigningDate.TabIndex = 3
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxAddress
        '
        Me.uxAddress.AutoScroll = True
        Me.uxAddress.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddress.Name = "uxAddress"
        Me.uxAddress.Size = New System.Drawing.Size(252, 21)
        Me.uxAddress.TabIndex = 8
        Me.uxAddress.Text = "uxAddress"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.uxAddress)
        Me.Panel1.Location = New System.Drawing.Point(0, 160)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(252, 96)
        Me.Panel1.TabIndex = 57
        '
        'ckScanBack
        '
        Me.ckScanBack.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.ckScanBack.Location = New System.Drawing.Point(563, 211)
        Me.ckScanBack.Name = "ckScanBack"
        Me.ckScanBack.Size = New System.Drawing.Size(133, 21)
        Me.ckScanBack.TabIndex = 58
        Me.ckScanBack.Text = "Scanback Required"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = Global.welteTix.My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(260, 407)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 59
        Me.btnCredentials.TabStop = False
        Me.btnCredentials.Text = "RadButton1"
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Global.welteTix.My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "RadButton1"
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 602)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(760, 29)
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
        'NotaryLoop
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(760, 631)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.ckScanBack)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uxSigningServiceFor)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxDeliverDocsBy)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxNotaries)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxRequestSigningOrder)
        Me.Controls.Add(Me.uxOrderHistoryGroupBox)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Controls.Add(Me.uxRemarks)
        Me.Controls.Add(Me.uxInstructionsLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "NotaryLoop"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notary Loop"
        CType(Me.uxSigningCityState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRemarks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderHistoryGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrderHistoryGroupBox.ResumeLayout(False)
        CType(Me.uxOrderHistoryGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderHistoryGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequestSigningOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotaries, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDeliverDocsBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningServiceFor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPreviousAddressesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.ckScanBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxSigningCityState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSigningZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxRemarks As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOrderHistoryGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrderHistoryGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRequestSigningOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxNotaries As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxDeliverDocsBy As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSigningServiceFor As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSigningAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents uxSigningTime As DateTimePicker
    Friend WithEvents uxSigningDate As DateTimePicker
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxPreviousAddressesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAddress As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents ckScanBack As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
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
End Class
