Partial Class AmTrustCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn6 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor9 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn7 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn10 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn11 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn12 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn13 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor10 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn4 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn5 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewCheckBoxColumn6 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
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
        Me.uxCplAddressLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCplLetterTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLetterTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLenderRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxTransactionTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTransactionTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPropertyTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUseCplName = New Telerik.WinControls.UI.RadCheckBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxJacketGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxJacketLenders = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSimultaneous = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxJacketOwnersPolicyRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketOwnersPolicyRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketLoanPolicyRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketLoanPolicyRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketTransactionTypeRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketTransactionTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketPropertyTypeRadDropDownList = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxJacketPropertyTypeRadLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAdditionalFieldsRadGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.uxJacketEndorsementsRadGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxJacketEndorsementsRadLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGetCplJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCPLRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCplGroupBox.SuspendLayout()
        CType(Me.uxCplAddressLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCplLetterTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLetterTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxJacketGroupBox.SuspendLayout()
        CType(Me.uxJacketLenders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSimultaneous, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketOwnersPolicyRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketOwnersPolicyRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketLoanPolicyRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketLoanPolicyRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketTransactionTypeRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketPropertyTypeRadDropDownList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalFieldsRadGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAdditionalFieldsRadGroupBox.SuspendLayout()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 629)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1163, 29)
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
        Me.uxRefreshOrders.Image = My.Resources.Resources.Refresh32
        Me.uxRefreshOrders.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxRefreshOrders.Location = New System.Drawing.Point(556, 220)
        Me.uxRefreshOrders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxRefreshOrders.Name = "uxRefreshOrders"
        Me.uxRefreshOrders.Size = New System.Drawing.Size(34, 34)
        Me.uxRefreshOrders.TabIndex = 74
        Me.uxRefreshOrders.TabStop = False
        CType(CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement), Telerik.WinControls.UI.RadButtonItem).Image = My.Resources.Resources.Refresh32
        CType(CType(Me.uxRefreshOrders.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement), Telerik.WinControls.UI.RadButtonItem).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.uxRefreshOrders.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(518, 220)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 75
        Me.btnCredentials.TabStop = False
        CType(CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement), Telerik.WinControls.UI.RadButtonItem).Image = My.Resources.Resources.credentials32
        CType(CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement), Telerik.WinControls.UI.RadButtonItem).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement), Telerik.WinControls.UI.RadButtonItem).DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxGetCplJacket
        '
        Me.uxGetCplJacket.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxGetCplJacket.Location = New System.Drawing.Point(595, 220)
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
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 428)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(1157, 181)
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
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(8, 21)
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
        GridViewDateTimeColumn6.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn6.HeaderText = "Saved Date"
        GridViewDateTimeColumn6.MaxWidth = 160
        GridViewDateTimeColumn6.MinWidth = 160
        GridViewDateTimeColumn6.Name = "CreatedDateTime"
        GridViewDateTimeColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn6.Width = 160
        GridViewTextBoxColumn7.FieldName = "DocType"
        GridViewTextBoxColumn7.HeaderText = "Document Type"
        GridViewTextBoxColumn7.MaxWidth = 120
        GridViewTextBoxColumn7.MinWidth = 120
        GridViewTextBoxColumn7.Name = "DocType"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn7.Width = 120
        GridViewTextBoxColumn8.FieldName = "FileSize"
        GridViewTextBoxColumn8.HeaderText = "Size"
        GridViewTextBoxColumn8.MaxWidth = 80
        GridViewTextBoxColumn8.MinWidth = 80
        GridViewTextBoxColumn8.Name = "Size"
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn8.Width = 80
        GridViewCommandColumn7.AllowResize = False
        GridViewCommandColumn7.DefaultText = "View"
        GridViewCommandColumn7.EnableExpressionEditor = False
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.Name = "View"
        GridViewCommandColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn7.UseDefaultText = True
        GridViewCommandColumn7.Width = 40
        GridViewCommandColumn8.AllowResize = False
        GridViewCommandColumn8.DefaultText = "Save"
        GridViewCommandColumn8.EnableExpressionEditor = False
        GridViewCommandColumn8.HeaderText = ""
        GridViewCommandColumn8.IsVisible = False
        GridViewCommandColumn8.Name = "Save"
        GridViewCommandColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn8.UseDefaultText = True
        GridViewCommandColumn8.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn5, GridViewDateTimeColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn7, GridViewCommandColumn8})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor9.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor9})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(1144, 151)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxOrdersGridView)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Orders"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 249)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(1157, 180)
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
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.[NoControl]
        Me.uxOrdersGridView.Location = New System.Drawing.Point(8, 21)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn9.EnableExpressionEditor = False
        GridViewTextBoxColumn9.FieldName = "PolicyNumber"
        GridViewTextBoxColumn9.HeaderText = "Policy Number"
        GridViewTextBoxColumn9.Name = "PolicyNumber"
        GridViewTextBoxColumn9.Width = 246
        GridViewDateTimeColumn7.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn7.HeaderText = "Date Created"
        GridViewDateTimeColumn7.MaxWidth = 160
        GridViewDateTimeColumn7.MinWidth = 160
        GridViewDateTimeColumn7.Name = "CreatedDateTime"
        GridViewDateTimeColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn7.Width = 160
        GridViewTextBoxColumn10.FieldName = "CreatedBy"
        GridViewTextBoxColumn10.HeaderText = "Ordered By"
        GridViewTextBoxColumn10.Name = "OrderedBy"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 117
        GridViewTextBoxColumn11.FieldName = "CPLorJacket"
        GridViewTextBoxColumn11.HeaderText = "Order Type"
        GridViewTextBoxColumn11.MaxWidth = 110
        GridViewTextBoxColumn11.MinWidth = 110
        GridViewTextBoxColumn11.Name = "OrderType"
        GridViewTextBoxColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn11.Width = 110
        GridViewCommandColumn10.DefaultText = "Void"
        GridViewCommandColumn10.HeaderText = ""
        GridViewCommandColumn10.Name = "Void"
        GridViewCommandColumn10.UseDefaultText = True
        GridViewCommandColumn10.Width = 93
        GridViewCommandColumn11.DefaultText = "Revise"
        GridViewCommandColumn11.HeaderText = ""
        GridViewCommandColumn11.IsVisible = False
        GridViewCommandColumn11.Name = "Revise"
        GridViewCommandColumn11.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn11.UseDefaultText = True
        GridViewCommandColumn11.Width = 70
        GridViewCommandColumn12.DefaultText = "Resubmit"
        GridViewCommandColumn12.HeaderText = ""
        GridViewCommandColumn12.IsVisible = False
        GridViewCommandColumn12.Name = "Resubmit"
        GridViewCommandColumn12.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn12.UseDefaultText = True
        GridViewCommandColumn12.Width = 85
        GridViewCommandColumn13.HeaderText = ""
        GridViewCommandColumn13.Image = My.Resources.Resources.xml
        GridViewCommandColumn13.IsVisible = False
        GridViewCommandColumn13.Name = "xml"
        GridViewTextBoxColumn12.FieldName = "policyType"
        GridViewTextBoxColumn12.HeaderText = "Type"
        GridViewTextBoxColumn12.Name = "policyType"
        GridViewTextBoxColumn12.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn12.Width = 80
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn9, GridViewDateTimeColumn7, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewCommandColumn10, GridViewCommandColumn11, GridViewCommandColumn12, GridViewCommandColumn13, GridViewTextBoxColumn12})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor10.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor10})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(1144, 151)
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
        Me.uxCplGroupBox.Controls.Add(Me.uxCplAddressLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxCplLetterTypes)
        Me.uxCplGroupBox.Controls.Add(Me.uxLetterTypeRadLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxLenderDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.uxLenderRadLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxTransactionTypeDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.uxTransactionTypeRadLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxPropertyTypeDropDown)
        Me.uxCplGroupBox.Controls.Add(Me.uxPropertyTypeRadLabel)
        Me.uxCplGroupBox.Controls.Add(Me.uxUseCplName)
        Me.uxCplGroupBox.HeaderText = ""
        Me.uxCplGroupBox.Location = New System.Drawing.Point(272, 31)
        Me.uxCplGroupBox.Name = "uxCplGroupBox"
        Me.uxCplGroupBox.Size = New System.Drawing.Size(456, 174)
        Me.uxCplGroupBox.TabIndex = 80
        '
        'uxCplAddressLabel
        '
        Me.uxCplAddressLabel.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplAddressLabel.Location = New System.Drawing.Point(180, 108)
        Me.uxCplAddressLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplAddressLabel.Name = "uxCplAddressLabel"
        Me.uxCplAddressLabel.Size = New System.Drawing.Size(110, 19)
        Me.uxCplAddressLabel.TabIndex = 82
        Me.uxCplAddressLabel.Text = "uxCplAddressLabel"
        Me.uxCplAddressLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxCplAddressLabel.Visible = False
        '
        'uxCplLetterTypes
        '
        Me.uxCplLetterTypes.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxCplLetterTypes.AutoScroll = True
        Me.uxCplLetterTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxCplLetterTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplLetterTypes.Location = New System.Drawing.Point(119, 55)
        Me.uxCplLetterTypes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCplLetterTypes.Name = "uxCplLetterTypes"
        Me.uxCplLetterTypes.Size = New System.Drawing.Size(330, 27)
        Me.uxCplLetterTypes.TabIndex = 50
        '
        'uxLetterTypeRadLabel
        '
        Me.uxLetterTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLetterTypeRadLabel.Location = New System.Drawing.Point(12, 56)
        Me.uxLetterTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLetterTypeRadLabel.Name = "uxLetterTypeRadLabel"
        Me.uxLetterTypeRadLabel.Size = New System.Drawing.Size(78, 21)
        Me.uxLetterTypeRadLabel.TabIndex = 49
        Me.uxLetterTypeRadLabel.Text = "Letter Type:"
        '
        'uxLenderDropDown
        '
        Me.uxLenderDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxLenderDropDown.AutoScroll = True
        Me.uxLenderDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLenderDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLenderDropDown.Location = New System.Drawing.Point(119, 80)
        Me.uxLenderDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderDropDown.Name = "uxLenderDropDown"
        Me.uxLenderDropDown.Size = New System.Drawing.Size(330, 27)
        Me.uxLenderDropDown.TabIndex = 48
        '
        'uxLenderRadLabel
        '
        Me.uxLenderRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLenderRadLabel.Location = New System.Drawing.Point(12, 81)
        Me.uxLenderRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderRadLabel.Name = "uxLenderRadLabel"
        Me.uxLenderRadLabel.Size = New System.Drawing.Size(51, 21)
        Me.uxLenderRadLabel.TabIndex = 47
        Me.uxLenderRadLabel.Text = "Lender:"
        '
        'uxTransactionTypeDropDown
        '
        Me.uxTransactionTypeDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxTransactionTypeDropDown.AutoScroll = True
        Me.uxTransactionTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxTransactionTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTransactionTypeDropDown.Location = New System.Drawing.Point(119, 30)
        Me.uxTransactionTypeDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTransactionTypeDropDown.Name = "uxTransactionTypeDropDown"
        Me.uxTransactionTypeDropDown.Size = New System.Drawing.Size(330, 27)
        Me.uxTransactionTypeDropDown.TabIndex = 44
        '
        'uxTransactionTypeRadLabel
        '
        Me.uxTransactionTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTransactionTypeRadLabel.Location = New System.Drawing.Point(12, 31)
        Me.uxTransactionTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTransactionTypeRadLabel.Name = "uxTransactionTypeRadLabel"
        Me.uxTransactionTypeRadLabel.Size = New System.Drawing.Size(112, 21)
        Me.uxTransactionTypeRadLabel.TabIndex = 43
        Me.uxTransactionTypeRadLabel.Text = "Transaction Type:"
        '
        'uxPropertyTypeDropDown
        '
        Me.uxPropertyTypeDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxPropertyTypeDropDown.AutoScroll = True
        Me.uxPropertyTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxPropertyTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyTypeDropDown.Location = New System.Drawing.Point(119, 5)
        Me.uxPropertyTypeDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypeDropDown.Name = "uxPropertyTypeDropDown"
        Me.uxPropertyTypeDropDown.Size = New System.Drawing.Size(329, 27)
        Me.uxPropertyTypeDropDown.TabIndex = 42
        '
        'uxPropertyTypeRadLabel
        '
        Me.uxPropertyTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPropertyTypeRadLabel.Location = New System.Drawing.Point(12, 7)
        Me.uxPropertyTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyTypeRadLabel.Name = "uxPropertyTypeRadLabel"
        Me.uxPropertyTypeRadLabel.Size = New System.Drawing.Size(95, 21)
        Me.uxPropertyTypeRadLabel.TabIndex = 41
        Me.uxPropertyTypeRadLabel.Text = "Property Type:"
        '
        'uxUseCplName
        '
        Me.uxUseCplName.BackColor = System.Drawing.Color.Transparent
        Me.uxUseCplName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUseCplName.Location = New System.Drawing.Point(12, 108)
        Me.uxUseCplName.Name = "uxUseCplName"
        Me.uxUseCplName.Size = New System.Drawing.Size(164, 21)
        Me.uxUseCplName.TabIndex = 81
        Me.uxUseCplName.Text = "Use CPL Lender Address"
        Me.uxUseCplName.Visible = False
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
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketLenders)
        Me.uxJacketGroupBox.Controls.Add(Me.RadLabel1)
        Me.uxJacketGroupBox.Controls.Add(Me.uxSimultaneous)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketOwnersPolicyRadDropDownList)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketOwnersPolicyRadLabel)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketLoanPolicyRadDropDownList)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketLoanPolicyRadLabel)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketTransactionTypeRadDropDownList)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketTransactionTypeRadLabel)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketPropertyTypeRadDropDownList)
        Me.uxJacketGroupBox.Controls.Add(Me.uxJacketPropertyTypeRadLabel)
        Me.uxJacketGroupBox.HeaderText = ""
        Me.uxJacketGroupBox.Location = New System.Drawing.Point(272, 23)
        Me.uxJacketGroupBox.Name = "uxJacketGroupBox"
        Me.uxJacketGroupBox.Size = New System.Drawing.Size(461, 182)
        Me.uxJacketGroupBox.TabIndex = 81
        '
        'uxJacketLenders
        '
        Me.uxJacketLenders.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketLenders.AutoScroll = True
        Me.uxJacketLenders.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketLenders.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketLenders.Location = New System.Drawing.Point(119, 109)
        Me.uxJacketLenders.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketLenders.Name = "uxJacketLenders"
        Me.uxJacketLenders.Size = New System.Drawing.Size(317, 27)
        Me.uxJacketLenders.TabIndex = 84
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(12, 109)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(54, 21)
        Me.RadLabel1.TabIndex = 83
        Me.RadLabel1.Text = "Lenders"
        '
        'uxSimultaneous
        '
        Me.uxSimultaneous.BackColor = System.Drawing.Color.Transparent
        Me.uxSimultaneous.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSimultaneous.Location = New System.Drawing.Point(335, 146)
        Me.uxSimultaneous.Name = "uxSimultaneous"
        Me.uxSimultaneous.Size = New System.Drawing.Size(101, 21)
        Me.uxSimultaneous.TabIndex = 82
        Me.uxSimultaneous.Text = "Simultaneous"
        '
        'uxJacketOwnersPolicyRadDropDownList
        '
        Me.uxJacketOwnersPolicyRadDropDownList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketOwnersPolicyRadDropDownList.AutoScroll = True
        Me.uxJacketOwnersPolicyRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketOwnersPolicyRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketOwnersPolicyRadDropDownList.Location = New System.Drawing.Point(119, 56)
        Me.uxJacketOwnersPolicyRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketOwnersPolicyRadDropDownList.Name = "uxJacketOwnersPolicyRadDropDownList"
        Me.uxJacketOwnersPolicyRadDropDownList.Size = New System.Drawing.Size(330, 27)
        Me.uxJacketOwnersPolicyRadDropDownList.TabIndex = 58
        '
        'uxJacketOwnersPolicyRadLabel
        '
        Me.uxJacketOwnersPolicyRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketOwnersPolicyRadLabel.Location = New System.Drawing.Point(12, 57)
        Me.uxJacketOwnersPolicyRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketOwnersPolicyRadLabel.Name = "uxJacketOwnersPolicyRadLabel"
        Me.uxJacketOwnersPolicyRadLabel.Size = New System.Drawing.Size(92, 21)
        Me.uxJacketOwnersPolicyRadLabel.TabIndex = 57
        Me.uxJacketOwnersPolicyRadLabel.Text = "Owners Policy"
        '
        'uxJacketLoanPolicyRadDropDownList
        '
        Me.uxJacketLoanPolicyRadDropDownList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketLoanPolicyRadDropDownList.AutoScroll = True
        Me.uxJacketLoanPolicyRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketLoanPolicyRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketLoanPolicyRadDropDownList.Location = New System.Drawing.Point(119, 81)
        Me.uxJacketLoanPolicyRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketLoanPolicyRadDropDownList.Name = "uxJacketLoanPolicyRadDropDownList"
        Me.uxJacketLoanPolicyRadDropDownList.Size = New System.Drawing.Size(330, 27)
        Me.uxJacketLoanPolicyRadDropDownList.TabIndex = 56
        '
        'uxJacketLoanPolicyRadLabel
        '
        Me.uxJacketLoanPolicyRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketLoanPolicyRadLabel.Location = New System.Drawing.Point(12, 82)
        Me.uxJacketLoanPolicyRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketLoanPolicyRadLabel.Name = "uxJacketLoanPolicyRadLabel"
        Me.uxJacketLoanPolicyRadLabel.Size = New System.Drawing.Size(78, 21)
        Me.uxJacketLoanPolicyRadLabel.TabIndex = 55
        Me.uxJacketLoanPolicyRadLabel.Text = "Loan Policy:"
        '
        'uxJacketTransactionTypeRadDropDownList
        '
        Me.uxJacketTransactionTypeRadDropDownList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketTransactionTypeRadDropDownList.AutoScroll = True
        Me.uxJacketTransactionTypeRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketTransactionTypeRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketTransactionTypeRadDropDownList.Location = New System.Drawing.Point(119, 31)
        Me.uxJacketTransactionTypeRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketTransactionTypeRadDropDownList.Name = "uxJacketTransactionTypeRadDropDownList"
        Me.uxJacketTransactionTypeRadDropDownList.Size = New System.Drawing.Size(330, 27)
        Me.uxJacketTransactionTypeRadDropDownList.TabIndex = 54
        '
        'uxJacketTransactionTypeRadLabel
        '
        Me.uxJacketTransactionTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketTransactionTypeRadLabel.Location = New System.Drawing.Point(12, 32)
        Me.uxJacketTransactionTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketTransactionTypeRadLabel.Name = "uxJacketTransactionTypeRadLabel"
        Me.uxJacketTransactionTypeRadLabel.Size = New System.Drawing.Size(112, 21)
        Me.uxJacketTransactionTypeRadLabel.TabIndex = 53
        Me.uxJacketTransactionTypeRadLabel.Text = "Transaction Type:"
        '
        'uxJacketPropertyTypeRadDropDownList
        '
        Me.uxJacketPropertyTypeRadDropDownList.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.uxJacketPropertyTypeRadDropDownList.AutoScroll = True
        Me.uxJacketPropertyTypeRadDropDownList.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketPropertyTypeRadDropDownList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketPropertyTypeRadDropDownList.Location = New System.Drawing.Point(120, 5)
        Me.uxJacketPropertyTypeRadDropDownList.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketPropertyTypeRadDropDownList.Name = "uxJacketPropertyTypeRadDropDownList"
        Me.uxJacketPropertyTypeRadDropDownList.Size = New System.Drawing.Size(329, 27)
        Me.uxJacketPropertyTypeRadDropDownList.TabIndex = 52
        '
        'uxJacketPropertyTypeRadLabel
        '
        Me.uxJacketPropertyTypeRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketPropertyTypeRadLabel.Location = New System.Drawing.Point(12, 8)
        Me.uxJacketPropertyTypeRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketPropertyTypeRadLabel.Name = "uxJacketPropertyTypeRadLabel"
        Me.uxJacketPropertyTypeRadLabel.Size = New System.Drawing.Size(95, 21)
        Me.uxJacketPropertyTypeRadLabel.TabIndex = 51
        Me.uxJacketPropertyTypeRadLabel.Text = "Property Type:"
        '
        'uxAdditionalFieldsRadGroupBox
        '
        Me.uxAdditionalFieldsRadGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAdditionalFieldsRadGroupBox.Controls.Add(Me.WebBrowser1)
        Me.uxAdditionalFieldsRadGroupBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalFieldsRadGroupBox.HeaderText = "Additional Fields"
        Me.uxAdditionalFieldsRadGroupBox.Location = New System.Drawing.Point(742, 15)
        Me.uxAdditionalFieldsRadGroupBox.Name = "uxAdditionalFieldsRadGroupBox"
        Me.uxAdditionalFieldsRadGroupBox.Size = New System.Drawing.Size(417, 230)
        Me.uxAdditionalFieldsRadGroupBox.TabIndex = 82
        Me.uxAdditionalFieldsRadGroupBox.Text = "Additional Fields"
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(5, 21)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(406, 204)
        Me.WebBrowser1.TabIndex = 87
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.AutoSizeRows = True
        Me.uxJacketEndorsementsRadGridView.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxJacketEndorsementsRadGridView.Location = New System.Drawing.Point(739, 46)
        '
        'uxJacketEndorsementsRadGridView
        '
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowCellContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AllowRowHeaderContextMenu = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn4.HeaderText = ""
        GridViewCheckBoxColumn4.Name = "colSelected"
        GridViewCheckBoxColumn4.Width = 25
        GridViewTextBoxColumn13.FieldName = "Name"
        GridViewTextBoxColumn13.HeaderText = "Name"
        GridViewTextBoxColumn13.MinWidth = 25
        GridViewTextBoxColumn13.Name = "Name"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.Width = 160
        GridViewCheckBoxColumn5.FieldName = "CanApplyToOwner"
        GridViewCheckBoxColumn5.HeaderText = "Apply To Owners"
        GridViewCheckBoxColumn5.MinWidth = 10
        GridViewCheckBoxColumn5.Name = "CanApplytoOwner"
        GridViewCheckBoxColumn5.ReadOnly = True
        GridViewCheckBoxColumn5.Width = 114
        GridViewCheckBoxColumn6.FieldName = "CanApplyToLoan"
        GridViewCheckBoxColumn6.HeaderText = "Apply To Loan"
        GridViewCheckBoxColumn6.Name = "CanApplyToLoan"
        GridViewCheckBoxColumn6.ReadOnly = True
        GridViewCheckBoxColumn6.Width = 99
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn4, GridViewTextBoxColumn13, GridViewCheckBoxColumn5, GridViewCheckBoxColumn6})
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableGrouping = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.EnableSorting = False
        Me.uxJacketEndorsementsRadGridView.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.uxJacketEndorsementsRadGridView.Name = "uxJacketEndorsementsRadGridView"
        Me.uxJacketEndorsementsRadGridView.NewRowEnterKeyMode = Telerik.WinControls.UI.RadGridViewNewRowEnterKeyMode.None
        Me.uxJacketEndorsementsRadGridView.Size = New System.Drawing.Size(416, 198)
        Me.uxJacketEndorsementsRadGridView.TabIndex = 83
        '
        'uxJacketEndorsementsRadLabel
        '
        Me.uxJacketEndorsementsRadLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketEndorsementsRadLabel.Location = New System.Drawing.Point(739, 24)
        Me.uxJacketEndorsementsRadLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketEndorsementsRadLabel.Name = "uxJacketEndorsementsRadLabel"
        Me.uxJacketEndorsementsRadLabel.Size = New System.Drawing.Size(96, 21)
        Me.uxJacketEndorsementsRadLabel.TabIndex = 84
        Me.uxJacketEndorsementsRadLabel.Text = "Endorsements:"
        '
        'AmTrustCplJackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1163, 658)
        Me.Controls.Add(Me.uxJacketEndorsementsRadLabel)
        Me.Controls.Add(Me.uxJacketGroupBox)
        Me.Controls.Add(Me.uxJacketEndorsementsRadGridView)
        Me.Controls.Add(Me.uxAdditionalFieldsRadGroupBox)
        Me.Controls.Add(Me.uxRefreshOrders)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.uxGetCplJacket)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.uxCPLRadioButton)
        Me.Controls.Add(Me.uxJacketsRadioButton)
        Me.Controls.Add(Me.uxCplGroupBox)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AmTrustCplJackets"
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
        CType(Me.uxCplAddressLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCplLetterTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLetterTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUseCplName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxJacketGroupBox.ResumeLayout(False)
        Me.uxJacketGroupBox.PerformLayout()
        CType(Me.uxJacketLenders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSimultaneous, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketOwnersPolicyRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketOwnersPolicyRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketLoanPolicyRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketLoanPolicyRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketTransactionTypeRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketTransactionTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketPropertyTypeRadDropDownList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketPropertyTypeRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalFieldsRadGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAdditionalFieldsRadGroupBox.ResumeLayout(False)
        CType(Me.uxJacketEndorsementsRadGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketEndorsementsRadLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
