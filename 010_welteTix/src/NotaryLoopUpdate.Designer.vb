<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NotaryLoopUpdate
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadButton2 = New Telerik.WinControls.UI.RadButton()
        Me.uxUploadDocuments = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.UxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.uxAddress = New Telerik.WinControls.UI.RadLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.UxDocsDeliveredBy = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxSigningServiceFor = New Telerik.WinControls.UI.RadDropDownList()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSigningTime = New System.Windows.Forms.DateTimePicker()
        Me.uxSigningDate = New System.Windows.Forms.DateTimePicker()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxsigningAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSigningCityState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSigningZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxDocsSent = New Telerik.WinControls.UI.RadLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UxNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UxDocsDeliveredBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningServiceFor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxsigningAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningCityState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSigningZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadScrollablePanel1.PanelContainer.SuspendLayout()
        Me.RadScrollablePanel1.SuspendLayout()
        CType(Me.uxDocsSent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(264, 175)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(143, 21)
        Me.RadLabel12.TabIndex = 55
        Me.RadLabel12.Text = "Deliver Documents By:"
        Me.RadLabel12.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadButton2
        '
        Me.RadButton2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadButton2.Location = New System.Drawing.Point(484, 440)
        Me.RadButton2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadButton2.Name = "RadButton2"
        Me.RadButton2.Size = New System.Drawing.Size(149, 24)
        Me.RadButton2.TabIndex = 10
        Me.RadButton2.Text = "Update Order"
        '
        'uxUploadDocuments
        '
        Me.uxUploadDocuments.AutoSize = True
        Me.uxUploadDocuments.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocuments.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocuments.Location = New System.Drawing.Point(283, 299)
        Me.uxUploadDocuments.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocuments.Name = "uxUploadDocuments"
        Me.uxUploadDocuments.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocuments.TabIndex = 9
        Me.uxUploadDocuments.TabStop = False
        '
        'RadLabel9
        '
        Me.RadLabel9.AutoSize = False
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(283, 279)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel9.TabIndex = 48
        Me.RadLabel9.Text = "Attach Documents:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(318, 299)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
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
        GridViewTextBoxColumn1.Width = 100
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
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(315, 103)
        Me.uxAttachDocumentsGridView.TabIndex = 8
        '
        'UxNotes
        '
        Me.UxNotes.AcceptsReturn = True
        Me.UxNotes.AutoSize = False
        Me.UxNotes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.UxNotes.Location = New System.Drawing.Point(318, 227)
        Me.UxNotes.Margin = New System.Windows.Forms.Padding(1)
        Me.UxNotes.Multiline = True
        Me.UxNotes.Name = "UxNotes"
        Me.UxNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.UxNotes.Size = New System.Drawing.Size(315, 46)
        Me.UxNotes.TabIndex = 7
        '
        'RadLabel8
        '
        Me.RadLabel8.AutoSize = False
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(270, 206)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(213, 19)
        Me.RadLabel8.TabIndex = 45
        Me.RadLabel8.Text = "Special Notes && Circumstances:"
        Me.RadLabel8.TextWrap = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.notary_loop_logo_250
        Me.PictureBox2.Location = New System.Drawing.Point(0, 4)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(252, 154)
        Me.PictureBox2.TabIndex = 41
        Me.PictureBox2.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'uxAddress
        '
        Me.uxAddress.AutoScroll = True
        Me.uxAddress.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAddress.Name = "uxAddress"
        Me.uxAddress.Size = New System.Drawing.Size(243, 21)
        Me.uxAddress.TabIndex = 8
        Me.uxAddress.Text = "uxAddress"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.uxAddress)
        Me.Panel1.Location = New System.Drawing.Point(7, 178)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(243, 124)
        Me.Panel1.TabIndex = 56
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(268, 8)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(129, 21)
        Me.RadLabel1.TabIndex = 57
        Me.RadLabel1.Text = "Signing Service For :"
        '
        'UxDocsDeliveredBy
        '
        Me.UxDocsDeliveredBy.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.UxDocsDeliveredBy.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.UxDocsDeliveredBy.Location = New System.Drawing.Point(404, 175)
        Me.UxDocsDeliveredBy.Margin = New System.Windows.Forms.Padding(1)
        Me.UxDocsDeliveredBy.Name = "UxDocsDeliveredBy"
        Me.UxDocsDeliveredBy.Size = New System.Drawing.Size(162, 23)
        Me.UxDocsDeliveredBy.TabIndex = 6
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
        Me.uxSigningServiceFor.Location = New System.Drawing.Point(392, 8)
        Me.uxSigningServiceFor.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSigningServiceFor.Name = "uxSigningServiceFor"
        Me.uxSigningServiceFor.Size = New System.Drawing.Size(225, 23)
        Me.uxSigningServiceFor.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadLabel3)
        Me.GroupBox1.Controls.Add(Me.uxSigningTime)
        Me.GroupBox1.Controls.Add(Me.uxSigningDate)
        Me.GroupBox1.Controls.Add(Me.RadLabel5)
        Me.GroupBox1.Controls.Add(Me.RadLabel2)
        Me.GroupBox1.Controls.Add(Me.uxsigningAddress)
        Me.GroupBox1.Controls.Add(Me.uxSigningCityState)
        Me.GroupBox1.Controls.Add(Me.uxSigningZip)
        Me.GroupBox1.Controls.Add(Me.RadLabel6)
        Me.GroupBox1.Location = New System.Drawing.Point(262, 34)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(375, 137)
        Me.GroupBox1.TabIndex = 59
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Signing Info"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(340, 29)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(31, 21)
        Me.RadLabel3.TabIndex = 46
        Me.RadLabel3.Text = "EDT"
        '
        'uxSigningTime
        '
        Me.uxSigningTime.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigningTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.uxSigningTime.Location = New System.Drawing.Point(242, 26)
        Me.uxSigningTime.Margin = New System.Windows.Forms.Padding(2)
        Me.uxSigningTime.Name = "uxSigningTime"
        Me.uxSigningTime.Size = New System.Drawing.Size(96, 25)
        Me.uxSigningTime.TabIndex = 2
        '
        'uxSigningDate
        '
        Me.uxSigningDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSigningDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxSigningDate.Location = New System.Drawing.Point(126, 26)
        Me.uxSigningDate.Margin = New System.Windows.Forms.Padding(2)
        Me.uxSigningDate.Name = "uxSigningDate"
        Me.uxSigningDate.Size = New System.Drawing.Size(101, 25)
        Me.uxSigningDate.TabIndex = 1
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(65, 56)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(59, 21)
        Me.RadLabel5.TabIndex = 40
        Me.RadLabel5.Text = "Address:"
        Me.RadLabel5.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(59, 82)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(65, 21)
        Me.RadLabel2.TabIndex = 30
        Me.RadLabel2.Text = "Zip Code:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxsigningAddress
        '
        Me.uxsigningAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxsigningAddress.Location = New System.Drawing.Point(126, 54)
        Me.uxsigningAddress.Name = "uxsigningAddress"
        Me.uxsigningAddress.Size = New System.Drawing.Size(198, 23)
        Me.uxsigningAddress.TabIndex = 3
        '
        'uxSigningCityState
        '
        Me.uxSigningCityState.Enabled = False
        Me.uxSigningCityState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSigningCityState.Location = New System.Drawing.Point(126, 106)
        Me.uxSigningCityState.Name = "uxSigningCityState"
        Me.uxSigningCityState.Size = New System.Drawing.Size(198, 23)
        Me.uxSigningCityState.TabIndex = 5
        '
        'uxSigningZip
        '
        Me.uxSigningZip.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSigningZip.Location = New System.Drawing.Point(126, 80)
        Me.uxSigningZip.Name = "uxSigningZip"
        Me.uxSigningZip.Size = New System.Drawing.Size(88, 23)
        Me.uxSigningZip.TabIndex = 4
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(7, 27)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(123, 21)
        Me.RadLabel6.TabIndex = 41
        Me.RadLabel6.Text = "Signing Date/Time:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.RadScrollablePanel1)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Documents sent with this order"
        Me.RadGroupBox1.Location = New System.Drawing.Point(9, 332)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(2, 15, 2, 2)
        Me.RadGroupBox1.Size = New System.Drawing.Size(243, 132)
        Me.RadGroupBox1.TabIndex = 60
        Me.RadGroupBox1.Text = "Documents sent with this order"
        '
        'RadScrollablePanel1
        '
        Me.RadScrollablePanel1.Location = New System.Drawing.Point(4, 17)
        Me.RadScrollablePanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.RadScrollablePanel1.Name = "RadScrollablePanel1"
        '
        'RadScrollablePanel1.PanelContainer
        '
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxDocsSent)
        Me.RadScrollablePanel1.PanelContainer.Margin = New System.Windows.Forms.Padding(2)
        Me.RadScrollablePanel1.PanelContainer.Size = New System.Drawing.Size(234, 113)
        Me.RadScrollablePanel1.Size = New System.Drawing.Size(236, 115)
        Me.RadScrollablePanel1.TabIndex = 11
        Me.RadScrollablePanel1.TabStop = False
        '
        'uxDocsSent
        '
        Me.uxDocsSent.AutoScroll = True
        Me.uxDocsSent.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDocsSent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDocsSent.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsSent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDocsSent.Name = "uxDocsSent"
        Me.uxDocsSent.Size = New System.Drawing.Size(78, 21)
        Me.uxDocsSent.TabIndex = 9
        Me.uxDocsSent.Text = "uxDocsSent"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'NotaryLoopUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 474)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.uxSigningServiceFor)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.UxDocsDeliveredBy)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.RadButton2)
        Me.Controls.Add(Me.uxUploadDocuments)
        Me.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.Controls.Add(Me.UxNotes)
        Me.Controls.Add(Me.RadLabel8)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.RadLabel9)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "NotaryLoopUpdate"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notary Loop Update"
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UxNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddress, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UxDocsDeliveredBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningServiceFor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxsigningAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningCityState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSigningZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadScrollablePanel1.PanelContainer.ResumeLayout(False)
        Me.RadScrollablePanel1.PanelContainer.PerformLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.ResumeLayout(False)
        CType(Me.uxDocsSent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadButton2 As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUploadDocuments As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents UxNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxAddress As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents UxDocsDeliveredBy As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxSigningServiceFor As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxsigningAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSigningCityState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSigningZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSigningTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents uxSigningDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadScrollablePanel1 As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxDocsSent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
