<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SpeedTextTemplate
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SpeedTextTemplate))
        Me.uxTemplates = New Telerik.WinControls.UI.RadGridView()
        Me.rdwbLoadTemplate = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.btnNew = New Telerik.WinControls.UI.RadButton()
        Me.btnUpdate = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtTemplateName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadDropDownButton1 = New Telerik.WinControls.UI.RadDropDownButton()
        Me.mnuPropAddress = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuMarketingRep = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuClosingDate = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuCloseTime = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnufileNum = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnusettlementOfficer = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnusettlementOffEmail = New Telerik.WinControls.UI.RadMenuItem()
        Me.nuListingBroker = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuSellingBroker = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuPreparedBy = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEmail = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuBuyer = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuSeller = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuBuyerSellerLink = New Telerik.WinControls.UI.RadMenuItem()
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
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.FontBackColorDialogButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.AlignLeftToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignCenterToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignRightToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.AlignJustifyToggleButton = New Telerik.WinControls.UI.CommandBarToggleButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.ImageButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.txtMessage = New TXTextControl.TextControl()
        Me.ckClientTemplate = New Telerik.WinControls.UI.RadCheckBox()
        Me.btnUp = New Telerik.WinControls.UI.RadButton()
        Me.btnDown = New Telerik.WinControls.UI.RadButton()
        Me.btnUpdateOrder = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTemplates.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTemplates.SuspendLayout()
        CType(Me.rdwbLoadTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadDropDownButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckClientTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnUpdateOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTemplates
        '
        Me.uxTemplates.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxTemplates.Controls.Add(Me.rdwbLoadTemplate)
        Me.uxTemplates.Location = New System.Drawing.Point(12, 41)
        '
        '
        '
        Me.uxTemplates.MasterTemplate.AllowAddNewRow = False
        Me.uxTemplates.MasterTemplate.AllowEditRow = False
        Me.uxTemplates.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "TemplateName"
        GridViewTextBoxColumn1.HeaderText = "Template Name"
        GridViewTextBoxColumn1.Name = "template Name"
        GridViewTextBoxColumn1.Width = 265
        GridViewTextBoxColumn2.FieldName = "templateText"
        GridViewTextBoxColumn2.HeaderText = "Message"
        GridViewTextBoxColumn2.Name = "Message"
        GridViewTextBoxColumn2.Width = 697
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.delete
        GridViewCommandColumn1.Name = "column1"
        GridViewCommandColumn1.Width = 20
        GridViewTextBoxColumn3.FieldName = "MessageTemplateID"
        GridViewTextBoxColumn3.HeaderText = "column2"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "column2"
        GridViewTextBoxColumn3.Width = 48
        Me.uxTemplates.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewCommandColumn1, GridViewTextBoxColumn3})
        Me.uxTemplates.MasterTemplate.EnableGrouping = False
        Me.uxTemplates.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTemplates.Name = "uxTemplates"
        Me.uxTemplates.Size = New System.Drawing.Size(1001, 245)
        Me.uxTemplates.TabIndex = 0
        '
        'rdwbLoadTemplate
        '
        Me.rdwbLoadTemplate.BackColor = System.Drawing.Color.White
        Me.rdwbLoadTemplate.Location = New System.Drawing.Point(471, 93)
        Me.rdwbLoadTemplate.Name = "rdwbLoadTemplate"
        Me.rdwbLoadTemplate.Size = New System.Drawing.Size(70, 70)
        Me.rdwbLoadTemplate.TabIndex = 1
        Me.rdwbLoadTemplate.Text = "RadWaitingBar1"
        Me.rdwbLoadTemplate.Visible = False
        Me.rdwbLoadTemplate.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.rdwbLoadTemplate.WaitingSpeed = 50
        Me.rdwbLoadTemplate.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'btnAdd
        '
        Me.btnAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnAdd.Location = New System.Drawing.Point(807, 312)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(105, 31)
        Me.btnAdd.TabIndex = 5
        Me.btnAdd.Text = "Add"
        Me.btnAdd.Visible = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnClose.Location = New System.Drawing.Point(918, 311)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(97, 30)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnNew.Location = New System.Drawing.Point(748, 15)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(105, 31)
        Me.btnNew.TabIndex = 7
        Me.btnNew.Text = "New"
        '
        'btnUpdate
        '
        Me.btnUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdate.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnUpdate.Location = New System.Drawing.Point(687, 311)
        Me.btnUpdate.Name = "btnUpdate"
        Me.btnUpdate.Size = New System.Drawing.Size(105, 31)
        Me.btnUpdate.TabIndex = 8
        Me.btnUpdate.Text = "Update"
        '
        'RadLabel2
        '
        Me.RadLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(5, 18)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(109, 22)
        Me.RadLabel2.TabIndex = 9
        Me.RadLabel2.Text = "Template Name:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(42, 75)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(68, 22)
        Me.RadLabel3.TabIndex = 10
        Me.RadLabel3.Text = "Template:"
        '
        'txtTemplateName
        '
        Me.txtTemplateName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTemplateName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtTemplateName.Location = New System.Drawing.Point(116, 22)
        Me.txtTemplateName.MaxLength = 100
        Me.txtTemplateName.Name = "txtTemplateName"
        Me.txtTemplateName.Size = New System.Drawing.Size(626, 22)
        Me.txtTemplateName.TabIndex = 11
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadGroupBox1.Controls.Add(Me.RadDropDownButton1)
        Me.RadGroupBox1.Controls.Add(Me.CommandBar)
        Me.RadGroupBox1.Controls.Add(Me.txtMessage)
        Me.RadGroupBox1.Controls.Add(Me.ckClientTemplate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.btnClose)
        Me.RadGroupBox1.Controls.Add(Me.btnNew)
        Me.RadGroupBox1.Controls.Add(Me.txtTemplateName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.btnAdd)
        Me.RadGroupBox1.Controls.Add(Me.btnUpdate)
        Me.RadGroupBox1.HeaderText = "Add/Update Template"
        Me.RadGroupBox1.Location = New System.Drawing.Point(12, 294)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(1021, 348)
        Me.RadGroupBox1.TabIndex = 12
        Me.RadGroupBox1.Text = "Add/Update Template"
        '
        'RadDropDownButton1
        '
        Me.RadDropDownButton1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuPropAddress, Me.mnuMarketingRep, Me.mnuClosingDate, Me.mnuCloseTime, Me.mnufileNum, Me.mnusettlementOfficer, Me.mnusettlementOffEmail, Me.nuListingBroker, Me.mnuSellingBroker, Me.mnuPreparedBy, Me.mnuEmail, Me.mnuBuyer, Me.mnuSeller, Me.mnuBuyerSellerLink})
        Me.RadDropDownButton1.Location = New System.Drawing.Point(358, 314)
        Me.RadDropDownButton1.Name = "RadDropDownButton1"
        Me.RadDropDownButton1.Size = New System.Drawing.Size(140, 24)
        Me.RadDropDownButton1.TabIndex = 51
        Me.RadDropDownButton1.Text = "Insert Variable"
        '
        'mnuPropAddress
        '
        Me.mnuPropAddress.Name = "mnuPropAddress"
        Me.mnuPropAddress.Text = "Property Address"
        '
        'mnuMarketingRep
        '
        Me.mnuMarketingRep.Name = "mnuMarketingRep"
        Me.mnuMarketingRep.Text = "Marketing Representative"
        '
        'mnuClosingDate
        '
        Me.mnuClosingDate.Name = "mnuClosingDate"
        Me.mnuClosingDate.Text = "Closing Date (dddd, MMMM d, yyyy)"
        '
        'mnuCloseTime
        '
        Me.mnuCloseTime.Name = "mnuCloseTime"
        Me.mnuCloseTime.Text = "Closing Time (hh:mm:ss AMPM)"
        '
        'mnufileNum
        '
        Me.mnufileNum.Name = "mnufileNum"
        Me.mnufileNum.Text = "File Number"
        '
        'mnusettlementOfficer
        '
        Me.mnusettlementOfficer.Name = "mnusettlementOfficer"
        Me.mnusettlementOfficer.Text = "Settlement Officer"
        '
        'mnusettlementOffEmail
        '
        Me.mnusettlementOffEmail.Name = "mnusettlementOffEmail"
        Me.mnusettlementOffEmail.Text = "Settlement Officer Email"
        '
        'nuListingBroker
        '
        Me.nuListingBroker.Name = "nuListingBroker"
        Me.nuListingBroker.Text = "Listing Broker Company Name"
        '
        'mnuSellingBroker
        '
        Me.mnuSellingBroker.Name = "mnuSellingBroker"
        Me.mnuSellingBroker.Text = "Selling Broker Company Name"
        '
        'mnuPreparedBy
        '
        Me.mnuPreparedBy.Name = "mnuPreparedBy"
        Me.mnuPreparedBy.Text = "Prepared By"
        '
        'mnuEmail
        '
        Me.mnuEmail.Name = "mnuEmail"
        Me.mnuEmail.Text = "Prepared by Email"
        '
        'mnuBuyer
        '
        Me.mnuBuyer.Name = "mnuBuyer"
        Me.mnuBuyer.Text = "Buyers"
        '
        'mnuSeller
        '
        Me.mnuSeller.Name = "mnuSeller"
        Me.mnuSeller.Text = "Sellers"
        '
        'mnuBuyerSellerLink
        '
        Me.mnuBuyerSellerLink.Name = "mnuBuyerSellerLink"
        Me.mnuBuyerSellerLink.Text = "Buyer/Seller Link"
        '
        'CommandBar
        '
        Me.CommandBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CommandBar.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CommandBar.Location = New System.Drawing.Point(116, 52)
        Me.CommandBar.Name = "CommandBar"
        '
        '
        '
        Me.CommandBar.RootElement.ControlBounds = New System.Drawing.Rectangle(116, 52, 25, 25)
        Me.CommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.FormattingRow})
        Me.CommandBar.Size = New System.Drawing.Size(899, 30)
        Me.CommandBar.TabIndex = 50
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
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.FontNameDropDown, Me.FontSizeDropDown, Me.FontLargerButton, Me.FontSmallerButton, Me.CommandBarSeparator17, Me.BoldToggleButton, Me.ItalicToggleButton, Me.UnderlineToggleButton, Me.StrikeThruToggleButton, Me.CommandBarSeparator1, Me.FontColorDialogButton, Me.CommandBarSeparator19, Me.FontBackColorDialogButton, Me.CommandBarSeparator2, Me.AlignLeftToggleButton, Me.AlignCenterToggleButton, Me.AlignRightToggleButton, Me.AlignJustifyToggleButton, Me.CommandBarSeparator3, Me.ImageButton})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement2"
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.UseCompatibleTextRendering = False
        Me.CommandBarStripElement2.GetChildAt(0).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarStripElement2.GetChildAt(2).Visibility = Telerik.WinControls.ElementVisibility.Hidden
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
        Me.FontLargerButton.Text = ""
        Me.FontLargerButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontLargerButton.UseCompatibleTextRendering = False
        '
        'FontSmallerButton
        '
        Me.FontSmallerButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontSmallerButton.DisplayName = "CommandBarButton1"
        Me.FontSmallerButton.Image = My.Resources.Resources.font_decreasesize16
        Me.FontSmallerButton.Name = "FontSmallerButton"
        Me.FontSmallerButton.Text = ""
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
        Me.BoldToggleButton.Text = ""
        Me.BoldToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.BoldToggleButton.UseCompatibleTextRendering = False
        '
        'ItalicToggleButton
        '
        Me.ItalicToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.DisplayName = "CommandBarToggleButton2"
        Me.ItalicToggleButton.Image = My.Resources.Resources.italic161
        Me.ItalicToggleButton.Name = "ItalicToggleButton"
        Me.ItalicToggleButton.Text = ""
        Me.ItalicToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ItalicToggleButton.UseCompatibleTextRendering = False
        '
        'UnderlineToggleButton
        '
        Me.UnderlineToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.UnderlineToggleButton.Image = My.Resources.Resources.underline161
        Me.UnderlineToggleButton.Name = "UnderlineToggleButton"
        Me.UnderlineToggleButton.Text = ""
        Me.UnderlineToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.UnderlineToggleButton.UseCompatibleTextRendering = False
        '
        'StrikeThruToggleButton
        '
        Me.StrikeThruToggleButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.DisplayName = "CommandBarToggleButton1"
        Me.StrikeThruToggleButton.Image = CType(resources.GetObject("StrikeThruToggleButton.Image"), System.Drawing.Image)
        Me.StrikeThruToggleButton.Name = "StrikeThruToggleButton"
        Me.StrikeThruToggleButton.Text = ""
        Me.StrikeThruToggleButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.StrikeThruToggleButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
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
        Me.FontColorDialogButton.ImageOpacity = 1.0R
        Me.FontColorDialogButton.ImageTransparentColor = System.Drawing.Color.White
        Me.FontColorDialogButton.Name = "FontColorDialogButton"
        Me.FontColorDialogButton.ShouldPaint = True
        Me.FontColorDialogButton.Text = "Font Color"
        Me.FontColorDialogButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.FontColorDialogButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.FontColorDialogButton.UseCompatibleTextRendering = False
        Me.FontColorDialogButton.UseDefaultDisabledPaint = True
        Me.FontColorDialogButton.UseSystemSkin = CType(4, Telerik.WinControls.UseSystemSkinMode)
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
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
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
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.UseCompatibleTextRendering = False
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'ImageButton
        '
        Me.ImageButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ImageButton.DisplayName = "CommandBarButton1"
        Me.ImageButton.Image = CType(resources.GetObject("ImageButton.Image"), System.Drawing.Image)
        Me.ImageButton.Name = "ImageButton"
        Me.ImageButton.Text = "CommandBarButton1"
        Me.ImageButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.ImageButton.UseCompatibleTextRendering = False
        '
        'txtMessage
        '
        Me.txtMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMessage.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtMessage.HideSelection = False
        Me.txtMessage.Location = New System.Drawing.Point(116, 106)
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Size = New System.Drawing.Size(898, 201)
        Me.txtMessage.TabIndex = 49
        Me.txtMessage.UserNames = Nothing
        Me.txtMessage.ViewMode = TXTextControl.ViewMode.PageView
        '
        'ckClientTemplate
        '
        Me.ckClientTemplate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ckClientTemplate.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckClientTemplate.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.ckClientTemplate.Location = New System.Drawing.Point(116, 307)
        Me.ckClientTemplate.Name = "ckClientTemplate"
        Me.ckClientTemplate.Size = New System.Drawing.Size(158, 22)
        Me.ckClientTemplate.TabIndex = 12
        Me.ckClientTemplate.Text = "Template for All Users"
        Me.ckClientTemplate.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'btnUp
        '
        Me.btnUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUp.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnUp.Image = My.Resources.Resources.up
        Me.btnUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnUp.Location = New System.Drawing.Point(1019, 103)
        Me.btnUp.Name = "btnUp"
        Me.btnUp.Size = New System.Drawing.Size(26, 31)
        Me.btnUp.TabIndex = 13
        CType(Me.btnUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.up
        CType(Me.btnUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 10.25!)
        CType(Me.btnUp.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnUp.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnDown
        '
        Me.btnDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDown.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnDown.Image = My.Resources.Resources.down
        Me.btnDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnDown.Location = New System.Drawing.Point(1019, 140)
        Me.btnDown.Name = "btnDown"
        Me.btnDown.Size = New System.Drawing.Size(26, 28)
        Me.btnDown.TabIndex = 14
        CType(Me.btnDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.down
        CType(Me.btnDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        CType(Me.btnDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Font = New System.Drawing.Font("Segoe UI", 10.25!)
        CType(Me.btnDown.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.btnDown.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnUpdateOrder
        '
        Me.btnUpdateOrder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUpdateOrder.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnUpdateOrder.Location = New System.Drawing.Point(877, 4)
        Me.btnUpdateOrder.Name = "btnUpdateOrder"
        Me.btnUpdateOrder.Size = New System.Drawing.Size(105, 31)
        Me.btnUpdateOrder.TabIndex = 15
        Me.btnUpdateOrder.Text = "Update Order"
        '
        'SpeedTextTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1041, 650)
        Me.Controls.Add(Me.btnUpdateOrder)
        Me.Controls.Add(Me.btnDown)
        Me.Controls.Add(Me.btnUp)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxTemplates)
        Me.Name = "SpeedTextTemplate"
        Me.Text = "SpeedText Templates"
        CType(Me.uxTemplates.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTemplates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTemplates.ResumeLayout(False)
        CType(Me.rdwbLoadTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTemplateName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadDropDownButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckClientTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnUpdateOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxTemplates As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnNew As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtTemplateName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents ckClientTemplate As Telerik.WinControls.UI.RadCheckBox
    Private WithEvents CommandBar As Telerik.WinControls.UI.RadCommandBar
    Private WithEvents FormattingRow As Telerik.WinControls.UI.CommandBarRowElement
    Private WithEvents CommandBarStripElement2 As Telerik.WinControls.UI.CommandBarStripElement
    Private WithEvents FontNameDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Private WithEvents FontSizeDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Private WithEvents FontLargerButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents FontSmallerButton As Telerik.WinControls.UI.CommandBarButton
    Private WithEvents CommandBarSeparator17 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents BoldToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents ItalicToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents UnderlineToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents StrikeThruToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents FontColorDialogButton As Telerik.WinControls.UI.CommandBarButton
    Private WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents FontBackColorDialogButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents AlignLeftToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignCenterToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignRightToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Private WithEvents AlignJustifyToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents txtMessage As TXTextControl.TextControl
    Friend WithEvents btnUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnDown As Telerik.WinControls.UI.RadButton
    Friend WithEvents rdwbLoadTemplate As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadDropDownButton1 As Telerik.WinControls.UI.RadDropDownButton
    Friend WithEvents mnuPropAddress As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuMarketingRep As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuClosingDate As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuCloseTime As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnufileNum As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnusettlementOfficer As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnusettlementOffEmail As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents nuListingBroker As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuSellingBroker As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btnUpdateOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents mnuPreparedBy As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuEmail As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuSeller As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuBuyer As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuBuyerSellerLink As Telerik.WinControls.UI.RadMenuItem
End Class
