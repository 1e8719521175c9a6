<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CplJacketsTRGC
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
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CplJacketsTRGC))
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCplRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.uxGetCplJacket = New Telerik.WinControls.UI.RadButton()
        Me.uxDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.s = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxIssuingAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxCPLAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInvestorCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCplTemplates = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInvestorUseCPL = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxCplDefaults = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxJacketTemplates = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGroupBox.SuspendLayout()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxIssuingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCplPanel.SuspendLayout()
        CType(Me.uxCPLAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplDefaults, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxJacketPanel.SuspendLayout()
        CType(Me.uxJacketTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxJacketsRadioButton
        '
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(488, 3)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(84, 30)
        Me.uxJacketsRadioButton.TabIndex = 65
        Me.uxJacketsRadioButton.TabStop = False
        Me.uxJacketsRadioButton.Text = "Jackets"
        '
        'uxCplRadioButton
        '
        Me.uxCplRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplRadioButton.Location = New System.Drawing.Point(372, 3)
        Me.uxCplRadioButton.Name = "uxCplRadioButton"
        Me.uxCplRadioButton.Size = New System.Drawing.Size(81, 30)
        Me.uxCplRadioButton.TabIndex = 64
        Me.uxCplRadioButton.TabStop = False
        Me.uxCplRadioButton.Text = "Letters"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(5, 6)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(733, 180)
        Me.RadGroupBox3.TabIndex = 21
        Me.RadGroupBox3.Text = "Orders"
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
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "PolicyNumber"
        GridViewTextBoxColumn1.HeaderText = "Policy Number"
        GridViewTextBoxColumn1.Name = "PolicyNumber"
        GridViewTextBoxColumn1.Width = 246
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
        GridViewTextBoxColumn2.Width = 117
        GridViewTextBoxColumn3.FieldName = "CPLorJacket"
        GridViewTextBoxColumn3.HeaderText = "Order Type"
        GridViewTextBoxColumn3.MaxWidth = 110
        GridViewTextBoxColumn3.MinWidth = 110
        GridViewTextBoxColumn3.Name = "OrderType"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 110
        GridViewTextBoxColumn4.FieldName = "status"
        GridViewTextBoxColumn4.HeaderText = "Status"
        GridViewTextBoxColumn4.Name = "Status"
        GridViewCommandColumn1.DefaultText = "Void"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Void"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 93
        GridViewCommandColumn2.DefaultText = "Update"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Update"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 70
        GridViewCommandColumn3.DefaultText = "Resubmit"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.IsVisible = False
        GridViewCommandColumn3.Name = "Resubmit"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 85
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Image = Global.welteTix.My.Resources.Resources.xml
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "xml"
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewCommandColumn1, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(723, 156)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 63
        Me.PictureBox1.TabStop = False
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = CType(resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(531, 178)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 66
        Me.btnCredentials.TabStop = False
        '
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = CType(resources.GetObject("uxRefreshOrders.Image"), System.Drawing.Image)
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(568, 178)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 67
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxGetCplJacket
        '
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(609, 178)
        Me.uxGetCplJacket.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetCplJacket.Name = "uxGetCplJacket"
        Me.uxGetCplJacket.Size = New System.Drawing.Size(135, 34)
        Me.uxGetCplJacket.TabIndex = 68
        Me.uxGetCplJacket.Text = "Get Cpl"
        '
        'uxDocumentsGroupBox
        '
        Me.uxDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox4)
        Me.uxDocumentsGroupBox.Controls.Add(Me.RadGroupBox3)
        Me.uxDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGroupBox.HeaderText = ""
        Me.uxDocumentsGroupBox.Location = New System.Drawing.Point(3, 219)
        Me.uxDocumentsGroupBox.Name = "uxDocumentsGroupBox"
        Me.uxDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.uxDocumentsGroupBox.Size = New System.Drawing.Size(743, 386)
        Me.uxDocumentsGroupBox.TabIndex = 69
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(5, 185)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(733, 202)
        Me.RadGroupBox4.TabIndex = 18
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Cursor = System.Windows.Forms.Cursors.Default
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "DocumentName"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.Name = "DocumentName"
        GridViewTextBoxColumn5.Width = 210
        GridViewDateTimeColumn2.FieldName = "ModifiedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Saved Date"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "ModifiedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn6.FieldName = "DocType"
        GridViewTextBoxColumn6.HeaderText = "Document Type"
        GridViewTextBoxColumn6.MaxWidth = 120
        GridViewTextBoxColumn6.MinWidth = 120
        GridViewTextBoxColumn6.Name = "DocType"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 120
        GridViewTextBoxColumn7.FieldName = "FileSize"
        GridViewTextBoxColumn7.HeaderText = "Size"
        GridViewTextBoxColumn7.MaxWidth = 80
        GridViewTextBoxColumn7.MinWidth = 80
        GridViewTextBoxColumn7.Name = "Size"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.Width = 80
        GridViewCommandColumn5.AllowResize = False
        GridViewCommandColumn5.DefaultText = "View"
        GridViewCommandColumn5.EnableExpressionEditor = False
        GridViewCommandColumn5.HeaderText = String.Empty
        GridViewCommandColumn5.Name = "View"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        GridViewCommandColumn6.AllowResize = False
        GridViewCommandColumn6.DefaultText = "Save"
        GridViewCommandColumn6.EnableExpressionEditor = False
        GridViewCommandColumn6.HeaderText = String.Empty
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "Save"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn5, GridViewDateTimeColumn2, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn5, GridViewCommandColumn6})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(723, 177)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.s, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 611)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(752, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 70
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
        's
        '
        Me.s.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s.Name = "s"
        Me.RadStatusStrip1.SetSpring(Me.s, False)
        Me.s.Text = "Docs In Cloud:"
        Me.s.TextWrap = True
        Me.s.UseCompatibleTextRendering = False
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
        'uxIssuingAgent
        '
        Me.uxIssuingAgent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxIssuingAgent.AutoScroll = True
        Me.uxIssuingAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxIssuingAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxIssuingAgent.Location = New System.Drawing.Point(96, 4)
        Me.uxIssuingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxIssuingAgent.Name = "uxIssuingAgent"
        Me.uxIssuingAgent.Size = New System.Drawing.Size(393, 27)
        Me.uxIssuingAgent.TabIndex = 72
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(5, 8)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel13.TabIndex = 71
        Me.RadLabel13.Text = "Issuing Agent:"
        '
        'uxCplPanel
        '
        Me.uxCplPanel.AutoSize = True
        Me.uxCplPanel.Controls.Add(Me.uxCPLAgent)
        Me.uxCplPanel.Controls.Add(Me.RadLabel5)
        Me.uxCplPanel.Controls.Add(Me.uxInvestorCPLAddress)
        Me.uxCplPanel.Controls.Add(Me.uxCplTemplates)
        Me.uxCplPanel.Controls.Add(Me.uxInvestorUseCPL)
        Me.uxCplPanel.Controls.Add(Me.uxCplDefaults)
        Me.uxCplPanel.Controls.Add(Me.RadLabel2)
        Me.uxCplPanel.Controls.Add(Me.RadLabel1)
        Me.uxCplPanel.Location = New System.Drawing.Point(256, 38)
        Me.uxCplPanel.Name = "uxCplPanel"
        Me.uxCplPanel.Size = New System.Drawing.Size(488, 126)
        Me.uxCplPanel.TabIndex = 73
        '
        'uxCPLAgent
        '
        Me.uxCPLAgent.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCPLAgent.AutoScroll = True
        Me.uxCPLAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCPLAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCPLAgent.Location = New System.Drawing.Point(99, 7)
        Me.uxCPLAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCPLAgent.Name = "uxCPLAgent"
        Me.uxCPLAgent.Size = New System.Drawing.Size(389, 27)
        Me.uxCPLAgent.TabIndex = 78
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(10, 9)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel5.TabIndex = 77
        Me.RadLabel5.Text = "Issuing Agent:"
        '
        'uxInvestorCPLAddress
        '
        Me.uxInvestorCPLAddress.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxInvestorCPLAddress.Location = New System.Drawing.Point(127, 92)
        Me.uxInvestorCPLAddress.Multiline = True
        Me.uxInvestorCPLAddress.Name = "uxInvestorCPLAddress"
        Me.uxInvestorCPLAddress.RootElement.StretchVertically = True
        Me.uxInvestorCPLAddress.Size = New System.Drawing.Size(361, 34)
        Me.uxInvestorCPLAddress.TabIndex = 76
        '
        'uxCplTemplates
        '
        Me.uxCplTemplates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplTemplates.AutoScroll = True
        Me.uxCplTemplates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplTemplates.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplTemplates.Location = New System.Drawing.Point(98, 64)
        Me.uxCplTemplates.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplTemplates.Name = "uxCplTemplates"
        Me.uxCplTemplates.Size = New System.Drawing.Size(389, 27)
        Me.uxCplTemplates.TabIndex = 76
        '
        'uxInvestorUseCPL
        '
        Me.uxInvestorUseCPL.BackColor = System.Drawing.Color.Transparent
        Me.uxInvestorUseCPL.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxInvestorUseCPL.Location = New System.Drawing.Point(4, 98)
        Me.uxInvestorUseCPL.Name = "uxInvestorUseCPL"
        Me.uxInvestorUseCPL.Size = New System.Drawing.Size(120, 21)
        Me.uxInvestorUseCPL.TabIndex = 75
        Me.uxInvestorUseCPL.Text = "Use CPL Address"
        '
        'uxCplDefaults
        '
        Me.uxCplDefaults.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplDefaults.AutoScroll = True
        Me.uxCplDefaults.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplDefaults.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplDefaults.Location = New System.Drawing.Point(98, 35)
        Me.uxCplDefaults.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplDefaults.Name = "uxCplDefaults"
        Me.uxCplDefaults.Size = New System.Drawing.Size(390, 27)
        Me.uxCplDefaults.TabIndex = 74
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(-1, 66)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(99, 21)
        Me.RadLabel2.TabIndex = 75
        Me.RadLabel2.Text = "CPL Templates:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(9, 41)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(86, 21)
        Me.RadLabel1.TabIndex = 73
        Me.RadLabel1.Text = "CPL Defaults:"
        '
        'uxJacketPanel
        '
        Me.uxJacketPanel.AutoSize = True
        Me.uxJacketPanel.Controls.Add(Me.uxIssuingAgent)
        Me.uxJacketPanel.Controls.Add(Me.RadLabel13)
        Me.uxJacketPanel.Controls.Add(Me.uxJacketTemplates)
        Me.uxJacketPanel.Controls.Add(Me.RadLabel4)
        Me.uxJacketPanel.Location = New System.Drawing.Point(255, 42)
        Me.uxJacketPanel.Name = "uxJacketPanel"
        Me.uxJacketPanel.Size = New System.Drawing.Size(489, 59)
        Me.uxJacketPanel.TabIndex = 74
        '
        'uxJacketTemplates
        '
        Me.uxJacketTemplates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketTemplates.AutoScroll = True
        Me.uxJacketTemplates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketTemplates.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketTemplates.Location = New System.Drawing.Point(95, 32)
        Me.uxJacketTemplates.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketTemplates.Name = "uxJacketTemplates"
        Me.uxJacketTemplates.Size = New System.Drawing.Size(393, 27)
        Me.uxJacketTemplates.TabIndex = 74
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(11, 32)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel4.TabIndex = 73
        Me.RadLabel4.Text = "Jacket Type:"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.BackColor = System.Drawing.Color.White
        Me.RadWaitingBar1.Location = New System.Drawing.Point(458, 44)
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
        Me.RadWaitingBar1.Size = New System.Drawing.Size(70, 70)
        Me.RadWaitingBar1.TabIndex = 75
        Me.RadWaitingBar1.Text = "RadWaitingBar1"
        Me.RadWaitingBar1.Visible = False
        Me.RadWaitingBar1.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.RadWaitingBar1.WaitingSpeed = 50
        Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'CplJacketsTRGC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(752, 640)
        Me.Controls.Add(Me.uxJacketPanel)
        Me.Controls.Add(Me.RadWaitingBar1)
        Me.Controls.Add(Me.uxJacketsRadioButton)
        Me.Controls.Add(Me.uxCplRadioButton)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.uxRefreshOrders)
        Me.Controls.Add(Me.uxCplPanel)
        Me.Controls.Add(Me.uxGetCplJacket)
        Me.Controls.Add(Me.uxDocumentsGroupBox)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CplJacketsTRGC"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cpl / Jackets (TRGC)"
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGroupBox.ResumeLayout(False)
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxIssuingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCplPanel.ResumeLayout(False)
        Me.uxCplPanel.PerformLayout()
        CType(Me.uxCPLAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvestorUseCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplDefaults, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxJacketPanel.ResumeLayout(False)
        Me.uxJacketPanel.PerformLayout()
        CType(Me.uxJacketTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxJacketsRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCplRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxGetCplJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents s As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxIssuingAgent As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxCplTemplates As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCplDefaults As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxJacketTemplates As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxInvestorCPLAddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxInvestorUseCPL As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxCPLAgent As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
End Class
