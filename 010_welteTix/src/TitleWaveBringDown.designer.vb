<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TitleWaveBringDown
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxNeedByDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cboBringDownType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxSubmit = New Telerik.WinControls.UI.RadButton()
        Me.uxAlerEmails = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyers = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCustRefNo = New Telerik.WinControls.UI.RadTextBox()
        Me.cboProduct = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.rgBringdownHistory = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.lblMessage = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboBringDownType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAlerEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustRefNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBringdownHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBringdownHistory.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxNeedByDateLabel
        '
        Me.uxNeedByDateLabel.AutoSize = False
        Me.uxNeedByDateLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNeedByDateLabel.Location = New System.Drawing.Point(511, 140)
        Me.uxNeedByDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDateLabel.Name = "uxNeedByDateLabel"
        Me.uxNeedByDateLabel.Size = New System.Drawing.Size(254, 22)
        Me.uxNeedByDateLabel.TabIndex = 33
        Me.uxNeedByDateLabel.Text = "Need By: (Eastern Standard Time ONLY)"
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(516, 162)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(4)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(178, 27)
        Me.uxNeedByDatePicker.TabIndex = 32
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Text = "05/09/2016"
        Me.uxNeedByDatePicker.Value = New Date(2016, 5, 9, 0, 0, 0, 0)
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(10, 140)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(118, 22)
        Me.RadLabel1.TabIndex = 34
        Me.RadLabel1.Text = "Bringdown Type:"
        '
        'cboBringDownType
        '
        Me.cboBringDownType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboBringDownType.Location = New System.Drawing.Point(10, 161)
        Me.cboBringDownType.Name = "cboBringDownType"
        Me.cboBringDownType.Size = New System.Drawing.Size(211, 24)
        Me.cboBringDownType.TabIndex = 35
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(10, 190)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(63, 22)
        Me.RadLabel2.TabIndex = 36
        Me.RadLabel2.Text = "Notes:"
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.AcceptsReturn = True
        Me.uxInstructionsTextBox.AutoSize = False
        Me.uxInstructionsTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(12, 214)
        Me.uxInstructionsTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(759, 91)
        Me.uxInstructionsTextBox.TabIndex = 37
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxCancel.Location = New System.Drawing.Point(587, 313)
        Me.uxCancel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(83, 34)
        Me.uxCancel.TabIndex = 10
        Me.uxCancel.Text = "Cancel"
        '
        'uxSubmit
        '
        Me.uxSubmit.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxSubmit.Location = New System.Drawing.Point(682, 313)
        Me.uxSubmit.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubmit.Name = "uxSubmit"
        Me.uxSubmit.Size = New System.Drawing.Size(83, 34)
        Me.uxSubmit.TabIndex = 38
        Me.uxSubmit.Text = "Submit"
        '
        'uxAlerEmails
        '
        Me.uxAlerEmails.AcceptsReturn = True
        Me.uxAlerEmails.AutoSize = False
        Me.uxAlerEmails.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAlerEmails.Location = New System.Drawing.Point(10, 47)
        Me.uxAlerEmails.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAlerEmails.Multiline = True
        Me.uxAlerEmails.Name = "uxAlerEmails"
        Me.uxAlerEmails.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxAlerEmails.Size = New System.Drawing.Size(275, 76)
        Me.uxAlerEmails.TabIndex = 39
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(10, 24)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(103, 22)
        Me.RadLabel3.TabIndex = 40
        Me.RadLabel3.Text = "Alert E-Mails:"
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(299, 24)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(103, 22)
        Me.RadLabel4.TabIndex = 42
        Me.RadLabel4.Text = "Buyers:"
        '
        'uxBuyers
        '
        Me.uxBuyers.AcceptsReturn = True
        Me.uxBuyers.AutoSize = False
        Me.uxBuyers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyers.Location = New System.Drawing.Point(299, 47)
        Me.uxBuyers.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyers.Multiline = True
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.ReadOnly = True
        Me.uxBuyers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxBuyers.Size = New System.Drawing.Size(275, 76)
        Me.uxBuyers.TabIndex = 41
        '
        'RadLabel5
        '
        Me.RadLabel5.AutoSize = False
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(587, 47)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(194, 22)
        Me.RadLabel5.TabIndex = 44
        Me.RadLabel5.Text = "Customer Reference Number:"
        '
        'txtCustRefNo
        '
        Me.txtCustRefNo.AcceptsReturn = True
        Me.txtCustRefNo.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCustRefNo.Location = New System.Drawing.Point(587, 70)
        Me.txtCustRefNo.Margin = New System.Windows.Forms.Padding(1)
        Me.txtCustRefNo.Name = "txtCustRefNo"
        Me.txtCustRefNo.ReadOnly = True
        Me.txtCustRefNo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCustRefNo.Size = New System.Drawing.Size(181, 28)
        Me.txtCustRefNo.TabIndex = 43
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboProduct.Location = New System.Drawing.Point(271, 161)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(211, 24)
        Me.cboProduct.TabIndex = 46
        '
        'RadLabel6
        '
        Me.RadLabel6.AutoSize = False
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(271, 140)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(118, 22)
        Me.RadLabel6.TabIndex = 45
        Me.RadLabel6.Text = "Product Type:"
        '
        'rgBringdownHistory
        '
        Me.rgBringdownHistory.Location = New System.Drawing.Point(10, 358)
        '
        'rgBringdownHistory
        '
        Me.rgBringdownHistory.MasterTemplate.AllowAddNewRow = False
        Me.rgBringdownHistory.MasterTemplate.AllowDeleteRow = False
        Me.rgBringdownHistory.MasterTemplate.AllowEditRow = False
        GridViewTextBoxColumn1.FieldName = "bringdownType"
        GridViewTextBoxColumn1.HeaderText = "Type"
        GridViewTextBoxColumn1.Name = "column1"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "ProductName"
        GridViewTextBoxColumn2.HeaderText = "Product"
        GridViewTextBoxColumn2.Name = "column2"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "CustomerRefno"
        GridViewTextBoxColumn3.HeaderText = "Customer Ref No"
        GridViewTextBoxColumn3.Name = "column3"
        GridViewTextBoxColumn3.Width = 120
        GridViewTextBoxColumn4.FieldName = "dueDate"
        GridViewTextBoxColumn4.HeaderText = "DueDate"
        GridViewTextBoxColumn4.Name = "column4"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "Status"
        GridViewTextBoxColumn5.HeaderText = "Status"
        GridViewTextBoxColumn5.Name = "column7"
        GridViewTextBoxColumn6.FieldName = "alertEmails"
        GridViewTextBoxColumn6.HeaderText = "Alerts"
        GridViewTextBoxColumn6.Name = "column5"
        GridViewTextBoxColumn6.Width = 150
        GridViewTextBoxColumn7.FieldName = "Note"
        GridViewTextBoxColumn7.HeaderText = "Notes"
        GridViewTextBoxColumn7.Name = "column6"
        GridViewTextBoxColumn7.Width = 250
        Me.rgBringdownHistory.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.rgBringdownHistory.MasterTemplate.EnableGrouping = False
        Me.rgBringdownHistory.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgBringdownHistory.Name = "rgBringdownHistory"
        Me.rgBringdownHistory.Size = New System.Drawing.Size(759, 150)
        Me.rgBringdownHistory.TabIndex = 47
        '
        'RadLabel7
        '
        Me.RadLabel7.AutoSize = False
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(12, 328)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(157, 22)
        Me.RadLabel7.TabIndex = 48
        Me.RadLabel7.Text = "Bringdown History:"
        '
        'lblMessage
        '
        Me.lblMessage.AutoSize = False
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.lblMessage.ForeColor = System.Drawing.Color.Red
        Me.lblMessage.Location = New System.Drawing.Point(12, 1)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(1)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(753, 22)
        Me.lblMessage.TabIndex = 49
        '
        'TitleWaveBringDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(781, 524)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.RadLabel7)
        Me.Controls.Add(Me.rgBringdownHistory)
        Me.Controls.Add(Me.cboProduct)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.txtCustRefNo)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxBuyers)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxAlerEmails)
        Me.Controls.Add(Me.uxSubmit)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxNeedByDatePicker)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.cboBringDownType)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxNeedByDateLabel)
        Me.Name = "TitleWaveBringDown"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Bringdown"
        CType(Me.uxNeedByDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboBringDownType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAlerEmails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustRefNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBringdownHistory.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBringdownHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMessage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cboBringDownType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAlerEmails As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyers As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCustRefNo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboProduct As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgBringdownHistory As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblMessage As Telerik.WinControls.UI.RadLabel
End Class
