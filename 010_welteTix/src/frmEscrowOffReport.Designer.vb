<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEscrowOffReport
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn5 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn6 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn7 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn8 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn9 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewRelation1 As Telerik.WinControls.UI.GridViewRelation = New Telerik.WinControls.UI.GridViewRelation()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEscrowOffReport))
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn10 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn11 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn12 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn13 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.uxReport = New Telerik.WinControls.UI.RadGridView()
        Me.rdWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxToDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.uxDetail = New Telerik.WinControls.UI.RadGridView()
        Me.btnSync = New Telerik.WinControls.UI.RadButton()
        CType(Me.GridViewTemplate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReport.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxReport.SuspendLayout()
        CType(Me.rdWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDetail.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSync, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GridViewTemplate1
        '
        Me.GridViewTemplate1.AllowAddNewRow = False
        Me.GridViewTemplate1.AllowDeleteRow = False
        Me.GridViewTemplate1.AllowEditRow = False
        Me.GridViewTemplate1.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "CloseOffcr"
        GridViewTextBoxColumn1.HeaderText = "Closing Officer"
        GridViewTextBoxColumn1.Name = "CloseOffcr"
        GridViewTextBoxColumn1.VisibleInColumnChooser = False
        GridViewTextBoxColumn2.FieldName = "fileNo"
        GridViewTextBoxColumn2.HeaderText = "File Number"
        GridViewTextBoxColumn2.Name = "fileNo"
        GridViewDecimalColumn1.FieldName = "Premium"
        GridViewDecimalColumn1.FormatString = "{0:C}"
        GridViewDecimalColumn1.HeaderText = "Premium"
        GridViewDecimalColumn1.Name = "Premium"
        GridViewDecimalColumn2.FieldName = "SetlFeeBuyer"
        GridViewDecimalColumn2.FormatString = "{0:c}"
        GridViewDecimalColumn2.HeaderText = "Settlement Fee Buyer"
        GridViewDecimalColumn2.Name = "SetlFeeBuyer"
        GridViewDecimalColumn3.FieldName = "SetlFeeSeller"
        GridViewDecimalColumn3.FormatString = "{0:c}"
        GridViewDecimalColumn3.HeaderText = "Settlement Fee Seller"
        GridViewDecimalColumn3.Name = "SetlFeeSeller"
        GridViewDecimalColumn4.FieldName = "UPSFee"
        GridViewDecimalColumn4.FormatString = "{0:c}"
        GridViewDecimalColumn4.HeaderText = "UPS Fee"
        GridViewDecimalColumn4.Name = "UPSFee"
        GridViewTextBoxColumn3.FieldName = "CustCode"
        GridViewTextBoxColumn3.HeaderText = "CustCode"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "CustCode"
        GridViewTextBoxColumn4.FieldName = "CustPhone"
        GridViewTextBoxColumn4.HeaderText = "CustPhone"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "CustPhone"
        GridViewTextBoxColumn5.FieldName = "CustEmail"
        GridViewTextBoxColumn5.HeaderText = "CustEmail"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "CustEmail"
        Me.GridViewTemplate1.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.GridViewTemplate1.EnableGrouping = False
        Me.GridViewTemplate1.ViewDefinition = TableViewDefinition1
        '
        'uxReport
        '
        Me.uxReport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxReport.Controls.Add(Me.rdWaitingBar)
        Me.uxReport.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxReport.Location = New System.Drawing.Point(13, 127)
        '
        '
        '
        Me.uxReport.MasterTemplate.AllowAddNewRow = False
        Me.uxReport.MasterTemplate.AllowDeleteRow = False
        Me.uxReport.MasterTemplate.AllowEditRow = False
        Me.uxReport.MasterTemplate.AutoGenerateColumns = False
        Me.uxReport.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn6.FieldName = "CloseOffcr"
        GridViewTextBoxColumn6.HeaderText = "Closing Officer"
        GridViewTextBoxColumn6.Name = "CloseOffcr"
        GridViewTextBoxColumn6.Width = 144
        GridViewTextBoxColumn7.FieldName = "CustCode"
        GridViewTextBoxColumn7.HeaderText = "Realtor Name"
        GridViewTextBoxColumn7.Name = "CustCode"
        GridViewTextBoxColumn7.Width = 139
        GridViewTextBoxColumn8.FieldName = "CustEmail"
        GridViewTextBoxColumn8.HeaderText = "Realtor Email"
        GridViewTextBoxColumn8.Name = "CustEmail"
        GridViewTextBoxColumn8.Width = 112
        GridViewTextBoxColumn9.FieldName = "CustPhone"
        GridViewTextBoxColumn9.HeaderText = "Realtor Phone"
        GridViewTextBoxColumn9.Name = "CustPhone"
        GridViewTextBoxColumn9.Width = 115
        GridViewTextBoxColumn10.FieldName = "ClosedFiles"
        GridViewTextBoxColumn10.HeaderText = "Closed Files"
        GridViewTextBoxColumn10.Name = "ClosedFiles"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 102
        GridViewDecimalColumn5.FieldName = "AvgPremium"
        GridViewDecimalColumn5.FormatString = "{0:c}"
        GridViewDecimalColumn5.HeaderText = "Average Premium"
        GridViewDecimalColumn5.Name = "AvgPremium"
        GridViewDecimalColumn5.Width = 122
        GridViewDecimalColumn6.FieldName = "TotalPremium"
        GridViewDecimalColumn6.FormatString = "{0:c}"
        GridViewDecimalColumn6.HeaderText = "Total Premium"
        GridViewDecimalColumn6.Name = "TotalPremium"
        GridViewDecimalColumn6.Width = 114
        GridViewDecimalColumn7.FieldName = "AvgSetlFeeBuyer"
        GridViewDecimalColumn7.FormatString = "{0:c}"
        GridViewDecimalColumn7.HeaderText = "Avg. Settlement Fee Buyer"
        GridViewDecimalColumn7.Name = "AvgSetlFeeBuyer"
        GridViewDecimalColumn7.Width = 186
        GridViewDecimalColumn8.FieldName = "AvgSetlFeeSeller"
        GridViewDecimalColumn8.FormatString = "{0:c}"
        GridViewDecimalColumn8.HeaderText = "Avg. Settlement Fee Seller"
        GridViewDecimalColumn8.Name = "AvgSetlFeeSeller"
        GridViewDecimalColumn8.Width = 167
        GridViewDecimalColumn9.FieldName = "AvgUPSFee"
        GridViewDecimalColumn9.FormatString = "{0:c}"
        GridViewDecimalColumn9.HeaderText = "Avg. UPS Fee"
        GridViewDecimalColumn9.Name = "AvgUPSFee"
        GridViewDecimalColumn9.Width = 31
        Me.uxReport.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewDecimalColumn5, GridViewDecimalColumn6, GridViewDecimalColumn7, GridViewDecimalColumn8, GridViewDecimalColumn9})
        Me.uxReport.MasterTemplate.EnableGrouping = False
        Me.uxReport.MasterTemplate.Templates.AddRange(New Telerik.WinControls.UI.GridViewTemplate() {Me.GridViewTemplate1})
        Me.uxReport.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxReport.Name = "uxReport"
        GridViewRelation1.ChildColumnNames = CType(resources.GetObject("GridViewRelation1.ChildColumnNames"), System.Collections.Specialized.StringCollection)
        GridViewRelation1.ChildTemplate = Me.GridViewTemplate1
        GridViewRelation1.ParentColumnNames = CType(resources.GetObject("GridViewRelation1.ParentColumnNames"), System.Collections.Specialized.StringCollection)
        GridViewRelation1.ParentTemplate = Me.uxReport.MasterTemplate
        Me.uxReport.Relations.AddRange(New Telerik.WinControls.UI.GridViewRelation() {GridViewRelation1})
        Me.uxReport.Size = New System.Drawing.Size(1265, 443)
        Me.uxReport.TabIndex = 1
        '
        'rdWaitingBar
        '
        Me.rdWaitingBar.BackColor = System.Drawing.Color.White
        Me.rdWaitingBar.Location = New System.Drawing.Point(367, 90)
        Me.rdWaitingBar.Name = "rdWaitingBar"
        Me.rdWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.rdWaitingBar.TabIndex = 1
        Me.rdWaitingBar.Text = "RadWaitingBar1"
        Me.rdWaitingBar.Visible = False
        Me.rdWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.rdWaitingBar.WaitingSpeed = 50
        Me.rdWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.btnSearch)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.uxToDate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.uxFromDate)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadGroupBox1.HeaderText = "Criteria"
        Me.RadGroupBox1.Location = New System.Drawing.Point(56, 13)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(636, 73)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Criteria"
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSearch.Location = New System.Drawing.Point(414, 28)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(110, 24)
        Me.btnSearch.TabIndex = 4
        Me.btnSearch.Text = "Get Report"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(214, 28)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "To Date:"
        '
        'uxToDate
        '
        Me.uxToDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxToDate.Location = New System.Drawing.Point(275, 27)
        Me.uxToDate.Name = "uxToDate"
        Me.uxToDate.Size = New System.Drawing.Size(112, 23)
        Me.uxToDate.TabIndex = 2
        Me.uxToDate.TabStop = False
        Me.uxToDate.Text = "2/10/2020"
        Me.uxToDate.Value = New Date(2020, 2, 10, 14, 19, 29, 396)
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(6, 29)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(72, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "From Date:"
        '
        'uxFromDate
        '
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(76, 28)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(112, 23)
        Me.uxFromDate.TabIndex = 0
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Text = "2/10/2020"
        Me.uxFromDate.Value = New Date(2020, 2, 10, 14, 19, 29, 396)
        '
        'btnExport
        '
        Me.btnExport.Image = My.Resources.Resources.excel
        Me.btnExport.Location = New System.Drawing.Point(878, 89)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(30, 32)
        Me.btnExport.TabIndex = 2
        '
        'uxDetail
        '
        Me.uxDetail.Location = New System.Drawing.Point(730, 148)
        '
        '
        '
        Me.uxDetail.MasterTemplate.AllowAddNewRow = False
        Me.uxDetail.MasterTemplate.AllowDeleteRow = False
        Me.uxDetail.MasterTemplate.AllowEditRow = False
        Me.uxDetail.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn11.FieldName = "CloseOffcr"
        GridViewTextBoxColumn11.HeaderText = "Closing Officer"
        GridViewTextBoxColumn11.Name = "CloseOffcr"
        GridViewTextBoxColumn11.Width = 120
        GridViewTextBoxColumn12.FieldName = "fileNo"
        GridViewTextBoxColumn12.HeaderText = "File Number"
        GridViewTextBoxColumn12.Name = "fileNo"
        GridViewTextBoxColumn12.Width = 120
        GridViewDecimalColumn10.FieldName = "Premium"
        GridViewDecimalColumn10.FormatString = "{0:c}"
        GridViewDecimalColumn10.HeaderText = "Premium Value"
        GridViewDecimalColumn10.Name = "Premium"
        GridViewDecimalColumn10.Width = 140
        GridViewDecimalColumn11.FieldName = "SetlFeeBuyer"
        GridViewDecimalColumn11.FormatString = "{0:c}"
        GridViewDecimalColumn11.HeaderText = "Settlement Fee Buyer"
        GridViewDecimalColumn11.Name = "SetlFeeBuyer"
        GridViewDecimalColumn11.Width = 150
        GridViewDecimalColumn12.FieldName = "SetlFeeSeller"
        GridViewDecimalColumn12.FormatString = "{0:c}"
        GridViewDecimalColumn12.HeaderText = "Settlement Fee Seller"
        GridViewDecimalColumn12.Name = "SetlFeeSeller"
        GridViewDecimalColumn12.Width = 150
        GridViewDecimalColumn13.FieldName = "UPSFee"
        GridViewDecimalColumn13.FormatString = "{0:c}"
        GridViewDecimalColumn13.HeaderText = "UPS Fee"
        GridViewDecimalColumn13.Name = "UPSFee"
        GridViewDecimalColumn13.Width = 130
        Me.uxDetail.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewDecimalColumn10, GridViewDecimalColumn11, GridViewDecimalColumn12, GridViewDecimalColumn13})
        Me.uxDetail.MasterTemplate.EnableGrouping = False
        Me.uxDetail.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxDetail.Name = "uxDetail"
        Me.uxDetail.Size = New System.Drawing.Size(200, 200)
        Me.uxDetail.TabIndex = 3
        Me.uxDetail.Visible = False
        '
        'btnSync
        '
        Me.btnSync.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSync.Location = New System.Drawing.Point(759, 89)
        Me.btnSync.Name = "btnSync"
        Me.btnSync.Size = New System.Drawing.Size(94, 32)
        Me.btnSync.TabIndex = 4
        Me.btnSync.Text = "Sync"
        '
        'frmEscrowOffReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1290, 594)
        Me.Controls.Add(Me.btnSync)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.uxReport)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxDetail)
        Me.Name = "frmEscrowOffReport"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmEscrowOffReport"
        CType(Me.GridViewTemplate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReport.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxReport.ResumeLayout(False)
        Me.uxReport.PerformLayout()
        CType(Me.rdWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDetail.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDetail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSync, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxReport As Telerik.WinControls.UI.RadGridView
    Friend WithEvents GridViewTemplate1 As Telerik.WinControls.UI.GridViewTemplate
    Friend WithEvents btnExport As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDetail As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnSync As Telerik.WinControls.UI.RadButton
    Friend WithEvents rdWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
