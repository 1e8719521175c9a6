<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WFGCplJackets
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
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor3 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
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
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxRefreshOrders = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxGetCplJacket = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCPLRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCplGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCplClausesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCplAddressLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplLetterTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplAttorneyDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplStateDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplAgencyDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUseCplName = New Telerik.WinControls.UI.RadCheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxJacketGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxJacketPropertyTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketCodesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketCodesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketLetterTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketClausesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketStateDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketAgencyDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCplGroupBox.SuspendLayout()
        CType(Me.uxCplClausesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplLetterTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplAttorneyDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplStateDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplAgencyDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxJacketGroupBox.SuspendLayout()
        CType(Me.uxJacketPropertyTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketCodesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketCodesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketLetterTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketClausesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketStateDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketAgencyDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 3)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(267, 195)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 71
        Me.PictureBox1.TabStop = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 602)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(735, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 72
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
        'uxRefreshOrders
        '
        Me.uxRefreshOrders.AutoSize = True
        Me.uxRefreshOrders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRefreshOrders.Image = Global.welteTix.My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(553, 209)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 74
        Me.uxRefreshOrders.TabStop = False
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Global.welteTix.My.Resources.Resources.Refresh32
        CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = Global.welteTix.My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(516, 209)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 75
        Me.btnCredentials.TabStop = False
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = Global.welteTix.My.Resources.Resources.credentials32
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.GetChildAt(0).GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxGetCplJacket
        '
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(590, 209)
        Me.uxGetCplJacket.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGetCplJacket.Name = "uxGetCplJacket"
        Me.uxGetCplJacket.Size = New System.Drawing.Size(140, 34)
        Me.uxGetCplJacket.TabIndex = 73
        Me.uxGetCplJacket.Text = "Get CPL"
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 418)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(733, 181)
        Me.RadGroupBox4.TabIndex = 76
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
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(8, 21)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        '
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
        SortDescriptor2.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        '
        '
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(717, 151)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 239)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(733, 180)
        Me.RadGroupBox3.TabIndex = 77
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
        Me.uxOrdersGridView.Location = New System.Drawing.Point(8, 21)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        '
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PolicyNumber"
        GridViewTextBoxColumn4.HeaderText = "Policy Number"
        GridViewTextBoxColumn4.Name = "PolicyNumber"
        GridViewTextBoxColumn4.Width = 246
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
        GridViewTextBoxColumn5.Width = 117
        GridViewTextBoxColumn6.FieldName = "CPLorJacket"
        GridViewTextBoxColumn6.HeaderText = "Order Type"
        GridViewTextBoxColumn6.MaxWidth = 110
        GridViewTextBoxColumn6.MinWidth = 110
        GridViewTextBoxColumn6.Name = "OrderType"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 110
        GridViewCommandColumn3.DefaultText = "Void"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.IsVisible = False
        GridViewCommandColumn3.Name = "Void"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 93
        GridViewCommandColumn4.DefaultText = "Revise"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.IsVisible = False
        GridViewCommandColumn4.Name = "Revise"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 70
        GridViewCommandColumn5.DefaultText = "Resubmit"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "Resubmit"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 85
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Image = Global.welteTix.My.Resources.Resources.xml
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "xml"
        GridViewTextBoxColumn7.FieldName = "policyType"
        GridViewTextBoxColumn7.HeaderText = "Type"
        GridViewTextBoxColumn7.Name = "policyType"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn7.Width = 80
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewDateTimeColumn2, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5, GridViewCommandColumn6, GridViewTextBoxColumn7})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor3.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor3})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        '
        '
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(717, 151)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'uxJacketsRadioButton
        '
        Me.uxJacketsRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(478, -2)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(84, 30)
        Me.uxJacketsRadioButton.TabIndex = 79
        Me.uxJacketsRadioButton.Text = "Jackets"
        '
        'uxCPLRadioButton
        '
        Me.uxCPLRadioButton.BackColor = System.Drawing.Color.Transparent
        Me.uxCPLRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!)
        Me.uxCPLRadioButton.Location = New System.Drawing.Point(391, -2)
        Me.uxCPLRadioButton.Name = "uxCPLRadioButton"
        Me.uxCPLRadioButton.Size = New System.Drawing.Size(55, 30)
        Me.uxCPLRadioButton.TabIndex = 78
        Me.uxCPLRadioButton.Text = "CPL"
        '
        'uxCplGroupBox
        '
        Me.uxCplGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxCplGroupBox.Controls.Add(Me.uxCplClausesDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplAddressLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplLetterTypes)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel3)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplAttorneyDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel2)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplStateDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel16)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplAgencyDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.RadLabel15)
        Me.uxCplGroupBox.Controls.Add(Me.uxUseCplName)
        Me.uxCplGroupBox.HeaderText = ""
        Me.uxCplGroupBox.Location = New System.Drawing.Point(272, 24)
        Me.uxCplGroupBox.Name = "uxCplGroupBox"
        Me.uxCplGroupBox.Size = New System.Drawing.Size(461, 179)
        Me.uxCplGroupBox.TabIndex = 80
        '
        'uxCplClausesDropDown
        '
        Me.uxCplClausesDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplClausesDropDown.AutoScroll = True
        Me.uxCplClausesDropDown.DropDownSizingMode = Telerik.WinControls.UI.SizingMode.UpDownAndRightBottom
        Me.uxCplClausesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplClausesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplClausesDropDown.Location = New System.Drawing.Point(65, 105)
        Me.uxCplClausesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplClausesDropDown.Name = "uxCplClausesDropDown"
        Me.uxCplClausesDropDown.Size = New System.Drawing.Size(384, 23)
        Me.uxCplClausesDropDown.TabIndex = 46
        '
        'uxCplAddressLabel
        '
        Me.uxCplAddressLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplAddressLabel.Location = New System.Drawing.Point(206, 127)
        Me.uxCplAddressLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplAddressLabel.Name = "uxCplAddressLabel"
        Me.uxCplAddressLabel.Size = New System.Drawing.Size(110, 19)
        Me.uxCplAddressLabel.TabIndex = 82
        Me.uxCplAddressLabel.Text = "uxCplAddressLabel"
        Me.uxCplAddressLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxCplLetterTypes
        '
        Me.uxCplLetterTypes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplLetterTypes.AutoScroll = True
        Me.uxCplLetterTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplLetterTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplLetterTypes.Location = New System.Drawing.Point(65, 55)
        Me.uxCplLetterTypes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplLetterTypes.Name = "uxCplLetterTypes"
        Me.uxCplLetterTypes.Size = New System.Drawing.Size(384, 23)
        Me.uxCplLetterTypes.TabIndex = 50
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(15, 56)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(51, 21)
        Me.RadLabel3.TabIndex = 49
        Me.RadLabel3.Text = "Letters:"
        '
        'uxCplAttorneyDropDown
        '
        Me.uxCplAttorneyDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplAttorneyDropDown.AutoScroll = True
        Me.uxCplAttorneyDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplAttorneyDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplAttorneyDropDown.Location = New System.Drawing.Point(65, 80)
        Me.uxCplAttorneyDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplAttorneyDropDown.Name = "uxCplAttorneyDropDown"
        Me.uxCplAttorneyDropDown.Size = New System.Drawing.Size(384, 23)
        Me.uxCplAttorneyDropDown.TabIndex = 48
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(5, 81)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel1.TabIndex = 47
        Me.RadLabel1.Text = "Attorney:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(11, 107)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel2.TabIndex = 45
        Me.RadLabel2.Text = "Clauses:"
        '
        'uxCplStateDropDown
        '
        Me.uxCplStateDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplStateDropDown.AutoScroll = True
        Me.uxCplStateDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplStateDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplStateDropDown.Location = New System.Drawing.Point(65, 30)
        Me.uxCplStateDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplStateDropDown.Name = "uxCplStateDropDown"
        Me.uxCplStateDropDown.Size = New System.Drawing.Size(384, 23)
        Me.uxCplStateDropDown.TabIndex = 44
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(25, 31)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel16.TabIndex = 43
        Me.RadLabel16.Text = "State:"
        '
        'uxCplAgencyDropDown
        '
        Me.uxCplAgencyDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplAgencyDropDown.AutoScroll = True
        Me.uxCplAgencyDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplAgencyDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplAgencyDropDown.Location = New System.Drawing.Point(65, 5)
        Me.uxCplAgencyDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplAgencyDropDown.Name = "uxCplAgencyDropDown"
        Me.uxCplAgencyDropDown.Size = New System.Drawing.Size(384, 23)
        Me.uxCplAgencyDropDown.TabIndex = 42
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(12, 7)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel15.TabIndex = 41
        Me.RadLabel15.Text = "Agency:"
        '
        'uxUseCplName
        '
        Me.uxUseCplName.BackColor = System.Drawing.Color.Transparent
        Me.uxUseCplName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUseCplName.Location = New System.Drawing.Point(19, 140)
        Me.uxUseCplName.Name = "uxUseCplName"
        Me.uxUseCplName.Size = New System.Drawing.Size(164, 21)
        Me.uxUseCplName.TabIndex = 81
        Me.uxUseCplName.Text = "Use CPL Lender Address"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxJacketGroupBox
        '
        Me.uxJacketGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketPropertyTypesDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel10)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketCodesDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketCodesLabel)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketLetterTypes)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel4)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketClausesDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel6)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketStateDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel7)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketAgencyDropDown)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel8)
        Me.uxJacketGroupBox.HeaderText = ""
        Me.uxJacketGroupBox.Location = New System.Drawing.Point(272, 24)
        Me.uxJacketGroupBox.Name = "uxJacketGroupBox"
        Me.uxJacketGroupBox.Size = New System.Drawing.Size(461, 179)
        Me.uxJacketGroupBox.TabIndex = 81
        '
        'uxJacketPropertyTypesDropDown
        '
        Me.uxJacketPropertyTypesDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketPropertyTypesDropDown.AutoScroll = True
        Me.uxJacketPropertyTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketPropertyTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketPropertyTypesDropDown.Location = New System.Drawing.Point(95, 106)
        Me.uxJacketPropertyTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketPropertyTypesDropDown.Name = "uxJacketPropertyTypesDropDown"
        Me.uxJacketPropertyTypesDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketPropertyTypesDropDown.TabIndex = 54
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(2, 107)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel10.TabIndex = 53
        Me.RadLabel10.Text = "Property Type:"
        '
        'uxJacketCodesDropDown
        '
        Me.uxJacketCodesDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketCodesDropDown.AutoScroll = True
        Me.uxJacketCodesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketCodesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketCodesDropDown.Location = New System.Drawing.Point(95, 131)
        Me.uxJacketCodesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketCodesDropDown.Name = "uxJacketCodesDropDown"
        Me.uxJacketCodesDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketCodesDropDown.TabIndex = 52
        '
        'uxJacketCodesLabel
        '
        Me.uxJacketCodesLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketCodesLabel.Location = New System.Drawing.Point(22, 132)
        Me.uxJacketCodesLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketCodesLabel.Name = "uxJacketCodesLabel"
        Me.uxJacketCodesLabel.Size = New System.Drawing.Size(75, 21)
        Me.uxJacketCodesLabel.TabIndex = 51
        Me.uxJacketCodesLabel.Text = "Stat Codes:"
        '
        'uxJacketLetterTypes
        '
        Me.uxJacketLetterTypes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketLetterTypes.AutoScroll = True
        Me.uxJacketLetterTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketLetterTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketLetterTypes.Location = New System.Drawing.Point(95, 56)
        Me.uxJacketLetterTypes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketLetterTypes.Name = "uxJacketLetterTypes"
        Me.uxJacketLetterTypes.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketLetterTypes.TabIndex = 50
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(17, 56)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel4.TabIndex = 49
        Me.RadLabel4.Text = "Jacket Type:"
        '
        'uxJacketClausesDropDown
        '
        Me.uxJacketClausesDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketClausesDropDown.AutoScroll = True
        Me.uxJacketClausesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketClausesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketClausesDropDown.Location = New System.Drawing.Point(95, 81)
        Me.uxJacketClausesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketClausesDropDown.Name = "uxJacketClausesDropDown"
        Me.uxJacketClausesDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketClausesDropDown.TabIndex = 46
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(41, 82)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel6.TabIndex = 45
        Me.RadLabel6.Text = "Clauses:"
        '
        'uxJacketStateDropDown
        '
        Me.uxJacketStateDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketStateDropDown.AutoScroll = True
        Me.uxJacketStateDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketStateDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketStateDropDown.Location = New System.Drawing.Point(95, 31)
        Me.uxJacketStateDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketStateDropDown.Name = "uxJacketStateDropDown"
        Me.uxJacketStateDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketStateDropDown.TabIndex = 44
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(54, 31)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel7.TabIndex = 43
        Me.RadLabel7.Text = "State:"
        '
        'uxJacketAgencyDropDown
        '
        Me.uxJacketAgencyDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketAgencyDropDown.AutoScroll = True
        Me.uxJacketAgencyDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketAgencyDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketAgencyDropDown.Location = New System.Drawing.Point(95, 6)
        Me.uxJacketAgencyDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketAgencyDropDown.Name = "uxJacketAgencyDropDown"
        Me.uxJacketAgencyDropDown.Size = New System.Drawing.Size(354, 23)
        Me.uxJacketAgencyDropDown.TabIndex = 42
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(41, 7)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel8.TabIndex = 41
        Me.RadLabel8.Text = "Agency:"
        '
        'WFGCplJackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(735, 631)
        Me.Controls.Add(Me.uxRefreshOrders)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.uxGetCplJacket)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxCplGroupBox)
        Me.Controls.Add(Me.uxJacketGroupBox)
        Me.Controls.Add(Me.uxCPLRadioButton)
        Me.Controls.Add(Me.uxJacketsRadioButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "WFGCplJackets"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CPL / Jackets (WFG)"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCPLRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCplGroupBox.ResumeLayout(False)
        Me.uxCplGroupBox.PerformLayout()
        CType(Me.uxCplClausesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplLetterTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplAttorneyDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplStateDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplAgencyDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxJacketGroupBox.ResumeLayout(False)
        Me.uxJacketGroupBox.PerformLayout()
        CType(Me.uxJacketPropertyTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketCodesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketCodesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketLetterTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketClausesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketStateDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketAgencyDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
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
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxGetCplJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxJacketsRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCPLRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCplGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCplStateDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplAgencyDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplAttorneyDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplClausesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplLetterTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUseCplName As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents uxJacketGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxJacketPropertyTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketCodesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxJacketCodesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketLetterTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketClausesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketStateDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketAgencyDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplAddressLabel As Telerik.WinControls.UI.RadLabel
End Class
