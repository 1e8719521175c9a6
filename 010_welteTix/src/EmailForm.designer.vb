Partial Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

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
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EmailForm))
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem10 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem11 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem12 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem13 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem14 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem15 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem16 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Me.uxAttachments = New Telerik.WinControls.UI.RadListView()
        Me.uxSubject = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxCcAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxBccAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxToAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.uxAttachmentsCountLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachmentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxSubjectLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCcAddressButton = New Telerik.WinControls.UI.RadButton()
        Me.uxBccAddressButton = New Telerik.WinControls.UI.RadButton()
        Me.uxToAddressButton = New Telerik.WinControls.UI.RadButton()
        Me.uxEmail = New TXTextControl.TextControl()
        Me.TxSpellChecker1 = New TXTextControl.Proofing.TXSpellChecker()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.uxToAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxCcAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxBccAddressPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxSubjectPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxAttachmentsPanel = New Telerik.WinControls.UI.RadPanel()
        Me.ckSecure = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.btnTemplate = New Telerik.WinControls.UI.RadButton()
        Me.uxConfigurationButton = New Telerik.WinControls.UI.RadButtonElement()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSmtpLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxReadReceiptCheckbox = New Telerik.WinControls.UI.RadCheckBoxElement()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxViewLog = New Telerik.WinControls.UI.RadButtonElement()
        Me.uxSendEmailButton = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.CommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.FormattingRow = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.FontNameDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.FontSizeDropDown = New Telerik.WinControls.UI.CommandBarDropDownList()
        Me.FontLargerButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.FontSmallerButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.BoldToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.ItalicToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.UnderlineToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.StrikeThruToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontBackColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.AlignLeftToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignCenterToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignRightToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignJustifyToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.ImageButton = New Telerik.WinControls.UI.CommandBarButton()
        CType(Me.uxAttachments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCcAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBccAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachmentsCountLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachmentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubjectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCcAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBccAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToAddressButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.uxToAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxToAddressPanel.SuspendLayout()
        CType(Me.uxCcAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCcAddressPanel.SuspendLayout()
        CType(Me.uxBccAddressPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBccAddressPanel.SuspendLayout()
        CType(Me.uxSubjectPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSubjectPanel.SuspendLayout()
        CType(Me.uxAttachmentsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAttachmentsPanel.SuspendLayout()
        CType(Me.ckSecure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadStatusStrip1.SuspendLayout()
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSendEmailButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAttachments
        '
        Me.uxAttachments.AllowDrop = True
        Me.uxAttachments.AutoScroll = True
        Me.uxAttachments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxAttachments.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachments.FullRowSelect = False
        Me.uxAttachments.ItemSize = New System.Drawing.Size(16, 16)
        Me.uxAttachments.Location = New System.Drawing.Point(0, 0)
        Me.uxAttachments.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachments.MultiSelect = True
        Me.uxAttachments.Name = "uxAttachments"
        Me.uxAttachments.Padding = New System.Windows.Forms.Padding(1)
        Me.uxAttachments.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxAttachments.Size = New System.Drawing.Size(749, 25)
        Me.uxAttachments.TabIndex = 12
        Me.uxAttachments.TabStop = False
        Me.uxAttachments.ViewType = Telerik.WinControls.UI.ListViewType.IconsView
        '
        'uxSubject
        '
        Me.uxSubject.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxSubject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubject.IsReadOnlyCaretVisible = True
        Me.uxSubject.Location = New System.Drawing.Point(0, 0)
        Me.uxSubject.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubject.Name = "uxSubject"
        Me.uxSubject.Size = New System.Drawing.Size(749, 23)
        Me.uxSubject.TabIndex = 8
        '
        'uxCcAddress
        '
        Me.uxCcAddress.AutoSize = True
        Me.uxCcAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCcAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxCcAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCcAddress.MinimumSize = New System.Drawing.Size(748, 0)
        Me.uxCcAddress.Multiline = True
        Me.uxCcAddress.Name = "uxCcAddress"
        Me.uxCcAddress.RootElement.MinSize = New System.Drawing.Size(748, 0)
        Me.uxCcAddress.Size = New System.Drawing.Size(748, 24)
        Me.uxCcAddress.TabIndex = 5
        '
        'uxBccAddress
        '
        Me.uxBccAddress.AutoSize = True
        Me.uxBccAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBccAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxBccAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBccAddress.MinimumSize = New System.Drawing.Size(748, 0)
        Me.uxBccAddress.Multiline = True
        Me.uxBccAddress.Name = "uxBccAddress"
        Me.uxBccAddress.RootElement.MinSize = New System.Drawing.Size(748, 0)
        Me.uxBccAddress.Size = New System.Drawing.Size(748, 24)
        Me.uxBccAddress.TabIndex = 5
        '
        'uxToAddress
        '
        Me.uxToAddress.AutoSize = True
        Me.uxToAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToAddress.Location = New System.Drawing.Point(0, 0)
        Me.uxToAddress.Margin = New System.Windows.Forms.Padding(1)
        Me.uxToAddress.MaxDropDownItemCount = 10
        Me.uxToAddress.MinimumSize = New System.Drawing.Size(748, 0)
        Me.uxToAddress.Multiline = True
        Me.uxToAddress.Name = "uxToAddress"
        Me.uxToAddress.RootElement.MinSize = New System.Drawing.Size(748, 0)
        Me.uxToAddress.Size = New System.Drawing.Size(748, 24)
        Me.uxToAddress.TabIndex = 2
        '
        'uxAttachmentsCountLabel
        '
        Me.uxAttachmentsCountLabel.AutoSize = False
        Me.uxAttachmentsCountLabel.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxAttachmentsCountLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachmentsCountLabel.Location = New System.Drawing.Point(47, 106)
        Me.uxAttachmentsCountLabel.Name = "uxAttachmentsCountLabel"
        Me.uxAttachmentsCountLabel.Size = New System.Drawing.Size(25, 22)
        Me.uxAttachmentsCountLabel.TabIndex = 9
        Me.uxAttachmentsCountLabel.Text = "Count"
        '
        'uxAttachmentsButton
        '
        Me.uxAttachmentsButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAttachmentsButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachmentsButton.Location = New System.Drawing.Point(75, 103)
        Me.uxAttachmentsButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxAttachmentsButton.Name = "uxAttachmentsButton"
        Me.uxAttachmentsButton.Size = New System.Drawing.Size(100, 24)
        Me.uxAttachmentsButton.TabIndex = 10
        Me.uxAttachmentsButton.TabStop = False
        Me.uxAttachmentsButton.Text = "Attachments"
        '
        'uxSubjectLabel
        '
        Me.uxSubjectLabel.AutoSize = False
        Me.uxSubjectLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSubjectLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubjectLabel.Location = New System.Drawing.Point(75, 78)
        Me.uxSubjectLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxSubjectLabel.Name = "uxSubjectLabel"
        Me.uxSubjectLabel.Size = New System.Drawing.Size(100, 21)
        Me.uxSubjectLabel.TabIndex = 6
        Me.uxSubjectLabel.Text = "Subject:"
        Me.uxSubjectLabel.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        '
        'uxCcAddressButton
        '
        Me.uxCcAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCcAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCcAddressButton.Location = New System.Drawing.Point(75, 26)
        Me.uxCcAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCcAddressButton.Name = "uxCcAddressButton"
        Me.uxCcAddressButton.Size = New System.Drawing.Size(100, 24)
        Me.uxCcAddressButton.TabIndex = 3
        Me.uxCcAddressButton.TabStop = False
        Me.uxCcAddressButton.Text = "Cc ..."
        '
        'uxBccAddressButton
        '
        Me.uxBccAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBccAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBccAddressButton.Location = New System.Drawing.Point(75, 52)
        Me.uxBccAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxBccAddressButton.Name = "uxBccAddressButton"
        Me.uxBccAddressButton.Size = New System.Drawing.Size(100, 24)
        Me.uxBccAddressButton.TabIndex = 3
        Me.uxBccAddressButton.TabStop = False
        Me.uxBccAddressButton.Text = "Bcc ..."
        '
        'uxToAddressButton
        '
        Me.uxToAddressButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxToAddressButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToAddressButton.Location = New System.Drawing.Point(75, 0)
        Me.uxToAddressButton.Margin = New System.Windows.Forms.Padding(0)
        Me.uxToAddressButton.Name = "uxToAddressButton"
        Me.uxToAddressButton.Size = New System.Drawing.Size(100, 24)
        Me.uxToAddressButton.TabIndex = 0
        Me.uxToAddressButton.TabStop = False
        Me.uxToAddressButton.Text = "To ..."
        '
        'uxEmail
        '
        Me.uxEmail.BorderStyle = TXTextControl.BorderStyle.None
        Me.uxEmail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEmail.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.uxEmail.IsHyphenationEnabled = True
        Me.uxEmail.IsSpellCheckingEnabled = True
        Me.uxEmail.Location = New System.Drawing.Point(0, 161)
        Me.uxEmail.Margin = New System.Windows.Forms.Padding(3, 5, 3, 3)
        Me.uxEmail.Name = "uxEmail"
        Me.uxEmail.Padding = New System.Windows.Forms.Padding(5)
        Me.uxEmail.PageMargins.Bottom = 50.0R
        Me.uxEmail.PageMargins.Left = 50.0R
        Me.uxEmail.PageMargins.Right = 50.0R
        Me.uxEmail.PageMargins.Top = 50.0R
        Me.uxEmail.Size = New System.Drawing.Size(926, 412)
        Me.uxEmail.SpellChecker = Me.TxSpellChecker1
        Me.uxEmail.TabIndex = 13
        Me.uxEmail.UserNames = Nothing
        Me.uxEmail.ViewMode = TXTextControl.ViewMode.PageView
        '
        'TxSpellChecker1
        '
        Me.TxSpellChecker1.DetectableLanguageScopes = New System.Globalization.CultureInfo() {New System.Globalization.CultureInfo("ar"), New System.Globalization.CultureInfo("de"), New System.Globalization.CultureInfo("en"), New System.Globalization.CultureInfo("es"), New System.Globalization.CultureInfo("fr"), New System.Globalization.CultureInfo("pt"), New System.Globalization.CultureInfo("ru")}
        '
        'RadGridView1
        '
        Me.RadGridView1.Location = New System.Drawing.Point(634, 31)
        '
        'RadGridView1
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        Me.RadGridView1.MasterTemplate.AllowDeleteRow = False
        Me.RadGridView1.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 25
        GridViewTextBoxColumn1.FieldName = "Email"
        GridViewTextBoxColumn1.HeaderText = "Email"
        GridViewTextBoxColumn1.Name = "Email"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 200
        GridViewTextBoxColumn2.FieldName = "Name"
        GridViewTextBoxColumn2.HeaderText = "Contact"
        GridViewTextBoxColumn2.Name = "Name"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 200
        GridViewTextBoxColumn3.FieldName = "Company"
        GridViewTextBoxColumn3.HeaderText = "Company"
        GridViewTextBoxColumn3.Name = "Company"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 250
        GridViewTextBoxColumn4.FieldName = "NameAndEmail"
        GridViewTextBoxColumn4.HeaderText = ""
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "NameAndEmail"
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.RadGridView1.MasterTemplate.EnableGrouping = False
        Me.RadGridView1.MasterTemplate.ShowRowHeaderColumn = False
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(711, 216)
        Me.RadGridView1.TabIndex = 1
        Me.RadGridView1.Visible = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.Controls.Add(Me.uxToAddressButton, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.uxToAddressPanel, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.uxCcAddressButton, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.uxCcAddressPanel, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.uxBccAddressButton, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.uxBccAddressPanel, 2, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.uxSubjectPanel, 2, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.uxAttachmentsButton, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.uxAttachmentsPanel, 2, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.uxSubjectLabel, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.uxAttachmentsCountLabel, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.ckSecure, 0, 3)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(926, 131)
        Me.TableLayoutPanel1.TabIndex = 48
        '
        'uxToAddressPanel
        '
        Me.uxToAddressPanel.AutoSize = True
        Me.uxToAddressPanel.Controls.Add(Me.uxToAddress)
        Me.uxToAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxToAddressPanel.Location = New System.Drawing.Point(176, 1)
        Me.uxToAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxToAddressPanel.Name = "uxToAddressPanel"
        Me.uxToAddressPanel.Size = New System.Drawing.Size(749, 24)
        Me.uxToAddressPanel.TabIndex = 1
        '
        'uxCcAddressPanel
        '
        Me.uxCcAddressPanel.AutoSize = True
        Me.uxCcAddressPanel.Controls.Add(Me.uxCcAddress)
        Me.uxCcAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCcAddressPanel.Location = New System.Drawing.Point(176, 27)
        Me.uxCcAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCcAddressPanel.Name = "uxCcAddressPanel"
        Me.uxCcAddressPanel.Size = New System.Drawing.Size(749, 24)
        Me.uxCcAddressPanel.TabIndex = 4
        '
        'uxBccAddressPanel
        '
        Me.uxBccAddressPanel.AutoSize = True
        Me.uxBccAddressPanel.Controls.Add(Me.uxBccAddress)
        Me.uxBccAddressPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBccAddressPanel.Location = New System.Drawing.Point(176, 53)
        Me.uxBccAddressPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBccAddressPanel.Name = "uxBccAddressPanel"
        Me.uxBccAddressPanel.Size = New System.Drawing.Size(749, 24)
        Me.uxBccAddressPanel.TabIndex = 4
        '
        'uxSubjectPanel
        '
        Me.uxSubjectPanel.AutoSize = True
        Me.uxSubjectPanel.Controls.Add(Me.uxSubject)
        Me.uxSubjectPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSubjectPanel.Location = New System.Drawing.Point(176, 79)
        Me.uxSubjectPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubjectPanel.Name = "uxSubjectPanel"
        Me.uxSubjectPanel.Size = New System.Drawing.Size(749, 23)
        Me.uxSubjectPanel.TabIndex = 7
        '
        'uxAttachmentsPanel
        '
        Me.uxAttachmentsPanel.AutoSize = True
        Me.uxAttachmentsPanel.Controls.Add(Me.uxAttachments)
        Me.uxAttachmentsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAttachmentsPanel.Location = New System.Drawing.Point(176, 104)
        Me.uxAttachmentsPanel.Margin = New System.Windows.Forms.Padding(1, 1, 1, 2)
        Me.uxAttachmentsPanel.Name = "uxAttachmentsPanel"
        Me.uxAttachmentsPanel.Size = New System.Drawing.Size(749, 25)
        Me.uxAttachmentsPanel.TabIndex = 11
        '
        'ckSecure
        '
        Me.ckSecure.Location = New System.Drawing.Point(3, 81)
        Me.ckSecure.Name = "ckSecure"
        Me.ckSecure.Size = New System.Drawing.Size(54, 18)
        Me.ckSecure.TabIndex = 12
        Me.ckSecure.Text = "Secure"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Controls.Add(Me.btnTemplate)
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxConfigurationButton, Me.CommandBarSeparator4, Me.uxSmtpLabel, Me.CommandBarSeparator1, Me.uxUserLabel, Me.CommandBarSeparator2, Me.uxReadReceiptCheckbox, Me.CommandBarSeparator3, Me.uxViewLog})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 573)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(926, 26)
        Me.RadStatusStrip1.TabIndex = 57
        '
        'btnTemplate
        '
        Me.btnTemplate.Location = New System.Drawing.Point(787, 2)
        Me.btnTemplate.Name = "btnTemplate"
        Me.btnTemplate.Size = New System.Drawing.Size(110, 24)
        Me.btnTemplate.TabIndex = 0
        Me.btnTemplate.Text = "Template"
        '
        'uxConfigurationButton
        '
        Me.uxConfigurationButton.Image = CType(resources.GetObject("uxConfigurationButton.Image"), System.Drawing.Image)
        Me.uxConfigurationButton.Name = "uxConfigurationButton"
        Me.RadStatusStrip1.SetSpring(Me.uxConfigurationButton, False)
        Me.uxConfigurationButton.Text = ""
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator4, False)
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxSmtpLabel
        '
        Me.uxSmtpLabel.Name = "uxSmtpLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxSmtpLabel, False)
        Me.uxSmtpLabel.Text = "uxSmtpLabel"
        Me.uxSmtpLabel.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "uxUserLabel"
        Me.uxUserLabel.TextWrap = True
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxReadReceiptCheckbox
        '
        Me.uxReadReceiptCheckbox.Checked = False
        Me.uxReadReceiptCheckbox.Name = "uxReadReceiptCheckbox"
        Me.uxReadReceiptCheckbox.ReadOnly = False
        Me.RadStatusStrip1.SetSpring(Me.uxReadReceiptCheckbox, False)
        Me.uxReadReceiptCheckbox.Text = "Read Receipt"
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator3, False)
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxViewLog
        '
        Me.uxViewLog.Name = "uxViewLog"
        Me.RadStatusStrip1.SetSpring(Me.uxViewLog, False)
        Me.uxViewLog.Text = "View Email Log"
        '
        'uxSendEmailButton
        '
        Me.uxSendEmailButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSendEmailButton.Image = CType(resources.GetObject("uxSendEmailButton.Image"), System.Drawing.Image)
        Me.uxSendEmailButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxSendEmailButton.Location = New System.Drawing.Point(4, 2)
        Me.uxSendEmailButton.Name = "uxSendEmailButton"
        Me.uxSendEmailButton.Size = New System.Drawing.Size(67, 73)
        Me.uxSendEmailButton.TabIndex = 9
        Me.uxSendEmailButton.TabStop = False
        Me.uxSendEmailButton.Text = "Send"
        Me.uxSendEmailButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'CommandBar
        '
        Me.CommandBar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.CommandBar.Location = New System.Drawing.Point(0, 131)
        Me.CommandBar.Name = "CommandBar"
        '
        'CommandBar.RootElement
        '
        Me.CommandBar.RootElement.ControlBounds = New System.Drawing.Rectangle(0, 131, 25, 25)
        Me.CommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.FormattingRow})
        Me.CommandBar.Size = New System.Drawing.Size(926, 30)
        Me.CommandBar.TabIndex = 12
        Me.CommandBar.TabStop = False
        '
        'FormattingRow
        '
        Me.FormattingRow.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FormattingRow.MinSize = New System.Drawing.Size(25, 25)
        Me.FormattingRow.Name = "FormattingRow"
        Me.FormattingRow.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement2})
        Me.FormattingRow.Text = ""
        Me.FormattingRow.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FormattingRow.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.Alignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.CommandBarStripElement2.AutoToolTip = True
        Me.CommandBarStripElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement2"
        '
        '
        '
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.FontNameDropDown, Me.FontSizeDropDown, Me.FontLargerButton, Me.FontSmallerButton, Me.CommandBarSeparator17, Me.BoldToggleButton, Me.ItalicToggleButton, Me.UnderlineToggleButton, Me.StrikeThruToggleButton, Me.CommandBarSeparator5, Me.FontColorDialogButton, Me.CommandBarSeparator19, Me.FontBackColorDialogButton, Me.CommandBarSeparator6, Me.AlignLeftToggleButton, Me.AlignCenterToggleButton, Me.AlignRightToggleButton, Me.AlignJustifyToggleButton, Me.CommandBarSeparator7, Me.ImageButton})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement2"
        '
        '
        '
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.UseCompatibleTextRendering = False
        CType(Me.CommandBarStripElement2.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        CType(Me.CommandBarStripElement2.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'FontNameDropDown
        '
        Me.FontNameDropDown.Alignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.FontNameDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FontNameDropDown.AutoSize = False
        Me.FontNameDropDown.Bounds = New System.Drawing.Rectangle(0, 0, 180, 22)
        Me.FontNameDropDown.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontNameDropDown.DisplayName = "CommandBarDropDownList1"
        Me.FontNameDropDown.DropDownAnimationEnabled = True
        Me.FontNameDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontNameDropDown.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FontNameDropDown.MinSize = New System.Drawing.Size(120, 22)
        Me.FontNameDropDown.Name = "FontNameDropDown"
        Me.FontNameDropDown.Text = "Font Names"
        Me.FontNameDropDown.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontNameDropDown.UseCompatibleTextRendering = False
        '
        'FontSizeDropDown
        '
        Me.FontSizeDropDown.AccessibleDescription = "Font Sizes"
        Me.FontSizeDropDown.AccessibleName = "Font Sizes"
        Me.FontSizeDropDown.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.FontSizeDropDown.AutoSize = False
        Me.FontSizeDropDown.Bounds = New System.Drawing.Rectangle(0, 0, 50, 22)
        Me.FontSizeDropDown.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSizeDropDown.DisplayName = "CommandBarDropDownList1"
        Me.FontSizeDropDown.DropDownAnimationEnabled = True
        Me.FontSizeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.FontSizeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        RadListDataItem1.Text = "8"
        RadListDataItem2.Text = "9"
        RadListDataItem3.Text = "10"
        RadListDataItem4.Text = "11"
        RadListDataItem5.Text = "12"
        RadListDataItem6.Text = "14"
        RadListDataItem7.Text = "16"
        RadListDataItem8.Text = "18"
        RadListDataItem9.Text = "20"
        RadListDataItem10.Text = "22"
        RadListDataItem11.Text = "24"
        RadListDataItem12.Text = "26"
        RadListDataItem13.Text = "28"
        RadListDataItem14.Text = "36"
        RadListDataItem15.Text = "48"
        RadListDataItem16.Text = "72"
        Me.FontSizeDropDown.Items.Add(RadListDataItem1)
        Me.FontSizeDropDown.Items.Add(RadListDataItem2)
        Me.FontSizeDropDown.Items.Add(RadListDataItem3)
        Me.FontSizeDropDown.Items.Add(RadListDataItem4)
        Me.FontSizeDropDown.Items.Add(RadListDataItem5)
        Me.FontSizeDropDown.Items.Add(RadListDataItem6)
        Me.FontSizeDropDown.Items.Add(RadListDataItem7)
        Me.FontSizeDropDown.Items.Add(RadListDataItem8)
        Me.FontSizeDropDown.Items.Add(RadListDataItem9)
        Me.FontSizeDropDown.Items.Add(RadListDataItem10)
        Me.FontSizeDropDown.Items.Add(RadListDataItem11)
        Me.FontSizeDropDown.Items.Add(RadListDataItem12)
        Me.FontSizeDropDown.Items.Add(RadListDataItem13)
        Me.FontSizeDropDown.Items.Add(RadListDataItem14)
        Me.FontSizeDropDown.Items.Add(RadListDataItem15)
        Me.FontSizeDropDown.Items.Add(RadListDataItem16)
        Me.FontSizeDropDown.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.FontSizeDropDown.MinSize = New System.Drawing.Size(50, 22)
        Me.FontSizeDropDown.Name = "FontSizeDropDown"
        Me.FontSizeDropDown.Text = ""
        Me.FontSizeDropDown.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSizeDropDown.UseCompatibleTextRendering = False
        '
        'FontLargerButton
        '
        Me.FontLargerButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontLargerButton.DisplayName = "CommandBarButton2"
        Me.FontLargerButton.Image = My.Resources.Resources.font_increasesize16
        Me.FontLargerButton.Name = "FontLargerButton"
        Me.FontLargerButton.Text = "Font Dialog"
        Me.FontLargerButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontLargerButton.UseCompatibleTextRendering = False
        '
        'FontSmallerButton
        '
        Me.FontSmallerButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSmallerButton.DisplayName = "CommandBarButton1"
        Me.FontSmallerButton.Image = My.Resources.Resources.font_decreasesize16
        Me.FontSmallerButton.Name = "FontSmallerButton"
        Me.FontSmallerButton.Text = "CommandBarButton1"
        Me.FontSmallerButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSmallerButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.AccessibleDescription = "CommandBarSeparator17"
        Me.CommandBarSeparator17.AccessibleName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator17.UseCompatibleTextRendering = False
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'BoldToggleButton
        '
        Me.BoldToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.BoldToggleButton.DisplayName = "CommandBarToggleButton2"
        Me.BoldToggleButton.Image = My.Resources.Resources.bold161
        Me.BoldToggleButton.Name = "BoldToggleButton"
        Me.BoldToggleButton.Text = "Bold"
        Me.BoldToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.BoldToggleButton.UseCompatibleTextRendering = False
        '
        'ItalicToggleButton
        '
        Me.ItalicToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.DisplayName = "CommandBarToggleButton2"
        Me.ItalicToggleButton.Image = My.Resources.Resources.italic161
        Me.ItalicToggleButton.Name = "ItalicToggleButton"
        Me.ItalicToggleButton.Text = "Italic"
        Me.ItalicToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.UseCompatibleTextRendering = False
        '
        'UnderlineToggleButton
        '
        Me.UnderlineToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.UnderlineToggleButton.Image = My.Resources.Resources.underline161
        Me.UnderlineToggleButton.Name = "UnderlineToggleButton"
        Me.UnderlineToggleButton.Text = "CommandBarToggleButton1"
        Me.UnderlineToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.UseCompatibleTextRendering = False
        '
        'StrikeThruToggleButton
        '
        Me.StrikeThruToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.StrikeThruToggleButton.Image = My.Resources.Resources.Strikethrough2222
        Me.StrikeThruToggleButton.Name = "StrikeThruToggleButton"
        Me.StrikeThruToggleButton.Text = "Strikethru"
        Me.StrikeThruToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator5.UseCompatibleTextRendering = False
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'FontColorDialogButton
        '
        Me.FontColorDialogButton.AccessibleDescription = "Font Color Dialog"
        Me.FontColorDialogButton.AccessibleName = "Font Color Dialog"
        Me.FontColorDialogButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(170, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.FontColorDialogButton.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(38, Byte), Integer), CType(CType(17, Byte), Integer), CType(CType(17, Byte), Integer))
        Me.FontColorDialogButton.BackColor3 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(37, Byte), Integer), CType(CType(37, Byte), Integer))
        Me.FontColorDialogButton.BackColor4 = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(84, Byte), Integer), CType(CType(25, Byte), Integer), CType(CType(25, Byte), Integer))
        Me.FontColorDialogButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontColorDialogButton.DisplayName = "CommandBarButton2"
        Me.FontColorDialogButton.DrawBackgroundImage = True
        Me.FontColorDialogButton.DrawBorder = True
        Me.FontColorDialogButton.DrawFill = True
        Me.FontColorDialogButton.DrawImage = True
        Me.FontColorDialogButton.DrawText = False
        Me.FontColorDialogButton.EnableElementShadow = False
        Me.FontColorDialogButton.EnableImageTransparency = True
        Me.FontColorDialogButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontColorDialogButton.Image = My.Resources.Resources.fontcolor161
        Me.FontColorDialogButton.ImageOpacity = CType(1.0R, Double)
        Me.FontColorDialogButton.ImageTransparentColor = System.Drawing.Color.White
        Me.FontColorDialogButton.Name = "FontColorDialogButton"
        Me.FontColorDialogButton.ShouldPaint = True
        Me.FontColorDialogButton.Text = "Font Color"
        Me.FontColorDialogButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FontColorDialogButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontColorDialogButton.UseCompatibleTextRendering = False
        Me.FontColorDialogButton.UseDefaultDisabledPaint = True
        Me.FontColorDialogButton.UseSystemSkin = Telerik.WinControls.UseSystemSkinMode.System
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.AccessibleDescription = "CommandBarSeparator19"
        Me.CommandBarSeparator19.AccessibleName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator19.UseCompatibleTextRendering = False
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'FontBackColorDialogButton
        '
        Me.FontBackColorDialogButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontBackColorDialogButton.DisplayName = "CommandBarButton1"
        Me.FontBackColorDialogButton.DrawText = False
        Me.FontBackColorDialogButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FontBackColorDialogButton.Image = My.Resources.Resources.highlight161
        Me.FontBackColorDialogButton.Name = "FontBackColorDialogButton"
        Me.FontBackColorDialogButton.Text = "Back Color"
        Me.FontBackColorDialogButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FontBackColorDialogButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontBackColorDialogButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator6.UseCompatibleTextRendering = False
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'AlignLeftToggleButton
        '
        Me.AlignLeftToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignLeftToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignLeftToggleButton.Image = CType(resources.GetObject("AlignLeftToggleButton.Image"), System.Drawing.Image)
        Me.AlignLeftToggleButton.Name = "AlignLeftToggleButton"
        Me.AlignLeftToggleButton.Text = "Align Left"
        Me.AlignLeftToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignLeftToggleButton.UseCompatibleTextRendering = False
        '
        'AlignCenterToggleButton
        '
        Me.AlignCenterToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignCenterToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignCenterToggleButton.Image = CType(resources.GetObject("AlignCenterToggleButton.Image"), System.Drawing.Image)
        Me.AlignCenterToggleButton.Name = "AlignCenterToggleButton"
        Me.AlignCenterToggleButton.Text = "Align Center"
        Me.AlignCenterToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignCenterToggleButton.UseCompatibleTextRendering = False
        '
        'AlignRightToggleButton
        '
        Me.AlignRightToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignRightToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignRightToggleButton.Image = CType(resources.GetObject("AlignRightToggleButton.Image"), System.Drawing.Image)
        Me.AlignRightToggleButton.Name = "AlignRightToggleButton"
        Me.AlignRightToggleButton.Text = "Align Right"
        Me.AlignRightToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignRightToggleButton.UseCompatibleTextRendering = False
        '
        'AlignJustifyToggleButton
        '
        Me.AlignJustifyToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignJustifyToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.AlignJustifyToggleButton.Image = CType(resources.GetObject("AlignJustifyToggleButton.Image"), System.Drawing.Image)
        Me.AlignJustifyToggleButton.Name = "AlignJustifyToggleButton"
        Me.AlignJustifyToggleButton.Text = "Align Justify"
        Me.AlignJustifyToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.AlignJustifyToggleButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator7.UseCompatibleTextRendering = False
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'ImageButton
        '
        Me.ImageButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ImageButton.DisplayName = "CommandBarButton1"
        Me.ImageButton.Image = My.Resources.Resources.InsertImage1
        Me.ImageButton.Name = "ImageButton"
        Me.ImageButton.Text = "CommandBarButton1"
        Me.ImageButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ImageButton.UseCompatibleTextRendering = False
        '
        'EmailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(926, 599)
        Me.Controls.Add(Me.RadGridView1)
        Me.Controls.Add(Me.uxEmail)
        Me.Controls.Add(Me.CommandBar)
        Me.Controls.Add(Me.uxSendEmailButton)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MinimizeBox = False
        Me.Name = "EmailForm"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Email"
        CType(Me.uxAttachments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCcAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBccAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachmentsCountLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachmentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubjectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCcAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBccAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToAddressButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.uxToAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxToAddressPanel.ResumeLayout(False)
        Me.uxToAddressPanel.PerformLayout()
        CType(Me.uxCcAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCcAddressPanel.ResumeLayout(False)
        Me.uxCcAddressPanel.PerformLayout()
        CType(Me.uxBccAddressPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBccAddressPanel.ResumeLayout(False)
        Me.uxBccAddressPanel.PerformLayout()
        CType(Me.uxSubjectPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSubjectPanel.ResumeLayout(False)
        CType(Me.uxAttachmentsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAttachmentsPanel.ResumeLayout(False)
        CType(Me.ckSecure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadStatusStrip1.ResumeLayout(False)
        CType(Me.btnTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSendEmailButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
