<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddressBookSelector
    Inherits Telerik.WinControls.UI.RadForm
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents imgListIcons As System.Windows.Forms.ImageList
	Public WithEvents chkShowInactives As Telerik.WinControls.UI.RadCheckBox
	Public WithEvents cmdRefreshList As Telerik.WinControls.UI.RadButton
	Public WithEvents txtCardCode As Telerik.WinControls.UI.RadTextBox
	Public WithEvents cmdOk As Telerik.WinControls.UI.RadButton
	Public WithEvents cmdCancel As Telerik.WinControls.UI.RadButton
	Public WithEvents lstAddressMembers As Telerik.WinControls.UI.RadGridView
	Public WithEvents lstGroupNames As Telerik.WinControls.UI.RadListControl
	Public WithEvents ssSplitter As Telerik.WinControls.UI.RadSplitContainer
	Public WithEvents lblQuickName As Telerik.WinControls.UI.RadLabel
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddressBookSelector))
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn26 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn27 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn28 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn29 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.imgListIcons = New System.Windows.Forms.ImageList(Me.components)
        Me.chkShowInactives = New Telerik.WinControls.UI.RadCheckBox()
        Me.cmdRefreshList = New Telerik.WinControls.UI.RadButton()
        Me.txtCardCode = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdOk = New Telerik.WinControls.UI.RadButton()
        Me.cmdCancel = New Telerik.WinControls.UI.RadButton()
        Me.ssSplitter = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.lstGroupNames = New Telerik.WinControls.UI.RadListControl()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.lstAddressMembers = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.lblQuickName = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.cmdAddNew = New Telerik.WinControls.UI.RadButton()
        Me.cmdLabels = New Telerik.WinControls.UI.RadButton()
        Me.cmdEnvelope = New Telerik.WinControls.UI.RadButton()
        Me.mnuFile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuExportToExcel = New Telerik.WinControls.UI.RadMenuItem()
        Me.ToolStripSeparator1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFileExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuView = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuViewRefresh = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuViewInactiveAccounts = New Telerik.WinControls.UI.RadMenuItem()
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuGroups = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuMarketingRep = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuOpsStaff = New Telerik.WinControls.UI.RadMenuItem()
        CType(Me.chkShowInactives, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdRefreshList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCardCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ssSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ssSplitter.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.lstGroupNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.lstAddressMembers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstAddressMembers.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.lstAddressMembers.SuspendLayout()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuickName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.cmdAddNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdLabels, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdEnvelope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'imgListIcons
        '
        Me.imgListIcons.ImageStream = CType(resources.GetObject("imgListIcons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgListIcons.TransparentColor = System.Drawing.Color.White
        Me.imgListIcons.Images.SetKeyName(0, "Ascending")
        Me.imgListIcons.Images.SetKeyName(1, "Descending")
        '
        'chkShowInactives
        '
        Me.chkShowInactives.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkShowInactives.DisplayStyle = Telerik.WinControls.DisplayStyle.Text
        Me.chkShowInactives.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowInactives.Location = New System.Drawing.Point(3, 4)
        Me.chkShowInactives.Name = "chkShowInactives"
        Me.chkShowInactives.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkShowInactives.Size = New System.Drawing.Size(72, 21)
        Me.chkShowInactives.TabIndex = 2
        Me.chkShowInactives.TabStop = False
        Me.chkShowInactives.Text = "Inactives"
        '
        'cmdRefreshList
        '
        Me.cmdRefreshList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdRefreshList.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefreshList.Location = New System.Drawing.Point(4, 26)
        Me.cmdRefreshList.Name = "cmdRefreshList"
        Me.cmdRefreshList.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRefreshList.Size = New System.Drawing.Size(97, 32)
        Me.cmdRefreshList.TabIndex = 3
        Me.cmdRefreshList.TabStop = False
        Me.cmdRefreshList.Text = "&Refresh List"
        '
        'txtCardCode
        '
        Me.txtCardCode.AcceptsReturn = True
        Me.txtCardCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtCardCode.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCardCode.Location = New System.Drawing.Point(464, 31)
        Me.txtCardCode.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCardCode.MaxLength = 20
        Me.txtCardCode.Name = "txtCardCode"
        Me.txtCardCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCardCode.Size = New System.Drawing.Size(223, 23)
        Me.txtCardCode.TabIndex = 4
        Me.txtCardCode.TabStop = False
        '
        'cmdOk
        '
        Me.cmdOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOk.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdOk.Location = New System.Drawing.Point(716, 17)
        Me.cmdOk.Name = "cmdOk"
        Me.cmdOk.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdOk.Size = New System.Drawing.Size(108, 43)
        Me.cmdOk.TabIndex = 5
        Me.cmdOk.Text = "&Ok"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.Location = New System.Drawing.Point(833, 17)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(113, 43)
        Me.cmdCancel.TabIndex = 6
        Me.cmdCancel.Text = "&Close"
        '
        'ssSplitter
        '
        Me.ssSplitter.Controls.Add(Me.SplitPanel1)
        Me.ssSplitter.Controls.Add(Me.SplitPanel2)
        Me.ssSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ssSplitter.Location = New System.Drawing.Point(0, 23)
        Me.ssSplitter.Margin = New System.Windows.Forms.Padding(1)
        Me.ssSplitter.Name = "ssSplitter"
        '
        '
        '
        Me.ssSplitter.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.ssSplitter.Size = New System.Drawing.Size(948, 387)
        Me.ssSplitter.TabIndex = 8
        Me.ssSplitter.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.lstGroupNames)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(233, 387)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.2527559!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(-321, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'lstGroupNames
        '
        Me.lstGroupNames.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstGroupNames.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstGroupNames.Location = New System.Drawing.Point(0, 0)
        Me.lstGroupNames.Name = "lstGroupNames"
        Me.lstGroupNames.Size = New System.Drawing.Size(233, 387)
        Me.lstGroupNames.TabIndex = 0
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.lstAddressMembers)
        Me.SplitPanel2.Location = New System.Drawing.Point(237, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(711, 387)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2527559!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(321, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'lstAddressMembers
        '
        Me.lstAddressMembers.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstAddressMembers.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.lstAddressMembers.Controls.Add(Me.RadGridView1)
        Me.lstAddressMembers.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstAddressMembers.Location = New System.Drawing.Point(0, 0)
        '
        'lstAddressMembers
        '
        Me.lstAddressMembers.MasterTemplate.AllowAddNewRow = False
        Me.lstAddressMembers.MasterTemplate.AllowDeleteRow = False
        Me.lstAddressMembers.MasterTemplate.AllowEditRow = False
        Me.lstAddressMembers.MasterTemplate.AutoGenerateColumns = False
        GridViewCommandColumn1.HeaderText = "Edit"
        GridViewCommandColumn1.Image = My.Resources.Resources.Edit
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.Name = "Edit"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.FieldName = "Delete"
        GridViewCommandColumn2.HeaderText = "Delete"
        GridViewCommandColumn2.Image = My.Resources.Resources.delete
        GridViewCommandColumn2.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn2.Name = "Delete"
        GridViewTextBoxColumn1.FieldName = "MCARDCODE"
        GridViewTextBoxColumn1.HeaderText = "Quick Name"
        GridViewTextBoxColumn1.Name = "MCARDCODE"
        GridViewTextBoxColumn1.Width = 125
        GridViewTextBoxColumn2.FieldName = "CARDNAME"
        GridViewTextBoxColumn2.HeaderText = "Name"
        GridViewTextBoxColumn2.Name = "CARDNAME"
        GridViewTextBoxColumn2.Width = 250
        GridViewTextBoxColumn3.FieldName = "CARDSTRET1, CARDSTRET2"
        GridViewTextBoxColumn3.HeaderText = "Address"
        GridViewTextBoxColumn3.Name = "ADDRESS"
        GridViewTextBoxColumn3.Width = 250
        GridViewTextBoxColumn4.FieldName = "CARDPHONE1"
        GridViewTextBoxColumn4.HeaderText = "Phone"
        GridViewTextBoxColumn4.Name = "CARDPHONE1"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "CARDEMAIL"
        GridViewTextBoxColumn5.HeaderText = "Email"
        GridViewTextBoxColumn5.Name = "CARDEMAIL"
        GridViewTextBoxColumn5.Width = 150
        GridViewTextBoxColumn6.FieldName = "CARDSTRET1"
        GridViewTextBoxColumn6.HeaderText = "CARDSTRET1"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "CARDSTRET1"
        GridViewTextBoxColumn7.FieldName = "CARDSTRET2"
        GridViewTextBoxColumn7.HeaderText = "CARDSTRET2"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "CARDSTRET2"
        GridViewTextBoxColumn8.FieldName = "CARDCITY"
        GridViewTextBoxColumn8.HeaderText = "CARDCITY"
        GridViewTextBoxColumn8.IsVisible = False
        GridViewTextBoxColumn8.Name = "CARDCITY"
        GridViewTextBoxColumn9.FieldName = "CARDSTATE"
        GridViewTextBoxColumn9.HeaderText = "CARDSTATE"
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.Name = "CARDSTATE"
        GridViewTextBoxColumn10.FieldName = "CARDZIP"
        GridViewTextBoxColumn10.HeaderText = "CARDZIP"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "CARDZIP"
        Me.lstAddressMembers.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCommandColumn1, GridViewCommandColumn2, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10})
        Me.lstAddressMembers.MasterTemplate.EnableGrouping = False
        Me.lstAddressMembers.MasterTemplate.ShowRowHeaderColumn = False
        Me.lstAddressMembers.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.lstAddressMembers.Name = "lstAddressMembers"
        Me.lstAddressMembers.ReadOnly = True
        Me.lstAddressMembers.Size = New System.Drawing.Size(711, 359)
        Me.lstAddressMembers.TabIndex = 1
        '
        'RadGridView1
        '
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadGridView1.Location = New System.Drawing.Point(3, 83)
        '
        'RadGridView1
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        GridViewTextBoxColumn11.FieldName = "CARDNAME"
        GridViewTextBoxColumn11.HeaderText = "CARDNAME"
        GridViewTextBoxColumn11.Name = "column1"
        GridViewTextBoxColumn12.FieldName = "CARDSTRET1"
        GridViewTextBoxColumn12.HeaderText = "CARDSTRET1"
        GridViewTextBoxColumn12.Name = "column2"
        GridViewTextBoxColumn13.FieldName = "CARDSTRET2"
        GridViewTextBoxColumn13.HeaderText = "CARDSTRET2"
        GridViewTextBoxColumn13.Name = "CARDSTRET2"
        GridViewTextBoxColumn14.FieldName = "CARDCITY"
        GridViewTextBoxColumn14.HeaderText = "CARDCITY"
        GridViewTextBoxColumn14.Name = "CARDCITY"
        GridViewTextBoxColumn15.FieldName = "CARDSTATE"
        GridViewTextBoxColumn15.HeaderText = "CARDSTATE"
        GridViewTextBoxColumn15.Name = "CARDSTATE"
        GridViewTextBoxColumn16.FieldName = "CARDZIP"
        GridViewTextBoxColumn16.HeaderText = "CARDZIP"
        GridViewTextBoxColumn16.Name = "CARDZIP"
        GridViewTextBoxColumn17.FieldName = "CARDCOUNTY"
        GridViewTextBoxColumn17.HeaderText = "CARDCOUNTY"
        GridViewTextBoxColumn17.Name = "CARDCOUNTY"
        GridViewTextBoxColumn18.FieldName = "CARDPHONE1"
        GridViewTextBoxColumn18.HeaderText = "CARDPHONE1"
        GridViewTextBoxColumn18.Name = "CARDPHONE1"
        GridViewTextBoxColumn19.FieldName = "CARDPHEXT1"
        GridViewTextBoxColumn19.HeaderText = "CARDPHEXT1"
        GridViewTextBoxColumn19.Name = "CARDPHEXT1"
        GridViewTextBoxColumn20.FieldName = "CARDPHONE2"
        GridViewTextBoxColumn20.HeaderText = "CARDPHONE2"
        GridViewTextBoxColumn20.Name = "CARDPHONE2"
        GridViewTextBoxColumn21.FieldName = "CARDPHEXT2"
        GridViewTextBoxColumn21.HeaderText = "CARDPHEXT2"
        GridViewTextBoxColumn21.Name = "CARDPHEXT2"
        GridViewTextBoxColumn22.FieldName = "CARDFAX"
        GridViewTextBoxColumn22.HeaderText = "CARDFAX"
        GridViewTextBoxColumn22.Name = "CARDFAX"
        GridViewTextBoxColumn23.FieldName = "CARDCONTCT"
        GridViewTextBoxColumn23.HeaderText = "CARDCONTCT"
        GridViewTextBoxColumn23.Name = "CARDCONTCT"
        GridViewTextBoxColumn24.FieldName = "CARDEMAIL"
        GridViewTextBoxColumn24.HeaderText = "CARDEMAIL"
        GridViewTextBoxColumn24.Name = "CARDEMAIL"
        GridViewTextBoxColumn25.FieldName = "CARDTAXID"
        GridViewTextBoxColumn25.HeaderText = "CARDTAXID"
        GridViewTextBoxColumn25.Name = "CARDTAXID"
        GridViewTextBoxColumn26.FieldName = "NMLSSTLIC"
        GridViewTextBoxColumn26.HeaderText = "NMLS ID"
        GridViewTextBoxColumn26.Name = "NMLSSTLIC"
        GridViewTextBoxColumn27.FieldName = "STLIC"
        GridViewTextBoxColumn27.HeaderText = "State License"
        GridViewTextBoxColumn27.Name = "STLIC"
        GridViewTextBoxColumn28.FieldName = "NMLSSTLICC"
        GridViewTextBoxColumn28.HeaderText = "NMLS Contact"
        GridViewTextBoxColumn28.Name = "NMLSSTLICC"
        GridViewTextBoxColumn29.FieldName = "STLICC"
        GridViewTextBoxColumn29.HeaderText = "State Lic Contact"
        GridViewTextBoxColumn29.Name = "STLICC"
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn25, GridViewTextBoxColumn26, GridViewTextBoxColumn27, GridViewTextBoxColumn28, GridViewTextBoxColumn29})
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(380, 150)
        Me.RadGridView1.TabIndex = 11
        Me.RadGridView1.Visible = False
        '
        'lblQuickName
        '
        Me.lblQuickName.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblQuickName.BackColor = System.Drawing.Color.Transparent
        Me.lblQuickName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblQuickName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuickName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblQuickName.Location = New System.Drawing.Point(464, 7)
        Me.lblQuickName.Margin = New System.Windows.Forms.Padding(1)
        Me.lblQuickName.Name = "lblQuickName"
        Me.lblQuickName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblQuickName.Size = New System.Drawing.Size(144, 21)
        Me.lblQuickName.TabIndex = 7
        Me.lblQuickName.Text = "Search by Quick Name:"
        Me.lblQuickName.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.cmdAddNew)
        Me.RadPanel1.Controls.Add(Me.cmdLabels)
        Me.RadPanel1.Controls.Add(Me.cmdEnvelope)
        Me.RadPanel1.Controls.Add(Me.txtCardCode)
        Me.RadPanel1.Controls.Add(Me.chkShowInactives)
        Me.RadPanel1.Controls.Add(Me.cmdOk)
        Me.RadPanel1.Controls.Add(Me.cmdCancel)
        Me.RadPanel1.Controls.Add(Me.lblQuickName)
        Me.RadPanel1.Controls.Add(Me.cmdRefreshList)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel1.Location = New System.Drawing.Point(0, 410)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(948, 63)
        Me.RadPanel1.TabIndex = 10
        '
        'cmdAddNew
        '
        Me.cmdAddNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAddNew.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAddNew.Location = New System.Drawing.Point(356, 26)
        Me.cmdAddNew.Name = "cmdAddNew"
        Me.cmdAddNew.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAddNew.Size = New System.Drawing.Size(97, 30)
        Me.cmdAddNew.TabIndex = 10
        Me.cmdAddNew.TabStop = False
        Me.cmdAddNew.Text = "Add Contact"
        '
        'cmdLabels
        '
        Me.cmdLabels.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdLabels.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdLabels.Location = New System.Drawing.Point(210, 24)
        Me.cmdLabels.Name = "cmdLabels"
        Me.cmdLabels.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdLabels.Size = New System.Drawing.Size(97, 32)
        Me.cmdLabels.TabIndex = 9
        Me.cmdLabels.TabStop = False
        Me.cmdLabels.Text = "Labels"
        Me.cmdLabels.Visible = False
        '
        'cmdEnvelope
        '
        Me.cmdEnvelope.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdEnvelope.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdEnvelope.Location = New System.Drawing.Point(107, 24)
        Me.cmdEnvelope.Name = "cmdEnvelope"
        Me.cmdEnvelope.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdEnvelope.Size = New System.Drawing.Size(97, 32)
        Me.cmdEnvelope.TabIndex = 8
        Me.cmdEnvelope.TabStop = False
        Me.cmdEnvelope.Text = "Envelope"
        Me.cmdEnvelope.Visible = False
        '
        'mnuFile
        '
        Me.mnuFile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuExportToExcel, Me.ToolStripSeparator1, Me.mnuFileExit, Me.RadMenuSeparatorItem1})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuExportToExcel
        '
        Me.mnuExportToExcel.Name = "mnuExportToExcel"
        Me.mnuExportToExcel.Text = "Export To Excel"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuView
        '
        Me.mnuView.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuViewRefresh, Me.mnuViewInactiveAccounts})
        Me.mnuView.Name = "mnuView"
        Me.mnuView.Text = "&View"
        '
        'mnuViewRefresh
        '
        Me.mnuViewRefresh.Name = "mnuViewRefresh"
        Me.mnuViewRefresh.Text = "Refresh"
        '
        'mnuViewInactiveAccounts
        '
        Me.mnuViewInactiveAccounts.Name = "mnuViewInactiveAccounts"
        Me.mnuViewInactiveAccounts.Text = "Inactive Accounts"
        '
        'MainMenu1
        '
        Me.MainMenu1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.MainMenu1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFile, Me.mnuView, Me.RadMenuItem1})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(948, 23)
        Me.MainMenu1.TabIndex = 9
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuGroups, Me.mnuMarketingRep, Me.mnuOpsStaff})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "Lists"
        '
        'mnuGroups
        '
        Me.mnuGroups.Name = "mnuGroups"
        Me.mnuGroups.Text = "Groups Add, Change and Delete"
        '
        'mnuMarketingRep
        '
        Me.mnuMarketingRep.Name = "mnuMarketingRep"
        Me.mnuMarketingRep.Text = "Marketing Representative"
        '
        'mnuOpsStaff
        '
        Me.mnuOpsStaff.Name = "mnuOpsStaff"
        Me.mnuOpsStaff.Text = "Operations Staff"
        '
        'frmAddressBookSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.CancelButton = Me.cmdCancel
        Me.ClientSize = New System.Drawing.Size(948, 473)
        Me.Controls.Add(Me.ssSplitter)
        Me.Controls.Add(Me.MainMenu1)
        Me.Controls.Add(Me.RadPanel1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(52, 110)
        Me.Name = "frmAddressBookSelector"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Address Book Selector"
        CType(Me.chkShowInactives, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdRefreshList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCardCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ssSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ssSplitter.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.lstGroupNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.lstAddressMembers.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstAddressMembers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.lstAddressMembers.ResumeLayout(False)
        Me.lstAddressMembers.PerformLayout()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuickName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.cmdAddNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdLabels, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdEnvelope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Public WithEvents cmdLabels As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdEnvelope As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdAddNew As Telerik.WinControls.UI.RadButton
    Public WithEvents mnuFile As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuFileExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents ToolStripSeparator1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Public WithEvents mnuView As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuViewRefresh As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents mnuViewInactiveAccounts As Telerik.WinControls.UI.RadMenuItem
    Public WithEvents MainMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents mnuExportToExcel As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuGroups As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuMarketingRep As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents mnuOpsStaff As Telerik.WinControls.UI.RadMenuItem
#End Region
End Class
