<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FidelityePay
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketAgent = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBanks = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxPendingFiles = New Telerik.WinControls.UI.RadGridView()
        Me.ordersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.AgentsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnPay = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTotalFiles = New Telerik.WinControls.UI.RadLabel()
        Me.lblePayAmt = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBanks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPendingFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPendingFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPendingFiles.SuspendLayout()
        CType(Me.ordersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AgentsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblePayAmt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.welteTix.My.Resources.Resources.fidelity_logo_250
        Me.PictureBox1.Location = New System.Drawing.Point(723, 7)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(266, 158)
        Me.PictureBox1.TabIndex = 44
        Me.PictureBox1.TabStop = False
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel5.Location = New System.Drawing.Point(360, 667)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(38, 20)
        Me.RadLabel5.TabIndex = 43
        Me.RadLabel5.Text = "Bank:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel4.Location = New System.Drawing.Point(18, 73)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(88, 20)
        Me.RadLabel4.TabIndex = 40
        Me.RadLabel4.Text = "Issuing Agent:"
        '
        'uxJacketAgent
        '
        Me.uxJacketAgent.DefaultItemsCountInDropDown = 9
        Me.uxJacketAgent.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketAgent.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketAgent.Location = New System.Drawing.Point(103, 71)
        Me.uxJacketAgent.Name = "uxJacketAgent"
        Me.uxJacketAgent.Size = New System.Drawing.Size(614, 23)
        Me.uxJacketAgent.TabIndex = 41
        '
        'uxBanks
        '
        Me.uxBanks.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBanks.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBanks.Location = New System.Drawing.Point(401, 667)
        Me.uxBanks.Name = "uxBanks"
        Me.uxBanks.Size = New System.Drawing.Size(268, 23)
        Me.uxBanks.TabIndex = 42
        '
        'uxPendingFiles
        '
        Me.uxPendingFiles.Controls.Add(Me.ordersWaitingBar)
        Me.uxPendingFiles.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPendingFiles.Location = New System.Drawing.Point(6, 171)
        '
        'uxPendingFiles
        '
        Me.uxPendingFiles.MasterTemplate.AllowAddNewRow = False
        Me.uxPendingFiles.MasterTemplate.AllowDeleteRow = False
        Me.uxPendingFiles.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.AllowFiltering = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 26
        GridViewTextBoxColumn1.FieldName = "FileNumber"
        GridViewTextBoxColumn1.HeaderText = "FileNumber"
        GridViewTextBoxColumn1.Name = "FileNumber"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 149
        GridViewTextBoxColumn2.FieldName = "RPeriod"
        GridViewTextBoxColumn2.HeaderText = "Reporting Period"
        GridViewTextBoxColumn2.Name = "ReportingPeriod"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 133
        GridViewDecimalColumn1.AllowFiltering = False
        GridViewDecimalColumn1.FieldName = "FileAmount"
        GridViewDecimalColumn1.FormatString = "{0:C}"
        GridViewDecimalColumn1.HeaderText = "File Amount"
        GridViewDecimalColumn1.Name = "FileAmount"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.Width = 115
        GridViewDecimalColumn2.AllowFiltering = False
        GridViewDecimalColumn2.FieldName = "ePayAmount"
        GridViewDecimalColumn2.FormatString = "{0:C}"
        GridViewDecimalColumn2.HeaderText = "ePay Amount"
        GridViewDecimalColumn2.Name = "ePayAmount"
        GridViewDecimalColumn2.Width = 108
        GridViewTextBoxColumn3.AllowFiltering = False
        GridViewTextBoxColumn3.FieldName = "FilePremiumAmount"
        GridViewTextBoxColumn3.FormatString = "{0:C}"
        GridViewTextBoxColumn3.HeaderText = "Premium Amount"
        GridViewTextBoxColumn3.Name = "FilePremiumAmount"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 149
        GridViewTextBoxColumn4.AllowFiltering = False
        GridViewTextBoxColumn4.FieldName = "FileOtherFeeAmount "
        GridViewTextBoxColumn4.FormatString = "{0:C}"
        GridViewTextBoxColumn4.HeaderText = "OtherFee"
        GridViewTextBoxColumn4.Name = "FileOtherFeeAmount "
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn4.Width = 119
        GridViewTextBoxColumn5.FieldName = "FileStatus"
        GridViewTextBoxColumn5.HeaderText = "File Status"
        GridViewTextBoxColumn5.Name = "FileStatus"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 113
        GridViewCommandColumn1.DefaultText = "Edit"
        GridViewCommandColumn1.FieldName = "Edit"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Edit"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 52
        Me.uxPendingFiles.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn1})
        Me.uxPendingFiles.MasterTemplate.EnableFiltering = True
        Me.uxPendingFiles.MasterTemplate.EnableGrouping = False
        Me.uxPendingFiles.MasterTemplate.EnableSorting = False
        Me.uxPendingFiles.MasterTemplate.ShowFilteringRow = False
        Me.uxPendingFiles.MasterTemplate.ShowHeaderCellButtons = True
        Me.uxPendingFiles.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxPendingFiles.Name = "uxPendingFiles"
        Me.uxPendingFiles.ShowHeaderCellButtons = True
        Me.uxPendingFiles.Size = New System.Drawing.Size(977, 457)
        Me.uxPendingFiles.TabIndex = 45
        '
        'ordersWaitingBar
        '
        Me.ordersWaitingBar.BackColor = System.Drawing.Color.White
        Me.ordersWaitingBar.Location = New System.Drawing.Point(428, 98)
        Me.ordersWaitingBar.Name = "ordersWaitingBar"
        Me.ordersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.ordersWaitingBar.TabIndex = 3
        Me.ordersWaitingBar.Text = "RadWaitingBar1"
        Me.ordersWaitingBar.Visible = False
        Me.ordersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.ordersWaitingBar.WaitingSpeed = 50
        Me.ordersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.LineDots
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel1.Location = New System.Drawing.Point(18, 127)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(139, 20)
        Me.RadLabel1.TabIndex = 46
        Me.RadLabel1.Text = "Pending Payment Files:"
        '
        'uxState
        '
        Me.uxState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxState.Location = New System.Drawing.Point(108, 40)
        Me.uxState.Name = "uxState"
        Me.uxState.Size = New System.Drawing.Size(143, 23)
        Me.uxState.TabIndex = 50
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.RadLabel3.Location = New System.Drawing.Point(67, 40)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(39, 20)
        Me.RadLabel3.TabIndex = 49
        Me.RadLabel3.Text = "State:"
        '
        'AgentsWaitingBar
        '
        Me.AgentsWaitingBar.BackColor = System.Drawing.Color.White
        Me.AgentsWaitingBar.Location = New System.Drawing.Point(244, 25)
        Me.AgentsWaitingBar.Name = "AgentsWaitingBar"
        Me.AgentsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.AgentsWaitingBar.TabIndex = 51
        Me.AgentsWaitingBar.Text = "RadWaitingBar1"
        Me.AgentsWaitingBar.Visible = False
        Me.AgentsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.AgentsWaitingBar.WaitingSpeed = 50
        Me.AgentsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.LineDots
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        Me.DotsRingWaitingBarIndicatorElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement1.UseCompatibleTextRendering = False
        '
        'btnPay
        '
        Me.btnPay.Font = New System.Drawing.Font("Segoe UI", 12.5!)
        Me.btnPay.Location = New System.Drawing.Point(675, 667)
        Me.btnPay.Name = "btnPay"
        Me.btnPay.Size = New System.Drawing.Size(110, 24)
        Me.btnPay.TabIndex = 53
        Me.btnPay.Text = "Pay"
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.BackColor = System.Drawing.Color.Coral
        Me.RadLabel2.Location = New System.Drawing.Point(18, 671)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(20, 20)
        Me.RadLabel2.TabIndex = 54
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(36, 671)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(205, 21)
        Me.RadLabel6.TabIndex = 55
        Me.RadLabel6.Text = "Payment is pending on these files"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(434, 634)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(103, 21)
        Me.RadLabel7.TabIndex = 56
        Me.RadLabel7.Text = "Number of Files:"
        '
        'lblTotalFiles
        '
        Me.lblTotalFiles.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblTotalFiles.Location = New System.Drawing.Point(536, 633)
        Me.lblTotalFiles.Name = "lblTotalFiles"
        Me.lblTotalFiles.Size = New System.Drawing.Size(14, 21)
        Me.lblTotalFiles.TabIndex = 57
        Me.lblTotalFiles.Text = "0"
        '
        'lblePayAmt
        '
        Me.lblePayAmt.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblePayAmt.Location = New System.Drawing.Point(704, 634)
        Me.lblePayAmt.Name = "lblePayAmt"
        Me.lblePayAmt.Size = New System.Drawing.Size(21, 21)
        Me.lblePayAmt.TabIndex = 59
        Me.lblePayAmt.Text = "$0"
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel10.Location = New System.Drawing.Point(584, 635)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(122, 21)
        Me.RadLabel10.TabIndex = 58
        Me.RadLabel10.Text = "Total ePay Amount:"
        '
        'FidelityePay
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 704)
        Me.Controls.Add(Me.lblePayAmt)
        Me.Controls.Add(Me.RadLabel10)
        Me.Controls.Add(Me.lblTotalFiles)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.btnPay)
        Me.Controls.Add(Me.AgentsWaitingBar)
        Me.Controls.Add(Me.uxState)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxJacketAgent)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxPendingFiles)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.uxBanks)
        Me.Name = "FidelityePay"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "FidelityePay"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBanks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPendingFiles.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPendingFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPendingFiles.ResumeLayout(False)
        Me.uxPendingFiles.PerformLayout()
        CType(Me.ordersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AgentsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblePayAmt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketAgent As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBanks As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPendingFiles As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ordersWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents AgentsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents btnPay As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblTotalFiles As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblePayAmt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
End Class
