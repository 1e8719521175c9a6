<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DocuSign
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
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxDocuSignAccount = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCreateOrder = New Telerik.WinControls.UI.RadButton()
        Me.cmdSignDown = New Telerik.WinControls.UI.RadButton()
        Me.cmdSignUp = New Telerik.WinControls.UI.RadButton()
        Me.cmdDocDown = New Telerik.WinControls.UI.RadButton()
        Me.cmdDocUp = New Telerik.WinControls.UI.RadButton()
        Me.uxSelDocuments = New Telerik.WinControls.UI.RadGridView()
        Me.btnAddDocument = New Telerik.WinControls.UI.RadButton()
        Me.btnAddSigner = New Telerik.WinControls.UI.RadButton()
        Me.uxSigners = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.popUpSessionURL = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnCopyToClip = New Telerik.WinControls.UI.RadButton()
        Me.txtSessionURL = New TXTextControl.TextControl()
        Me.btnEmail = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.uxordersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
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
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.RadPageViewPage1.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocuSignAccount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCreateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSignDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdSignUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDocDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDocUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddDocument, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddSigner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigners, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigners.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGrid.SuspendLayout()
        CType(Me.popUpSessionURL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popUpSessionURL.PanelContainer.SuspendLayout()
        Me.popUpSessionURL.SuspendLayout()
        CType(Me.btnCopyToClip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxordersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage2)
        Me.RadPageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPageView1.Location = New System.Drawing.Point(0, 0)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage2
        Me.RadPageView1.Size = New System.Drawing.Size(787, 488)
        Me.RadPageView1.TabIndex = 1
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.Controls.Add(Me.RadPanel1)
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(81.0!, 28.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(766, 440)
        Me.RadPageViewPage1.Text = "Create Order"
        '
        'RadPanel1
        '
        Me.RadPanel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadPanel1.Controls.Add(Me.PictureBox1)
        Me.RadPanel1.Controls.Add(Me.btnCredentials)
        Me.RadPanel1.Controls.Add(Me.uxDocuSignAccount)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.btnCreateOrder)
        Me.RadPanel1.Controls.Add(Me.cmdSignDown)
        Me.RadPanel1.Controls.Add(Me.cmdSignUp)
        Me.RadPanel1.Controls.Add(Me.cmdDocDown)
        Me.RadPanel1.Controls.Add(Me.cmdDocUp)
        Me.RadPanel1.Controls.Add(Me.uxSelDocuments)
        Me.RadPanel1.Controls.Add(Me.btnAddDocument)
        Me.RadPanel1.Controls.Add(Me.btnAddSigner)
        Me.RadPanel1.Controls.Add(Me.uxSigners)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(766, 440)
        Me.RadPanel1.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.docusign
        Me.PictureBox1.Location = New System.Drawing.Point(582, 58)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(181, 111)
        Me.PictureBox1.TabIndex = 92
        Me.PictureBox1.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(709, 269)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 91
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxDocuSignAccount
        '
        Me.uxDocuSignAccount.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxDocuSignAccount.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxDocuSignAccount.Location = New System.Drawing.Point(591, 224)
        Me.uxDocuSignAccount.Name = "uxDocuSignAccount"
        Me.uxDocuSignAccount.Size = New System.Drawing.Size(172, 23)
        Me.uxDocuSignAccount.TabIndex = 90
        Me.uxDocuSignAccount.Text = "RadDropDownList1"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(591, 200)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(58, 21)
        Me.RadLabel6.TabIndex = 89
        Me.RadLabel6.Text = "Account:"
        '
        'btnCreateOrder
        '
        Me.btnCreateOrder.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnCreateOrder.Location = New System.Drawing.Point(606, 261)
        Me.btnCreateOrder.Name = "btnCreateOrder"
        Me.btnCreateOrder.Size = New System.Drawing.Size(97, 49)
        Me.btnCreateOrder.TabIndex = 88
        Me.btnCreateOrder.Text = "Create Order"
        '
        'cmdSignDown
        '
        Me.cmdSignDown.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdSignDown.Image = My.Resources.Resources.down___Copy
        Me.cmdSignDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSignDown.Location = New System.Drawing.Point(543, 314)
        Me.cmdSignDown.Name = "cmdSignDown"
        Me.cmdSignDown.Size = New System.Drawing.Size(31, 48)
        Me.cmdSignDown.TabIndex = 87
        Me.cmdSignDown.TabStop = False
        '
        'cmdSignUp
        '
        Me.cmdSignUp.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdSignUp.Image = My.Resources.Resources.up___Copy
        Me.cmdSignUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdSignUp.Location = New System.Drawing.Point(543, 261)
        Me.cmdSignUp.Name = "cmdSignUp"
        Me.cmdSignUp.Size = New System.Drawing.Size(31, 48)
        Me.cmdSignUp.TabIndex = 86
        Me.cmdSignUp.TabStop = False
        '
        'cmdDocDown
        '
        Me.cmdDocDown.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdDocDown.Image = My.Resources.Resources.down___Copy
        Me.cmdDocDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDocDown.Location = New System.Drawing.Point(545, 131)
        Me.cmdDocDown.Name = "cmdDocDown"
        Me.cmdDocDown.Size = New System.Drawing.Size(31, 48)
        Me.cmdDocDown.TabIndex = 85
        Me.cmdDocDown.TabStop = False
        '
        'cmdDocUp
        '
        Me.cmdDocUp.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.cmdDocUp.Image = My.Resources.Resources.up___Copy
        Me.cmdDocUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.cmdDocUp.Location = New System.Drawing.Point(545, 78)
        Me.cmdDocUp.Name = "cmdDocUp"
        Me.cmdDocUp.Size = New System.Drawing.Size(31, 48)
        Me.cmdDocUp.TabIndex = 84
        Me.cmdDocUp.TabStop = False
        '
        'uxSelDocuments
        '
        Me.uxSelDocuments.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSelDocuments.Location = New System.Drawing.Point(3, 44)
        '
        'uxSelDocuments.MasterTemplate
        '
        Me.uxSelDocuments.MasterTemplate.AllowAddNewRow = False
        Me.uxSelDocuments.MasterTemplate.AllowDeleteRow = False
        Me.uxSelDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn11.FieldName = "Order"
        GridViewTextBoxColumn11.HeaderText = "Signing Order"
        GridViewTextBoxColumn11.Name = "Order"
        GridViewTextBoxColumn11.Width = 100
        GridViewTextBoxColumn12.FieldName = "Name"
        GridViewTextBoxColumn12.HeaderText = "Document"
        GridViewTextBoxColumn12.Name = "Name"
        GridViewTextBoxColumn12.Width = 313
        GridViewCommandColumn1.FieldName = "Delete"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.delete
        GridViewCommandColumn1.Name = "Delete"
        GridViewCommandColumn1.Width = 104
        Me.uxSelDocuments.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewCommandColumn1})
        Me.uxSelDocuments.MasterTemplate.EnableGrouping = False
        Me.uxSelDocuments.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.uxSelDocuments.Name = "uxSelDocuments"
        Me.uxSelDocuments.Size = New System.Drawing.Size(536, 150)
        Me.uxSelDocuments.TabIndex = 83
        '
        'btnAddDocument
        '
        Me.btnAddDocument.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnAddDocument.Location = New System.Drawing.Point(399, 200)
        Me.btnAddDocument.Name = "btnAddDocument"
        Me.btnAddDocument.Size = New System.Drawing.Size(106, 24)
        Me.btnAddDocument.TabIndex = 82
        Me.btnAddDocument.Text = "Add Document"
        '
        'btnAddSigner
        '
        Me.btnAddSigner.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnAddSigner.Location = New System.Drawing.Point(408, 391)
        Me.btnAddSigner.Name = "btnAddSigner"
        Me.btnAddSigner.Size = New System.Drawing.Size(97, 24)
        Me.btnAddSigner.TabIndex = 81
        Me.btnAddSigner.Text = "Add Signer"
        '
        'uxSigners
        '
        Me.uxSigners.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSigners.Location = New System.Drawing.Point(1, 234)
        '
        'uxSigners.MasterTemplate
        '
        Me.uxSigners.MasterTemplate.AllowAddNewRow = False
        Me.uxSigners.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn13.FieldName = "RecipientId"
        GridViewTextBoxColumn13.HeaderText = "Signing Order"
        GridViewTextBoxColumn13.Name = "RecipientId"
        GridViewTextBoxColumn13.Width = 103
        GridViewTextBoxColumn14.FieldName = "Name"
        GridViewTextBoxColumn14.HeaderText = "Signer Name"
        GridViewTextBoxColumn14.Name = "Name"
        GridViewTextBoxColumn14.Width = 182
        GridViewTextBoxColumn15.FieldName = "Email"
        GridViewTextBoxColumn15.HeaderText = "Email"
        GridViewTextBoxColumn15.Name = "Email"
        GridViewTextBoxColumn15.Width = 217
        GridViewCommandColumn2.FieldName = "Delete"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Image = My.Resources.Resources.delete
        GridViewCommandColumn2.Name = "Delete"
        GridViewCommandColumn2.Width = 16
        Me.uxSigners.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewCommandColumn2})
        Me.uxSigners.MasterTemplate.EnableGrouping = False
        Me.uxSigners.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.uxSigners.Name = "uxSigners"
        Me.uxSigners.Size = New System.Drawing.Size(536, 150)
        Me.uxSigners.TabIndex = 80
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(1, 209)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(169, 20)
        Me.RadLabel1.TabIndex = 79
        Me.RadLabel1.Text = "Signers:"
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = False
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(1, 19)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(169, 20)
        Me.uxAttachDocumentsLabel.TabIndex = 77
        Me.uxAttachDocumentsLabel.Text = "Documents:"
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.RadGroupBox1)
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(84.0!, 28.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(766, 440)
        Me.RadPageViewPage2.Text = "Order History"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadGroupBox1.Controls.Add(Me.uxOrdersGrid)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Orders"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(4)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(3, 22, 3, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(766, 440)
        Me.RadGroupBox1.TabIndex = 75
        Me.RadGroupBox1.Text = "Orders"
        '
        'uxOrdersGrid
        '
        Me.uxOrdersGrid.AutoSizeRows = True
        Me.uxOrdersGrid.Controls.Add(Me.popUpSessionURL)
        Me.uxOrdersGrid.Controls.Add(Me.uxordersWaitingBar)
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
        GridViewTextBoxColumn1.Width = 147
        GridViewDateTimeColumn1.FieldName = "ModifiedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 187
        GridViewTextBoxColumn2.FieldName = "OrderStatus"
        GridViewTextBoxColumn2.HeaderText = "Order Status"
        GridViewTextBoxColumn2.Name = "OrderStatus"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 126
        GridViewCommandColumn3.DefaultText = "Session URL"
        GridViewCommandColumn3.FieldName = "ParticipantURL"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "ParticipantURL"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 92
        GridViewCommandColumn4.DefaultText = "Completed Docs"
        GridViewCommandColumn4.FieldName = "CompletedDocs"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Name = "CompletedDocs"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 121
        GridViewCommandColumn5.DefaultText = "Open URL"
        GridViewCommandColumn5.FieldName = "Digitize"
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.Name = "Digitize"
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 91
        Me.uxOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5})
        Me.uxOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.uxOrdersGrid.Name = "uxOrdersGrid"
        Me.uxOrdersGrid.ReadOnly = True
        Me.uxOrdersGrid.ShowGroupPanel = False
        Me.uxOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxOrdersGrid.Size = New System.Drawing.Size(760, 416)
        Me.uxOrdersGrid.TabIndex = 10
        '
        'popUpSessionURL
        '
        Me.popUpSessionURL.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.popUpSessionURL.Location = New System.Drawing.Point(59, 34)
        Me.popUpSessionURL.Name = "popUpSessionURL"
        '
        'popUpSessionURL.PanelContainer
        '
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnCopyToClip)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.txtSessionURL)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnEmail)
        Me.popUpSessionURL.PanelContainer.Controls.Add(Me.btnClose)
        Me.popUpSessionURL.PanelContainer.Size = New System.Drawing.Size(486, 304)
        Me.popUpSessionURL.Size = New System.Drawing.Size(488, 306)
        Me.popUpSessionURL.TabIndex = 80
        '
        'btnCopyToClip
        '
        Me.btnCopyToClip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCopyToClip.Location = New System.Drawing.Point(118, 267)
        Me.btnCopyToClip.Name = "btnCopyToClip"
        Me.btnCopyToClip.Size = New System.Drawing.Size(134, 24)
        Me.btnCopyToClip.TabIndex = 5
        Me.btnCopyToClip.Text = "Copy to Clipboard"
        '
        'txtSessionURL
        '
        Me.txtSessionURL.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtSessionURL.Location = New System.Drawing.Point(0, 6)
        Me.txtSessionURL.Name = "txtSessionURL"
        Me.txtSessionURL.Size = New System.Drawing.Size(469, 247)
        Me.txtSessionURL.TabIndex = 3
        Me.txtSessionURL.Text = "TextControl1"
        Me.txtSessionURL.UserNames = Nothing
        Me.txtSessionURL.ViewMode = TXTextControl.ViewMode.PageView
        '
        'btnEmail
        '
        Me.btnEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnEmail.Location = New System.Drawing.Point(255, 267)
        Me.btnEmail.Name = "btnEmail"
        Me.btnEmail.Size = New System.Drawing.Size(110, 24)
        Me.btnEmail.TabIndex = 2
        Me.btnEmail.Text = "E-mail"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnClose.Location = New System.Drawing.Point(371, 268)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 24)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'uxordersWaitingBar
        '
        Me.uxordersWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxordersWaitingBar.Location = New System.Drawing.Point(292, 143)
        Me.uxordersWaitingBar.Name = "uxordersWaitingBar"
        Me.uxordersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxordersWaitingBar.TabIndex = 1
        Me.uxordersWaitingBar.Text = "RadWaitingBar1"
        Me.uxordersWaitingBar.Visible = False
        Me.uxordersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxordersWaitingBar.WaitingSpeed = 50
        Me.uxordersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 459)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(787, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 64
        '
        'uxUserLabel
        '
        CType(Me.uxUserLabel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        CType(Me.uxDocsInCloudLabel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        CType(Me.uxPartnerLoginLabel.GetChildAt(0), Telerik.WinControls.VisualElement).Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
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
        CType(Me.CommandBarSeparator2.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        CType(Me.CommandBarSeparator2.GetChildAt(0), Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'DocuSign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(787, 488)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadPageView1)
        Me.Name = "DocuSign"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DocuSign"
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.RadPageViewPage1.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocuSignAccount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCreateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSignDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdSignUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDocDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDocUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddDocument, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddSigner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigners.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigners, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage2.ResumeLayout(False)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGrid.ResumeLayout(False)
        Me.uxOrdersGrid.PerformLayout()
        Me.popUpSessionURL.PanelContainer.ResumeLayout(False)
        CType(Me.popUpSessionURL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpSessionURL.ResumeLayout(False)
        CType(Me.btnCopyToClip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxordersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddDocument As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAddSigner As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSigners As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSelDocuments As Telerik.WinControls.UI.RadGridView
    Friend WithEvents cmdSignDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdSignUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdDocDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdDocUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCreateOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocuSignAccount As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxordersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents popUpSessionURL As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents btnCopyToClip As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtSessionURL As TXTextControl.TextControl
    Friend WithEvents btnEmail As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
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
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents PictureBox1 As PictureBox
End Class
