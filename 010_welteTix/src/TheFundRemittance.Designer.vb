Partial Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim tc As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TheFundRemittance))
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.btnFaticpayment = New Telerik.WinControls.UI.RadButton()
        Me.btnRemittanceHistory = New Telerik.WinControls.UI.RadButton()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.rgMessage = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.ResultWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnReview = New Telerik.WinControls.UI.RadButton()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        Me.uxFilesList = New Telerik.WinControls.UI.RadGridView()
        Me.btnList = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxToDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        CType(Me.btnFaticpayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemittanceHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMessage.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ResultWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesList.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFilesList.SuspendLayout()
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnFaticpayment
        '
        Me.btnFaticpayment.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnFaticpayment.Location = New System.Drawing.Point(924, 169)
        Me.btnFaticpayment.Name = "btnFaticpayment"
        Me.btnFaticpayment.Size = New System.Drawing.Size(134, 24)
        Me.btnFaticpayment.TabIndex = 36
        Me.btnFaticpayment.Text = "Payment"
        '
        'btnRemittanceHistory
        '
        Me.btnRemittanceHistory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnRemittanceHistory.Location = New System.Drawing.Point(784, 169)
        Me.btnRemittanceHistory.Name = "btnRemittanceHistory"
        Me.btnRemittanceHistory.Size = New System.Drawing.Size(134, 24)
        Me.btnRemittanceHistory.TabIndex = 34
        Me.btnRemittanceHistory.Text = "Remittance History"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(264, 137)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 33
        Me.btnCredentials.TabStop = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(264, 32)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(162, 21)
        Me.RadLabel1.TabIndex = 32
        Me.RadLabel1.Text = "Policy Issued Date Range:"
        '
        'rgMessage
        '
        Me.rgMessage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rgMessage.AutoSizeRows = True
        Me.rgMessage.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgMessage.Location = New System.Drawing.Point(5, 209)
        '
        '
        '
        Me.rgMessage.MasterTemplate.AllowAddNewRow = False
        Me.rgMessage.MasterTemplate.AllowDeleteRow = False
        Me.rgMessage.MasterTemplate.AllowEditRow = False
        Me.rgMessage.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn3.FieldName = "readyToRemit"
        GridViewCheckBoxColumn3.HeaderText = String.Empty
        GridViewCheckBoxColumn3.Name = "readyToRemit"
        GridViewCheckBoxColumn3.ReadOnly = True
        GridViewCheckBoxColumn3.Width = 39
        GridViewTextBoxColumn3.FieldName = "FileNo"
        GridViewTextBoxColumn3.HeaderText = "File Number"
        GridViewTextBoxColumn3.Name = "FileNo"
        GridViewTextBoxColumn3.Width = 88
        GridViewTextBoxColumn4.FieldName = "TrackingNo"
        GridViewTextBoxColumn4.HeaderText = "Tracking No"
        GridViewTextBoxColumn4.Name = "TrackingNo"
        GridViewTextBoxColumn4.Width = 89
        GridViewTextBoxColumn5.FieldName = "PropertyAddress"
        GridViewTextBoxColumn5.HeaderText = "Property Address"
        GridViewTextBoxColumn5.Name = "PropertyAddress"
        GridViewTextBoxColumn5.Width = 181
        GridViewTextBoxColumn1.FieldName = "PolicyDate"
        GridViewTextBoxColumn1.FormatString = "{0:MM/dd/yyyy hh:mm:ss tt}"
        GridViewTextBoxColumn1.HeaderText = "Policy Date"
        GridViewTextBoxColumn1.Name = "PolicyDate"
        GridViewTextBoxColumn1.Width = 89
        GridViewDecimalColumn3.FieldName = "TotalPremium"
        GridViewDecimalColumn3.FormatString = "{0:C}"
        GridViewDecimalColumn3.HeaderText = "Premium"
        GridViewDecimalColumn3.Name = "TotalPremium"
        GridViewDecimalColumn3.Width = 137
        GridViewDecimalColumn4.FieldName = "RemitAmount"
        GridViewDecimalColumn4.FormatString = "{0:C}"
        GridViewDecimalColumn4.HeaderText = "Remit Amount"
        GridViewDecimalColumn4.Name = "RemitAmount"
        GridViewDecimalColumn4.ThousandsSeparator = True
        GridViewDecimalColumn4.Width = 103
        GridViewTextBoxColumn8.FieldName = "orderNumber"
        GridViewTextBoxColumn8.HeaderText = "Order Number"
        GridViewTextBoxColumn8.Name = "column4"
        GridViewTextBoxColumn8.Width = 107
        GridViewTextBoxColumn9.FieldName = "Message"
        GridViewTextBoxColumn9.HeaderText = "Status"
        GridViewTextBoxColumn9.Name = "column2"
        GridViewTextBoxColumn9.RowSpan = 40
        GridViewTextBoxColumn9.Width = 241
        GridViewTextBoxColumn9.WrapText = True
        Me.rgMessage.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn3, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn1, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewTextBoxColumn8, GridViewTextBoxColumn9})
        Me.rgMessage.MasterTemplate.EnableGrouping = False
        Me.rgMessage.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.rgMessage.Name = "rgMessage"
        Me.rgMessage.Size = New System.Drawing.Size(1087, 357)
        Me.rgMessage.TabIndex = 29
        Me.rgMessage.Visible = False
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(433, 118)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxFilesWaitingBar.TabIndex = 31
        Me.uxFilesWaitingBar.Text = "RadWaitingBar1"
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'ResultWaitingBar
        '
        Me.ResultWaitingBar.BackColor = System.Drawing.Color.White
        Me.ResultWaitingBar.Location = New System.Drawing.Point(298, 217)
        Me.ResultWaitingBar.Name = "ResultWaitingBar"
        Me.ResultWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.ResultWaitingBar.TabIndex = 22
        Me.ResultWaitingBar.Text = "RadWaitingBar1"
        Me.ResultWaitingBar.Visible = False
        Me.ResultWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.ResultWaitingBar.WaitingSpeed = 50
        Me.ResultWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.ResultWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.ResultWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.ResultWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        Me.DotsRingWaitingBarIndicatorElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.UseCompatibleTextRendering = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnClose.Location = New System.Drawing.Point(979, 572)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 24)
        Me.btnClose.TabIndex = 35
        Me.btnClose.Text = "Close"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.Resources.excel
        Me.btnExport.Location = New System.Drawing.Point(1142, 172)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(26, 26)
        Me.btnExport.TabIndex = 20
        CType(Me.btnExport.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.excel
        CType(Me.btnExport.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Export to Excel"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.the_fund_logo_250
        Me.PictureBox1.Location = New System.Drawing.Point(8, 23)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.TabIndex = 30
        Me.PictureBox1.TabStop = False
        '
        'btnReview
        '
        Me.btnReview.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnReview.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnReview.Location = New System.Drawing.Point(764, 572)
        Me.btnReview.Name = "btnReview"
        Me.btnReview.Size = New System.Drawing.Size(103, 24)
        Me.btnReview.TabIndex = 27
        Me.btnReview.Text = "Review Files"
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSubmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnSubmit.Location = New System.Drawing.Point(873, 572)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(100, 24)
        Me.btnSubmit.TabIndex = 26
        Me.btnSubmit.Text = "Remit"
        '
        'uxFilesList
        '
        Me.uxFilesList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.uxFilesList.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxFilesList.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFilesList.Location = New System.Drawing.Point(6, 201)
        '
        '
        '
        Me.uxFilesList.MasterTemplate.AllowAddNewRow = False
        Me.uxFilesList.MasterTemplate.AllowColumnReorder = False
        Me.uxFilesList.MasterTemplate.AllowDeleteRow = False
        Me.uxFilesList.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        tc.EnableHeaderCheckBox = True
        tc.FieldName = "Selected"
        tc.HeaderText = String.Empty
        tc.Name = "Select"
        tc.ReadOnly = True
        tc.Width = 49
        GridViewCommandColumn1.FieldName = "Docs"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = CType(resources.GetObject("GridViewCommandColumn1.Image"), System.Drawing.Image)
        GridViewCommandColumn1.Name = "Docs"
        GridViewCommandColumn1.Width = 55
        GridViewTextBoxColumn10.FieldName = "DocsCount"
        GridViewTextBoxColumn10.HeaderText = "Docs Count"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "DocsCount"
        GridViewTextBoxColumn10.Width = 48
        GridViewTextBoxColumn11.FieldName = "fileNo"
        GridViewTextBoxColumn11.HeaderText = "File Number"
        GridViewTextBoxColumn11.Name = "FileNo"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 116
        GridViewTextBoxColumn12.FieldName = "TrackingNo"
        GridViewTextBoxColumn12.HeaderText = "Tracking Num"
        GridViewTextBoxColumn12.Name = "column3"
        GridViewTextBoxColumn12.ReadOnly = True
        GridViewTextBoxColumn12.Width = 162
        GridViewTextBoxColumn13.FieldName = "PropertyAddress"
        GridViewTextBoxColumn13.HeaderText = "Property Address"
        GridViewTextBoxColumn13.Name = "column1"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.RowSpan = 40
        GridViewTextBoxColumn13.Width = 370
        GridViewTextBoxColumn14.FieldName = "PolicyDate"
        GridViewTextBoxColumn14.FormatString = "{0:MM/dd/yyyy hh:mm:ss tt}"
        GridViewTextBoxColumn14.HeaderText = "Policy Date"
        GridViewTextBoxColumn14.Name = "PolicyDate"
        GridViewTextBoxColumn14.Width = 91
        GridViewDecimalColumn1.FieldName = "TotalPremium"
        GridViewDecimalColumn1.FormatString = "{0:C}"
        GridViewDecimalColumn1.HeaderText = "Premium"
        GridViewDecimalColumn1.Name = "TotalPremium"
        GridViewDecimalColumn1.Width = 120
        GridViewDecimalColumn2.FieldName = "RemitAmount"
        GridViewDecimalColumn2.FormatString = "{0:C}"
        GridViewDecimalColumn2.HeaderText = "Remit Amount"
        GridViewDecimalColumn2.Name = "RemitAmount"
        GridViewDecimalColumn2.ThousandsSeparator = True
        GridViewDecimalColumn2.Width = 109
        GridViewTextBoxColumn2.FieldName = "ccMasterID"
        GridViewTextBoxColumn2.HeaderText = "ccMasterID"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "column2"
        GridViewTextBoxColumn2.ReadOnly = True
        Me.uxFilesList.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {tc, GridViewCommandColumn1, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn2})
        Me.uxFilesList.MasterTemplate.EnableGrouping = False
        Me.uxFilesList.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxFilesList.Name = "uxFilesList"
        Me.uxFilesList.Size = New System.Drawing.Size(1086, 365)
        Me.uxFilesList.TabIndex = 25
        '
        'btnList
        '
        Me.btnList.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnList.Location = New System.Drawing.Point(550, 60)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(114, 28)
        Me.btnList.TabIndex = 28
        Me.btnList.Text = "List Files"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(387, 61)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(22, 21)
        Me.RadLabel2.TabIndex = 24
        Me.RadLabel2.Text = "To"
        '
        'uxToDate
        '
        Me.uxToDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxToDate.Location = New System.Drawing.Point(415, 60)
        Me.uxToDate.Name = "uxToDate"
        Me.uxToDate.Size = New System.Drawing.Size(114, 23)
        Me.uxToDate.TabIndex = 23
        Me.uxToDate.TabStop = False
        Me.uxToDate.Text = "10/3/2018"
        Me.uxToDate.Value = New Date(2018, 10, 3, 13, 32, 3, 329)
        '
        'uxFromDate
        '
        Me.uxFromDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(264, 61)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(114, 23)
        Me.uxFromDate.TabIndex = 21
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Text = "10/3/2018"
        Me.uxFromDate.Value = New Date(2018, 10, 3, 13, 32, 3, 329)
        '
        'TheFundRemittance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1095, 647)
        Me.Controls.Add(Me.btnFaticpayment)
        Me.Controls.Add(Me.btnRemittanceHistory)
        Me.Controls.Add(Me.rgMessage)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnReview)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.uxFilesList)
        Me.Controls.Add(Me.ResultWaitingBar)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxToDate)
        Me.Controls.Add(Me.uxFromDate)
        Me.Name = "TheFundRemittance"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "TheFund Remittance"
        CType(Me.btnFaticpayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemittanceHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMessage.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ResultWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesList.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFilesList.ResumeLayout(False)
        Me.uxFilesList.PerformLayout()
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
