Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Partial Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim SelectColumn As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim JalrovioFileCol As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim jalrovioTrackingNo As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim JalrovioLocationCol As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim PolicyDateCol As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TotalPremium As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim RemitAmount As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim column4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim column2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim SelectColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JALROVIORemittanceList))
        Dim DocsCountCol As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim fileNo As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim Tracking As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim location As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim datecolumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim fatictotalPremium As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim fatcRemitAmount As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim column3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxToDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.rgMessage = New Telerik.WinControls.UI.RadGridView()
        Me.ResultWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        Me.btnReview = New Telerik.WinControls.UI.RadButton()
        Me.btnList = New Telerik.WinControls.UI.RadButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.uxFilesList = New Telerik.WinControls.UI.RadGridView()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.btnRemittanceHistory = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.btnFaticpayment = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMessage.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgMessage.SuspendLayout()
        CType(Me.ResultWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnReview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesList.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFilesList.SuspendLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemittanceHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFaticpayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxFromDate
        '
        Me.uxFromDate.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(269, 41)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(114, 23)
        Me.uxFromDate.TabIndex = 1
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Text = "10/3/2018"
        Me.uxFromDate.Value = New Date(2018, 10, 3, 13, 32, 3, 329)
        '
        'uxToDate
        '
        Me.uxToDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxToDate.Location = New System.Drawing.Point(420, 40)
        Me.uxToDate.Name = "uxToDate"
        Me.uxToDate.Size = New System.Drawing.Size(114, 23)
        Me.uxToDate.TabIndex = 2
        Me.uxToDate.TabStop = False
        Me.uxToDate.Text = "10/3/2018"
        Me.uxToDate.Value = New Date(2018, 10, 3, 13, 32, 3, 329)
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(392, 41)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(22, 21)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "To"
        '
        'rgMessage
        '
        Me.rgMessage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgMessage.AutoSizeRows = True
        Me.rgMessage.Controls.Add(Me.ResultWaitingBar)
        Me.rgMessage.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgMessage.Location = New System.Drawing.Point(13, 162)
        Me.rgMessage.MasterTemplate.AllowAddNewRow = False
        Me.rgMessage.MasterTemplate.AllowDeleteRow = False
        Me.rgMessage.MasterTemplate.AllowEditRow = False
        Me.rgMessage.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        SelectColumn.FieldName = "readyToRemit"
        SelectColumn.HeaderText = String.Empty
        SelectColumn.Name = "readyToRemit"
        SelectColumn.ReadOnly = True
        SelectColumn.Width = 37
        JalrovioFileCol.FieldName = "FileNo"
        JalrovioFileCol.HeaderText = "File Number"
        JalrovioFileCol.Name = "FileNo"
        JalrovioFileCol.Width = 84
        jalrovioTrackingNo.FieldName = "TrackingNo"
        jalrovioTrackingNo.HeaderText = "Tracking No"
        jalrovioTrackingNo.Name = "TrackingNo"
        jalrovioTrackingNo.Width = 86
        JalrovioLocationCol.FieldName = "PropertyAddress"
        JalrovioLocationCol.HeaderText = "Property Address"
        JalrovioLocationCol.Name = "PropertyAddress"
        JalrovioLocationCol.Width = 174
        PolicyDateCol.FieldName = "PolicyDate"
        PolicyDateCol.FormatString = "{0:MM/dd/yyyy hh:mm:ss tt}"
        PolicyDateCol.HeaderText = "Policy Date"
        PolicyDateCol.Name = "PolicyDate"
        PolicyDateCol.Width = 86
        TotalPremium.FieldName = "TotalPremium"
        TotalPremium.FormatString = "{0:C}"
        TotalPremium.HeaderText = "Premium"
        TotalPremium.Name = "TotalPremium"
        TotalPremium.Width = 132
        RemitAmount.FieldName = "RemitAmount"
        RemitAmount.FormatString = "{0:C}"
        RemitAmount.HeaderText = "Remit Amount"
        RemitAmount.Name = "RemitAmount"
        RemitAmount.ThousandsSeparator = True
        RemitAmount.Width = 99
        column4.FieldName = "orderNumber"
        column4.HeaderText = "Order Number"
        column4.Name = "column4"
        column4.Width = 103
        column2.FieldName = "Message"
        column2.HeaderText = "Status"
        column2.Name = "column2"
        column2.RowSpan = 40
        column2.Width = 232
        column2.WrapText = True
        Me.rgMessage.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {SelectColumn, JalrovioFileCol, jalrovioTrackingNo, JalrovioLocationCol, PolicyDateCol, TotalPremium, RemitAmount, column4, column2})
        Me.rgMessage.MasterTemplate.EnableGrouping = False
        Me.rgMessage.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgMessage.Name = "rgMessage"
        Me.rgMessage.Size = New System.Drawing.Size(1046, 357)
        Me.rgMessage.TabIndex = 9
        Me.rgMessage.Visible = False
        '
        'ResultWaitingBar
        '
        Me.ResultWaitingBar.BackColor = System.Drawing.Color.White
        Me.ResultWaitingBar.Location = New System.Drawing.Point(388, 170)
        Me.ResultWaitingBar.Name = "ResultWaitingBar"
        Me.ResultWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.ResultWaitingBar.TabIndex = 1
        Me.ResultWaitingBar.Text = "RadWaitingBar1"
        Me.ResultWaitingBar.Visible = False
        Me.ResultWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.ResultWaitingBar.WaitingSpeed = 50
        Me.ResultWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.ResultWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.ResultWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.ResultWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'btnSubmit
        '
        Me.btnSubmit.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnSubmit.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnSubmit.Location = New System.Drawing.Point(862, 525)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(100, 24)
        Me.btnSubmit.TabIndex = 5
        Me.btnSubmit.Text = "Remit"
        '
        'btnReview
        '
        Me.btnReview.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnReview.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnReview.Location = New System.Drawing.Point(753, 525)
        Me.btnReview.Name = "btnReview"
        Me.btnReview.Size = New System.Drawing.Size(103, 24)
        Me.btnReview.TabIndex = 6
        Me.btnReview.Text = "Review Files"
        '
        'btnList
        '
        Me.btnList.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnList.Location = New System.Drawing.Point(555, 39)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(94, 24)
        Me.btnList.TabIndex = 8
        Me.btnList.Text = "List Files"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.jalsalor_250
        Me.PictureBox1.Location = New System.Drawing.Point(13, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.TabIndex = 10
        Me.PictureBox1.TabStop = False
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.Image = My.Resources.Resources.excel
        Me.btnExport.Location = New System.Drawing.Point(1030, 125)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(26, 26)
        Me.btnExport.TabIndex = 0
        CType(Me.btnExport.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.excel
        CType(Me.btnExport.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "Export to Excel"
        '
        'uxFilesList
        '
        Me.uxFilesList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxFilesList.Controls.Add(Me.uxFilesWaitingBar)
        Me.uxFilesList.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFilesList.Location = New System.Drawing.Point(13, 154)
        Me.uxFilesList.MasterTemplate.AllowAddNewRow = False
        Me.uxFilesList.MasterTemplate.AllowColumnReorder = False
        Me.uxFilesList.MasterTemplate.AllowDeleteRow = False
        Me.uxFilesList.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        SelectColumn2.EnableHeaderCheckBox = True
        SelectColumn2.FieldName = "Selected"
        SelectColumn2.HeaderText = String.Empty
        SelectColumn2.Name = "Select"
        SelectColumn2.Width = 47
        GridViewCommandColumn1.FieldName = "Docs"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = CType(resources.GetObject("GridViewCommandColumn1.Image"), System.Drawing.Image)
        GridViewCommandColumn1.Name = "Docs"
        GridViewCommandColumn1.Width = 53
        DocsCountCol.FieldName = "DocsCount"
        DocsCountCol.HeaderText = "Docs Count"
        DocsCountCol.IsVisible = False
        DocsCountCol.Name = "DocsCount"
        DocsCountCol.Width = 48
        fileNo.FieldName = "fileNo"
        fileNo.HeaderText = "File Number"
        fileNo.Name = "FileNo"
        fileNo.ReadOnly = True
        fileNo.Width = 112
        Tracking.FieldName = "TrackingNo"
        Tracking.HeaderText = "Tracking Num"
        Tracking.Name = "column3"
        Tracking.ReadOnly = True
        Tracking.Width = 156
        location.FieldName = "PropertyAddress"
        location.HeaderText = "Property Address"
        location.Name = "column1"
        location.ReadOnly = True
        location.RowSpan = 40
        location.Width = 356
        datecolumn.FieldName = "PolicyDate"
        datecolumn.FormatString = "{0:MM/dd/yyyy hh:mm:ss tt}"
        datecolumn.HeaderText = "Policy Date"
        datecolumn.Name = "PolicyDate"
        datecolumn.Width = 88
        fatictotalPremium.FieldName = "TotalPremium"
        fatictotalPremium.FormatString = "{0:C}"
        fatictotalPremium.HeaderText = "Premium"
        fatictotalPremium.Name = "TotalPremium"
        fatictotalPremium.Width = 116
        fatcRemitAmount.FieldName = "RemitAmount"
        fatcRemitAmount.FormatString = "{0:C}"
        fatcRemitAmount.HeaderText = "Remit Amount"
        fatcRemitAmount.Name = "RemitAmount"
        fatcRemitAmount.ThousandsSeparator = True
        fatcRemitAmount.Width = 104
        column3.FieldName = "ccMasterID"
        column3.HeaderText = "ccMasterID"
        column3.IsVisible = False
        column3.Name = "column2"
        column3.ReadOnly = True
        Me.uxFilesList.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {SelectColumn2, GridViewCommandColumn1, DocsCountCol, fileNo, Tracking, location, datecolumn, fatictotalPremium, fatcRemitAmount, column3})
        Me.uxFilesList.MasterTemplate.EnableGrouping = False
        Me.uxFilesList.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxFilesList.Name = "uxFilesList"
        Me.uxFilesList.Size = New System.Drawing.Size(1046, 365)
        Me.uxFilesList.TabIndex = 4
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxFilesWaitingBar.Location = New System.Drawing.Point(371, 143)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxFilesWaitingBar.TabIndex = 10
        Me.uxFilesWaitingBar.Text = "RadWaitingBar1"
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(269, 12)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(162, 21)
        Me.RadLabel1.TabIndex = 11
        Me.RadLabel1.Text = "Policy Issued Date Range:"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(269, 117)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 16
        Me.btnCredentials.TabStop = False
        '
        'btnRemittanceHistory
        '
        Me.btnRemittanceHistory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnRemittanceHistory.Location = New System.Drawing.Point(750, 125)
        Me.btnRemittanceHistory.Name = "btnRemittanceHistory"
        Me.btnRemittanceHistory.Size = New System.Drawing.Size(134, 24)
        Me.btnRemittanceHistory.TabIndex = 17
        Me.btnRemittanceHistory.Text = "Remittance History"
        '
        'btnClose
        '
        Me.btnClose.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnClose.Location = New System.Drawing.Point(968, 525)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(92, 24)
        Me.btnClose.TabIndex = 18
        Me.btnClose.Text = "Close"
        '
        'btnFaticpayment
        '
        Me.btnFaticpayment.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnFaticpayment.Location = New System.Drawing.Point(890, 125)
        Me.btnFaticpayment.Name = "btnFaticpayment"
        Me.btnFaticpayment.Size = New System.Drawing.Size(134, 24)
        Me.btnFaticpayment.TabIndex = 19
        Me.btnFaticpayment.Text = "Payment"
        '
        'JALROVIORemittanceList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1071, 555)
        Me.Controls.Add(Me.btnFaticpayment)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRemittanceHistory)
        Me.Controls.Add(Me.btnCredentials)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.rgMessage)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.btnReview)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.uxFilesList)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxToDate)
        Me.Controls.Add(Me.uxFromDate)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(800, 500)
        Me.Name = "JALROVIORemittanceList"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JalsaLor Remittance"
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMessage.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMessage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgMessage.ResumeLayout(False)
        Me.rgMessage.PerformLayout()
        CType(Me.ResultWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnReview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesList.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFilesList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFilesList.ResumeLayout(False)
        Me.uxFilesList.PerformLayout()
        CType(Me.uxFilesWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemittanceHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFaticpayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
