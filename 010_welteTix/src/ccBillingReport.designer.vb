Partial Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewDateTimeColumn4 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxRunReport = New Telerik.WinControls.UI.RadButton()
        Me.uxPrintReport = New Telerik.WinControls.UI.RadButton()
        Me.uxFileGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxNotificationFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotificationThruDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxInvoiceReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxFileTypeAll = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeSecongMtg = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeEmd = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeQuote = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeUninsured = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileTypeInsured = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileStatusGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxFileStatusOpen = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileStatusAll = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileStatusCanceled = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxFileStatusClosed = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxInvoicingReportGroup = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxInvoicingDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxInvoiceReportButton = New Telerik.WinControls.UI.RadButton()
        Me.uxFileReportGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLabelSecondMtgCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelEmdCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelCanceledCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelQuoteCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelUninsuredCount = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelInsuredCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelSecongMtg = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelQuote = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelEmd = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelInsured = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelUninsured = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelAll = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLabelTotalCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelClosedCount = New Telerik.WinControls.UI.RadLabel()
        Me.uxLabelOpenCount = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxExportExcel = New Telerik.WinControls.UI.RadButton()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.uxInvoicingGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxInvoicingNoteLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxRunReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrintReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotificationFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotificationThruDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxInvoiceReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFileTypeGroupBox.SuspendLayout()
        CType(Me.uxFileTypeAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeSecongMtg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeEmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeUninsured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypeInsured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileStatusGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFileStatusGroupBox.SuspendLayout()
        CType(Me.uxFileStatusOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileStatusAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileStatusCanceled, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileStatusClosed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvoicingReportGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxInvoicingReportGroup.SuspendLayout()
        CType(Me.uxInvoicingDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvoiceReportButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileReportGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFileReportGroupBox.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxLabelSecondMtgCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelEmdCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelCanceledCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelQuoteCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelUninsuredCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelInsuredCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelSecongMtg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelQuote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelEmd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelInsured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelUninsured, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxLabelTotalCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelClosedCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLabelOpenCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxExportExcel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvoicingGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInvoicingGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxInvoicingNoteLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxRunReport
        '
        Me.uxRunReport.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRunReport.Location = New System.Drawing.Point(306, 24)
        Me.uxRunReport.Name = "uxRunReport"
        Me.uxRunReport.Size = New System.Drawing.Size(91, 24)
        Me.uxRunReport.TabIndex = 11
        Me.uxRunReport.TabStop = False
        Me.uxRunReport.Text = "Run"
        '
        'uxPrintReport
        '
        Me.uxPrintReport.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxPrintReport.Location = New System.Drawing.Point(1092, 14)
        Me.uxPrintReport.Name = "uxPrintReport"
        Me.uxPrintReport.Size = New System.Drawing.Size(110, 37)
        Me.uxPrintReport.TabIndex = 8
        Me.uxPrintReport.Text = "Print"
        '
        'uxFileGrid
        '
        Me.uxFileGrid.AutoSizeRows = True
        Me.uxFileGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFileGrid.Location = New System.Drawing.Point(0, 73)
        Me.uxFileGrid.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxFileGrid
        '
        Me.uxFileGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxFileGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxFileGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxFileGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxFileGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxFileGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewDateTimeColumn1.FieldName = "ccmaster.ORDMADEDAT"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn1.FormatString = "{0: MM/dd/yyyy}"
        GridViewDateTimeColumn1.HeaderText = "Date Created"
        GridViewDateTimeColumn1.Name = "ORDMADEDAT"
        GridViewDateTimeColumn1.ReadOnly = True
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 150
        GridViewDateTimeColumn2.FieldName = "ccmaster.CLOSEDATE"
        GridViewDateTimeColumn2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn2.FormatString = "{0: MM/dd/yyyy}"
        GridViewDateTimeColumn2.HeaderText = "Closing Date"
        GridViewDateTimeColumn2.Name = "CLOSEDATE"
        GridViewDateTimeColumn2.ReadOnly = True
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 150
        GridViewTextBoxColumn1.FieldName = "ccmaster.FILENO"
        GridViewTextBoxColumn1.HeaderText = "File Number"
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.Name = "FILENO"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "ccmaster.TRACKNAME"
        GridViewTextBoxColumn2.HeaderText = "Tracking Information"
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "TRACKNAME"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 200
        GridViewTextBoxColumn3.FieldName = "prop.PROPSTREET"
        GridViewTextBoxColumn3.HeaderText = "Property Address"
        GridViewTextBoxColumn3.Multiline = True
        GridViewTextBoxColumn3.Name = "PROPADD"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 240
        GridViewTextBoxColumn4.FieldName = "ccmaster.FILESTATUS"
        GridViewTextBoxColumn4.HeaderText = "File Status"
        GridViewTextBoxColumn4.Name = "FILESTATUS"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 150
        GridViewTextBoxColumn5.FieldName = "ccmaster.fileType"
        GridViewTextBoxColumn5.HeaderText = "File Type"
        GridViewTextBoxColumn5.Name = "FileType"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 150
        Me.uxFileGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDateTimeColumn1, GridViewDateTimeColumn2, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.uxFileGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxFileGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxFileGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxFileGrid.Name = "uxFileGrid"
        Me.uxFileGrid.ReadOnly = True
        Me.uxFileGrid.ShowGroupPanel = False
        Me.uxFileGrid.ShowGroupPanelScrollbars = False
        Me.uxFileGrid.Size = New System.Drawing.Size(1205, 534)
        Me.uxFileGrid.TabIndex = 0
        Me.uxFileGrid.Visible = False
        '
        'uxNotificationFromDate
        '
        Me.uxNotificationFromDate.CustomFormat = "MM/dd/yyyy"
        Me.uxNotificationFromDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotificationFromDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNotificationFromDate.Location = New System.Drawing.Point(45, 24)
        Me.uxNotificationFromDate.Name = "uxNotificationFromDate"
        Me.uxNotificationFromDate.NullText = "Enter From Date"
        Me.uxNotificationFromDate.Size = New System.Drawing.Size(110, 21)
        Me.uxNotificationFromDate.TabIndex = 50
        Me.uxNotificationFromDate.TabStop = False
        Me.uxNotificationFromDate.Value = New Date(0)
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel14.Location = New System.Drawing.Point(157, 25)
        Me.RadLabel14.Name = "RadLabel14"
        '
        'RadLabel14
        '
        Me.RadLabel14.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel14.Size = New System.Drawing.Size(34, 19)
        Me.RadLabel14.TabIndex = 53
        Me.RadLabel14.Text = "Thru:"
        '
        'uxNotificationThruDate
        '
        Me.uxNotificationThruDate.CustomFormat = "MM/dd/yyyy"
        Me.uxNotificationThruDate.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotificationThruDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNotificationThruDate.Location = New System.Drawing.Point(192, 25)
        Me.uxNotificationThruDate.Name = "uxNotificationThruDate"
        Me.uxNotificationThruDate.NullText = "Enter Thru Date"
        Me.uxNotificationThruDate.Size = New System.Drawing.Size(110, 21)
        Me.uxNotificationThruDate.TabIndex = 52
        Me.uxNotificationThruDate.TabStop = False
        Me.uxNotificationThruDate.Value = New Date(0)
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel13.Location = New System.Drawing.Point(7, 24)
        Me.RadLabel13.Name = "RadLabel13"
        '
        'RadLabel13
        '
        Me.RadLabel13.RootElement.UseDefaultDisabledPaint = False
        Me.RadLabel13.Size = New System.Drawing.Size(37, 19)
        Me.RadLabel13.TabIndex = 51
        Me.RadLabel13.Text = "From:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxInvoiceReportRadio)
        Me.RadGroupBox1.Controls.Add(Me.uxFileReportRadio)
        Me.RadGroupBox1.Controls.Add(Me.uxFileTypeGroupBox)
        Me.RadGroupBox1.Controls.Add(Me.uxFileStatusGroupBox)
        Me.RadGroupBox1.Controls.Add(Me.uxInvoicingReportGroup)
        Me.RadGroupBox1.Controls.Add(Me.uxFileReportGroupBox)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Report Type"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(1205, 73)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Report Type"
        '
        'uxInvoiceReportRadio
        '
        Me.uxInvoiceReportRadio.BackColor = System.Drawing.Color.Transparent
        Me.uxInvoiceReportRadio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxInvoiceReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInvoiceReportRadio.Location = New System.Drawing.Point(12, 22)
        Me.uxInvoiceReportRadio.Name = "uxInvoiceReportRadio"
        Me.uxInvoiceReportRadio.Size = New System.Drawing.Size(106, 21)
        Me.uxInvoiceReportRadio.TabIndex = 57
        Me.uxInvoiceReportRadio.Text = "Invoice Report"
        Me.uxInvoiceReportRadio.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uxFileReportRadio
        '
        Me.uxFileReportRadio.BackColor = System.Drawing.Color.Transparent
        Me.uxFileReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileReportRadio.Location = New System.Drawing.Point(12, 45)
        Me.uxFileReportRadio.Name = "uxFileReportRadio"
        Me.uxFileReportRadio.Size = New System.Drawing.Size(84, 21)
        Me.uxFileReportRadio.TabIndex = 56
        Me.uxFileReportRadio.TabStop = False
        Me.uxFileReportRadio.Text = "File Report"
        '
        'uxFileTypeGroupBox
        '
        Me.uxFileTypeGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxFileTypeGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeAll)
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeSecongMtg)
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeEmd)
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeQuote)
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeUninsured)
        Me.uxFileTypeGroupBox.Controls.Add(Me.uxFileTypeInsured)
        Me.uxFileTypeGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileTypeGroupBox.HeaderText = "File Type"
        Me.uxFileTypeGroupBox.Location = New System.Drawing.Point(787, 16)
        Me.uxFileTypeGroupBox.Name = "uxFileTypeGroupBox"
        Me.uxFileTypeGroupBox.Size = New System.Drawing.Size(415, 53)
        Me.uxFileTypeGroupBox.TabIndex = 2
        Me.uxFileTypeGroupBox.Text = "File Type"
        Me.uxFileTypeGroupBox.Visible = False
        '
        'uxFileTypeAll
        '
        Me.uxFileTypeAll.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxFileTypeAll.Location = New System.Drawing.Point(9, 26)
        Me.uxFileTypeAll.Name = "uxFileTypeAll"
        Me.uxFileTypeAll.Size = New System.Drawing.Size(33, 18)
        Me.uxFileTypeAll.TabIndex = 5
        Me.uxFileTypeAll.Text = "All"
        Me.uxFileTypeAll.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uxFileTypeSecongMtg
        '
        Me.uxFileTypeSecongMtg.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeSecongMtg.Location = New System.Drawing.Point(296, 26)
        Me.uxFileTypeSecongMtg.Name = "uxFileTypeSecongMtg"
        Me.uxFileTypeSecongMtg.Size = New System.Drawing.Size(110, 18)
        Me.uxFileTypeSecongMtg.TabIndex = 4
        Me.uxFileTypeSecongMtg.TabStop = False
        Me.uxFileTypeSecongMtg.Text = "Second Mortgage"
        '
        'uxFileTypeEmd
        '
        Me.uxFileTypeEmd.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeEmd.Location = New System.Drawing.Point(246, 26)
        Me.uxFileTypeEmd.Name = "uxFileTypeEmd"
        Me.uxFileTypeEmd.Size = New System.Drawing.Size(44, 18)
        Me.uxFileTypeEmd.TabIndex = 3
        Me.uxFileTypeEmd.TabStop = False
        Me.uxFileTypeEmd.Text = "EMD"
        '
        'uxFileTypeQuote
        '
        Me.uxFileTypeQuote.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeQuote.Location = New System.Drawing.Point(188, 26)
        Me.uxFileTypeQuote.Name = "uxFileTypeQuote"
        Me.uxFileTypeQuote.Size = New System.Drawing.Size(52, 18)
        Me.uxFileTypeQuote.TabIndex = 2
        Me.uxFileTypeQuote.TabStop = False
        Me.uxFileTypeQuote.Text = "Quote"
        '
        'uxFileTypeUninsured
        '
        Me.uxFileTypeUninsured.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeUninsured.Location = New System.Drawing.Point(111, 26)
        Me.uxFileTypeUninsured.Name = "uxFileTypeUninsured"
        Me.uxFileTypeUninsured.Size = New System.Drawing.Size(71, 18)
        Me.uxFileTypeUninsured.TabIndex = 1
        Me.uxFileTypeUninsured.TabStop = False
        Me.uxFileTypeUninsured.Text = "Uninsured"
        '
        'uxFileTypeInsured
        '
        Me.uxFileTypeInsured.BackColor = System.Drawing.Color.Transparent
        Me.uxFileTypeInsured.Location = New System.Drawing.Point(48, 26)
        Me.uxFileTypeInsured.Name = "uxFileTypeInsured"
        Me.uxFileTypeInsured.Size = New System.Drawing.Size(57, 18)
        Me.uxFileTypeInsured.TabIndex = 0
        Me.uxFileTypeInsured.TabStop = False
        Me.uxFileTypeInsured.Text = "Insured"
        '
        'uxFileStatusGroupBox
        '
        Me.uxFileStatusGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxFileStatusGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.uxFileStatusGroupBox.Controls.Add(Me.uxFileStatusOpen)
        Me.uxFileStatusGroupBox.Controls.Add(Me.uxFileStatusAll)
        Me.uxFileStatusGroupBox.Controls.Add(Me.uxFileStatusCanceled)
        Me.uxFileStatusGroupBox.Controls.Add(Me.uxFileStatusClosed)
        Me.uxFileStatusGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileStatusGroupBox.HeaderText = "File Status"
        Me.uxFileStatusGroupBox.Location = New System.Drawing.Point(548, 16)
        Me.uxFileStatusGroupBox.Name = "uxFileStatusGroupBox"
        Me.uxFileStatusGroupBox.Size = New System.Drawing.Size(235, 53)
        Me.uxFileStatusGroupBox.TabIndex = 1
        Me.uxFileStatusGroupBox.Text = "File Status"
        Me.uxFileStatusGroupBox.Visible = False
        '
        'uxFileStatusOpen
        '
        Me.uxFileStatusOpen.BackColor = System.Drawing.Color.Transparent
        Me.uxFileStatusOpen.Location = New System.Drawing.Point(46, 26)
        Me.uxFileStatusOpen.Name = "uxFileStatusOpen"
        Me.uxFileStatusOpen.Size = New System.Drawing.Size(48, 18)
        Me.uxFileStatusOpen.TabIndex = 0
        Me.uxFileStatusOpen.TabStop = False
        Me.uxFileStatusOpen.Text = "Open"
        '
        'uxFileStatusAll
        '
        Me.uxFileStatusAll.BackColor = System.Drawing.Color.Transparent
        Me.uxFileStatusAll.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxFileStatusAll.Location = New System.Drawing.Point(7, 26)
        Me.uxFileStatusAll.Name = "uxFileStatusAll"
        Me.uxFileStatusAll.Size = New System.Drawing.Size(33, 18)
        Me.uxFileStatusAll.TabIndex = 3
        Me.uxFileStatusAll.Text = "All"
        Me.uxFileStatusAll.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'uxFileStatusCanceled
        '
        Me.uxFileStatusCanceled.BackColor = System.Drawing.Color.Transparent
        Me.uxFileStatusCanceled.Location = New System.Drawing.Point(160, 26)
        Me.uxFileStatusCanceled.Name = "uxFileStatusCanceled"
        Me.uxFileStatusCanceled.Size = New System.Drawing.Size(66, 18)
        Me.uxFileStatusCanceled.TabIndex = 2
        Me.uxFileStatusCanceled.TabStop = False
        Me.uxFileStatusCanceled.Text = "Canceled"
        '
        'uxFileStatusClosed
        '
        Me.uxFileStatusClosed.BackColor = System.Drawing.Color.Transparent
        Me.uxFileStatusClosed.Location = New System.Drawing.Point(100, 26)
        Me.uxFileStatusClosed.Name = "uxFileStatusClosed"
        Me.uxFileStatusClosed.Size = New System.Drawing.Size(54, 18)
        Me.uxFileStatusClosed.TabIndex = 1
        Me.uxFileStatusClosed.TabStop = False
        Me.uxFileStatusClosed.Text = "Closed"
        '
        'uxInvoicingReportGroup
        '
        Me.uxInvoicingReportGroup.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxInvoicingReportGroup.BackColor = System.Drawing.Color.Transparent
        Me.uxInvoicingReportGroup.Controls.Add(Me.uxInvoicingDropDown)
        Me.uxInvoicingReportGroup.Controls.Add(Me.uxInvoiceReportButton)
        Me.uxInvoicingReportGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInvoicingReportGroup.HeaderText = "Invoice Month/Year"
        Me.uxInvoicingReportGroup.Location = New System.Drawing.Point(142, 16)
        Me.uxInvoicingReportGroup.Name = "uxInvoicingReportGroup"
        Me.uxInvoicingReportGroup.Size = New System.Drawing.Size(401, 50)
        Me.uxInvoicingReportGroup.TabIndex = 55
        Me.uxInvoicingReportGroup.Text = "Invoice Month/Year"
        '
        'uxInvoicingDropDown
        '
        Me.uxInvoicingDropDown.DropDownAnimationEnabled = True
        Me.uxInvoicingDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxInvoicingDropDown.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxInvoicingDropDown.Location = New System.Drawing.Point(74, 21)
        Me.uxInvoicingDropDown.Name = "uxInvoicingDropDown"
        Me.uxInvoicingDropDown.Size = New System.Drawing.Size(151, 21)
        Me.uxInvoicingDropDown.TabIndex = 12
        '
        'uxInvoiceReportButton
        '
        Me.uxInvoiceReportButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInvoiceReportButton.Location = New System.Drawing.Point(231, 21)
        Me.uxInvoiceReportButton.Name = "uxInvoiceReportButton"
        Me.uxInvoiceReportButton.Size = New System.Drawing.Size(103, 24)
        Me.uxInvoiceReportButton.TabIndex = 11
        Me.uxInvoiceReportButton.TabStop = False
        Me.uxInvoiceReportButton.Text = "Run"
        '
        'uxFileReportGroupBox
        '
        Me.uxFileReportGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxFileReportGroupBox.BackColor = System.Drawing.Color.Transparent
        Me.uxFileReportGroupBox.Controls.Add(Me.RadLabel13)
        Me.uxFileReportGroupBox.Controls.Add(Me.uxNotificationThruDate)
        Me.uxFileReportGroupBox.Controls.Add(Me.RadLabel14)
        Me.uxFileReportGroupBox.Controls.Add(Me.uxRunReport)
        Me.uxFileReportGroupBox.Controls.Add(Me.uxNotificationFromDate)
        Me.uxFileReportGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileReportGroupBox.HeaderText = "Date Range"
        Me.uxFileReportGroupBox.Location = New System.Drawing.Point(142, 16)
        Me.uxFileReportGroupBox.Name = "uxFileReportGroupBox"
        Me.uxFileReportGroupBox.Size = New System.Drawing.Size(401, 53)
        Me.uxFileReportGroupBox.TabIndex = 54
        Me.uxFileReportGroupBox.Text = "Date Range"
        Me.uxFileReportGroupBox.Visible = False
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxLabelSecondMtgCount)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelEmdCount)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelCanceledCount)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelQuoteCount)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelUninsuredCount)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelInsuredCount)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelSecongMtg)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelQuote)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelEmd)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelInsured)
        Me.RadGroupBox2.Controls.Add(Me.uxLabelUninsured)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "Total File Billed:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(541, 5)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(550, 78)
        Me.RadGroupBox2.TabIndex = 11
        Me.RadGroupBox2.Text = "Total File Billed:"
        '
        'uxLabelSecondMtgCount
        '
        Me.uxLabelSecondMtgCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelSecondMtgCount.Location = New System.Drawing.Point(525, 25)
        Me.uxLabelSecondMtgCount.Name = "uxLabelSecondMtgCount"
        Me.uxLabelSecondMtgCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelSecondMtgCount.TabIndex = 10
        Me.uxLabelSecondMtgCount.Text = "0"
        '
        'uxLabelEmdCount
        '
        Me.uxLabelEmdCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelEmdCount.Location = New System.Drawing.Point(276, 52)
        Me.uxLabelEmdCount.Name = "uxLabelEmdCount"
        Me.uxLabelEmdCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelEmdCount.TabIndex = 9
        Me.uxLabelEmdCount.Text = "0"
        '
        'uxLabelCanceledCount
        '
        Me.uxLabelCanceledCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelCanceledCount.Location = New System.Drawing.Point(525, 52)
        Me.uxLabelCanceledCount.Name = "uxLabelCanceledCount"
        Me.uxLabelCanceledCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelCanceledCount.TabIndex = 5
        Me.uxLabelCanceledCount.Text = "0"
        '
        'uxLabelQuoteCount
        '
        Me.uxLabelQuoteCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelQuoteCount.Location = New System.Drawing.Point(276, 25)
        Me.uxLabelQuoteCount.Name = "uxLabelQuoteCount"
        Me.uxLabelQuoteCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelQuoteCount.TabIndex = 8
        Me.uxLabelQuoteCount.Text = "0"
        '
        'uxLabelUninsuredCount
        '
        Me.uxLabelUninsuredCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelUninsuredCount.Location = New System.Drawing.Point(117, 52)
        Me.uxLabelUninsuredCount.Name = "uxLabelUninsuredCount"
        Me.uxLabelUninsuredCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelUninsuredCount.TabIndex = 7
        Me.uxLabelUninsuredCount.Text = "0"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(426, 52)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel4.TabIndex = 2
        Me.RadLabel4.Text = "Canceled Files:"
        '
        'uxLabelInsuredCount
        '
        Me.uxLabelInsuredCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelInsuredCount.Location = New System.Drawing.Point(117, 25)
        Me.uxLabelInsuredCount.Name = "uxLabelInsuredCount"
        Me.uxLabelInsuredCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelInsuredCount.TabIndex = 6
        Me.uxLabelInsuredCount.Text = "0"
        '
        'uxLabelSecongMtg
        '
        Me.uxLabelSecongMtg.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelSecongMtg.Location = New System.Drawing.Point(374, 25)
        Me.uxLabelSecongMtg.Name = "uxLabelSecongMtg"
        Me.uxLabelSecongMtg.Size = New System.Drawing.Size(145, 21)
        Me.uxLabelSecongMtg.TabIndex = 4
        Me.uxLabelSecongMtg.Text = "Second Mortgage Files:"
        '
        'uxLabelQuote
        '
        Me.uxLabelQuote.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelQuote.Location = New System.Drawing.Point(194, 25)
        Me.uxLabelQuote.Name = "uxLabelQuote"
        Me.uxLabelQuote.Size = New System.Drawing.Size(76, 21)
        Me.uxLabelQuote.TabIndex = 3
        Me.uxLabelQuote.Text = "Quote Files:"
        '
        'uxLabelEmd
        '
        Me.uxLabelEmd.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelEmd.Location = New System.Drawing.Point(203, 52)
        Me.uxLabelEmd.Name = "uxLabelEmd"
        Me.uxLabelEmd.Size = New System.Drawing.Size(67, 21)
        Me.uxLabelEmd.TabIndex = 2
        Me.uxLabelEmd.Text = "EMD Files:"
        '
        'uxLabelInsured
        '
        Me.uxLabelInsured.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelInsured.Location = New System.Drawing.Point(28, 25)
        Me.uxLabelInsured.Name = "uxLabelInsured"
        Me.uxLabelInsured.Size = New System.Drawing.Size(83, 21)
        Me.uxLabelInsured.TabIndex = 1
        Me.uxLabelInsured.Text = "Insured Files:"
        '
        'uxLabelUninsured
        '
        Me.uxLabelUninsured.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelUninsured.Location = New System.Drawing.Point(11, 52)
        Me.uxLabelUninsured.Name = "uxLabelUninsured"
        Me.uxLabelUninsured.Size = New System.Drawing.Size(100, 21)
        Me.uxLabelUninsured.TabIndex = 0
        Me.uxLabelUninsured.Text = "Uninsured Files:"
        '
        'uxLabelAll
        '
        Me.uxLabelAll.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelAll.Location = New System.Drawing.Point(415, 37)
        Me.uxLabelAll.Name = "uxLabelAll"
        Me.uxLabelAll.Size = New System.Drawing.Size(69, 21)
        Me.uxLabelAll.TabIndex = 5
        Me.uxLabelAll.Text = "Total Files:"
        Me.uxLabelAll.Visible = False
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxLabelAll)
        Me.RadGroupBox5.Controls.Add(Me.uxLabelTotalCount)
        Me.RadGroupBox5.Controls.Add(Me.uxLabelClosedCount)
        Me.RadGroupBox5.Controls.Add(Me.uxLabelOpenCount)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox5.HeaderText = "Total Files:"
        Me.RadGroupBox5.Location = New System.Drawing.Point(3, 5)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(532, 78)
        Me.RadGroupBox5.TabIndex = 12
        Me.RadGroupBox5.Text = "Total Files:"
        Me.RadGroupBox5.Visible = False
        '
        'uxLabelTotalCount
        '
        Me.uxLabelTotalCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelTotalCount.Location = New System.Drawing.Point(490, 37)
        Me.uxLabelTotalCount.Name = "uxLabelTotalCount"
        Me.uxLabelTotalCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelTotalCount.TabIndex = 11
        Me.uxLabelTotalCount.Text = "0"
        Me.uxLabelTotalCount.Visible = False
        '
        'uxLabelClosedCount
        '
        Me.uxLabelClosedCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelClosedCount.Location = New System.Drawing.Point(216, 37)
        Me.uxLabelClosedCount.Name = "uxLabelClosedCount"
        Me.uxLabelClosedCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelClosedCount.TabIndex = 4
        Me.uxLabelClosedCount.Text = "0"
        '
        'uxLabelOpenCount
        '
        Me.uxLabelOpenCount.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLabelOpenCount.Location = New System.Drawing.Point(90, 37)
        Me.uxLabelOpenCount.Name = "uxLabelOpenCount"
        Me.uxLabelOpenCount.Size = New System.Drawing.Size(15, 21)
        Me.uxLabelOpenCount.TabIndex = 3
        Me.uxLabelOpenCount.Text = "0"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(12, 37)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(72, 21)
        Me.RadLabel5.TabIndex = 1
        Me.RadLabel5.Text = "Open Files:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel6.Location = New System.Drawing.Point(131, 37)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(79, 21)
        Me.RadLabel6.TabIndex = 0
        Me.RadLabel6.Text = "Closed Files:"
        '
        'uxExportExcel
        '
        Me.uxExportExcel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxExportExcel.Location = New System.Drawing.Point(1092, 53)
        Me.uxExportExcel.Name = "uxExportExcel"
        Me.uxExportExcel.Size = New System.Drawing.Size(110, 24)
        Me.uxExportExcel.TabIndex = 13
        Me.uxExportExcel.Text = "Excel"
        '
        'uxInvoicingGrid
        '
        Me.uxInvoicingGrid.AutoSizeRows = True
        Me.uxInvoicingGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxInvoicingGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInvoicingGrid.Location = New System.Drawing.Point(0, 73)
        Me.uxInvoicingGrid.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxInvoicingGrid
        '
        Me.uxInvoicingGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxInvoicingGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxInvoicingGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxInvoicingGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxInvoicingGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxInvoicingGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewDateTimeColumn4.FieldName = "billableDate"
        GridViewDateTimeColumn4.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn4.FormatString = "{0: MM/dd/yyyy}"
        GridViewDateTimeColumn4.HeaderText = "Billable Date"
        GridViewDateTimeColumn4.Name = "billableDate"
        GridViewDateTimeColumn4.ReadOnly = True
        GridViewDateTimeColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn4.Width = 140
        GridViewTextBoxColumn7.FieldName = "titleID"
        GridViewTextBoxColumn7.HeaderText = "File Number"
        GridViewTextBoxColumn7.MinWidth = 100
        GridViewTextBoxColumn7.Name = "titleID"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.Width = 150
        GridViewTextBoxColumn8.FieldName = "propertyStreetName"
        GridViewTextBoxColumn8.HeaderText = "Property Address"
        GridViewTextBoxColumn8.Multiline = True
        GridViewTextBoxColumn8.Name = "propertyStreetName"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 400
        GridViewTextBoxColumn9.FieldName = "FILESTATUS"
        GridViewTextBoxColumn9.HeaderText = "File Status"
        GridViewTextBoxColumn9.Name = "FILESTATUS"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 110
        GridViewTextBoxColumn10.FieldName = "FileType"
        GridViewTextBoxColumn10.HeaderText = "File Type"
        GridViewTextBoxColumn10.Name = "FileType"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 110
        GridViewTextBoxColumn11.FieldName = "checkNo"
        GridViewTextBoxColumn11.HeaderText = "Check"
        GridViewTextBoxColumn11.Name = "CheckNumber"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 75
        GridViewTextBoxColumn13.HeaderText = "Comments"
        GridViewTextBoxColumn13.Name = "Comments"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.Width = 200
        Me.uxInvoicingGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDateTimeColumn4, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn13})
        Me.uxInvoicingGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxInvoicingGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxInvoicingGrid.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxInvoicingGrid.Name = "uxInvoicingGrid"
        Me.uxInvoicingGrid.ReadOnly = True
        Me.uxInvoicingGrid.ShowGroupPanel = False
        Me.uxInvoicingGrid.ShowGroupPanelScrollbars = False
        Me.uxInvoicingGrid.Size = New System.Drawing.Size(1205, 534)
        Me.uxInvoicingGrid.TabIndex = 14
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxInvoicingNoteLabel)
        Me.RadPanel1.Controls.Add(Me.RadGroupBox5)
        Me.RadPanel1.Controls.Add(Me.RadGroupBox2)
        Me.RadPanel1.Controls.Add(Me.uxExportExcel)
        Me.RadPanel1.Controls.Add(Me.uxPrintReport)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel1.Location = New System.Drawing.Point(0, 607)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1205, 103)
        Me.RadPanel1.TabIndex = 15
        '
        'uxInvoicingNoteLabel
        '
        Me.uxInvoicingNoteLabel.ForeColor = System.Drawing.Color.Red
        Me.uxInvoicingNoteLabel.Location = New System.Drawing.Point(6, 82)
        Me.uxInvoicingNoteLabel.Name = "uxInvoicingNoteLabel"
        Me.uxInvoicingNoteLabel.Size = New System.Drawing.Size(749, 18)
        Me.uxInvoicingNoteLabel.TabIndex = 12
        Me.uxInvoicingNoteLabel.Text = "Please note - Billable Date is determined using a closed file status, two or more" &
    " disbursements issued or a policy number issued for a file/transaction."
        Me.uxInvoicingNoteLabel.Visible = False
        '
        'ccBillingReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1205, 710)
        Me.Controls.Add(Me.uxInvoicingGrid)
        Me.Controls.Add(Me.uxFileGrid)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "ccBillingReport"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Billing Report"
        CType(Me.uxRunReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrintReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotificationFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotificationThruDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxInvoiceReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFileTypeGroupBox.ResumeLayout(False)
        Me.uxFileTypeGroupBox.PerformLayout()
        CType(Me.uxFileTypeAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeSecongMtg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeEmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeQuote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeUninsured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTypeInsured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileStatusGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFileStatusGroupBox.ResumeLayout(False)
        Me.uxFileStatusGroupBox.PerformLayout()
        CType(Me.uxFileStatusOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileStatusAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileStatusCanceled, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileStatusClosed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvoicingReportGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxInvoicingReportGroup.ResumeLayout(False)
        Me.uxInvoicingReportGroup.PerformLayout()
        CType(Me.uxInvoicingDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvoiceReportButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileReportGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxFileReportGroupBox.ResumeLayout(False)
        Me.uxFileReportGroupBox.PerformLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxLabelSecondMtgCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelEmdCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelCanceledCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelQuoteCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelUninsuredCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelInsuredCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelSecongMtg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelQuote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelEmd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelInsured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelUninsured, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.uxLabelTotalCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelClosedCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLabelOpenCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxExportExcel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvoicingGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInvoicingGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxInvoicingNoteLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
