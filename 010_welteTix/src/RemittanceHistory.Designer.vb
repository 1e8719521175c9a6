<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class RemittanceHistory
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.btnList = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxToDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnPolicyDocs = New Telerik.WinControls.UI.RadButton()
        Me.rgvOrders = New Telerik.WinControls.UI.RadGridView()
        Me.uxWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.btnControlSheet = New Telerik.WinControls.UI.RadButton()
        Me.btnJalrovioPayment = New Telerik.WinControls.UI.RadButton()
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPolicyDocs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvOrders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgvOrders.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgvOrders.SuspendLayout()
        CType(Me.uxWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnControlSheet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnJalrovioPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnList
        '
        Me.btnList.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnList.Location = New System.Drawing.Point(474, 11)
        Me.btnList.Name = "btnList"
        Me.btnList.Size = New System.Drawing.Size(98, 24)
        Me.btnList.TabIndex = 15
        Me.btnList.Text = "List Files"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(321, 11)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(22, 21)
        Me.RadLabel2.TabIndex = 13
        Me.RadLabel2.Text = "To"
        '
        'uxToDate
        '
        Me.uxToDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxToDate.Location = New System.Drawing.Point(354, 12)
        Me.uxToDate.Name = "uxToDate"
        Me.uxToDate.Size = New System.Drawing.Size(114, 23)
        Me.uxToDate.TabIndex = 12
        Me.uxToDate.TabStop = False
        Me.uxToDate.Value = New Date(0, DateTimeKind.Unspecified)
        '
        'uxFromDate
        '
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(201, 12)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(114, 23)
        Me.uxFromDate.TabIndex = 11
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Value = New Date(0, DateTimeKind.Unspecified)
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(18, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(183, 21)
        Me.RadLabel1.TabIndex = 10
        Me.RadLabel1.Text = "Order Submitted Date Range"
        '
        'btnPolicyDocs
        '
        Me.btnPolicyDocs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPolicyDocs.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnPolicyDocs.Location = New System.Drawing.Point(1083, 594)
        Me.btnPolicyDocs.Name = "btnPolicyDocs"
        Me.btnPolicyDocs.Size = New System.Drawing.Size(177, 24)
        Me.btnPolicyDocs.TabIndex = 17
        Me.btnPolicyDocs.Text = "Submit Policy Documents"
        Me.btnPolicyDocs.Visible = False
        '
        'rgvOrders
        '
        Me.rgvOrders.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgvOrders.AutoSizeRows = True
        Me.rgvOrders.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.rgvOrders.Controls.Add(Me.uxWaitingBar)
        Me.rgvOrders.Cursor = System.Windows.Forms.Cursors.Default
        Me.rgvOrders.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgvOrders.ForeColor = System.Drawing.Color.Black
        Me.rgvOrders.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rgvOrders.Location = New System.Drawing.Point(6, 47)
        '
        'rgvOrders
        '
        Me.rgvOrders.MasterTemplate.AllowAddNewRow = False
        Me.rgvOrders.MasterTemplate.AllowDeleteRow = False
        Me.rgvOrders.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.Checked = Telerik.WinControls.Enumerations.ToggleState.On
        GridViewCheckBoxColumn1.EnableExpressionEditor = False
        GridViewCheckBoxColumn1.EnableHeaderCheckBox = True
        GridViewCheckBoxColumn1.Expression = ""
        GridViewCheckBoxColumn1.FieldName = "selected"
        GridViewCheckBoxColumn1.MinWidth = 20
        GridViewCheckBoxColumn1.Name = "column1"
        GridViewCheckBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCheckBoxColumn1.Width = 64
        GridViewCheckBoxColumn1.WrapText = True
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "fileNo"
        GridViewTextBoxColumn1.HeaderText = "File No"
        GridViewTextBoxColumn1.Name = "fileNo"
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.Width = 165
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "TrackingNumber"
        GridViewTextBoxColumn2.HeaderText = "Tracking Number"
        GridViewTextBoxColumn2.Name = "column2"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 216
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "propertyAddress"
        GridViewTextBoxColumn3.HeaderText = "Property Address"
        GridViewTextBoxColumn3.Name = "column3"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 351
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "orderNumber"
        GridViewTextBoxColumn4.HeaderText = "Order Number"
        GridViewTextBoxColumn4.Name = "column4"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 174
        GridViewDecimalColumn1.FieldName = "NetAmount"
        GridViewDecimalColumn1.FormatString = "{0:C}"
        GridViewDecimalColumn1.HeaderText = "Premium"
        GridViewDecimalColumn1.Name = "NetAmount"
        GridViewDecimalColumn1.Width = 105
        GridViewDecimalColumn2.FieldName = "RemitAmount"
        GridViewDecimalColumn2.FormatString = "{0:C}"
        GridViewDecimalColumn2.HeaderText = "Remit Amount"
        GridViewDecimalColumn2.Name = "RemitAmount"
        GridViewDecimalColumn2.Width = 113
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "PolicyDocsCount"
        GridViewTextBoxColumn5.HeaderText = "Selected  vbLf Documents Count"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "PolicyDocsCount"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 134
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.Image = My.Resources.Resources.attachment_icon
        GridViewCommandColumn1.Name = "document"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 75
        GridViewTextBoxColumn6.FieldName = "ccMasterID"
        GridViewTextBoxColumn6.HeaderText = "column5"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "CCmasterID"
        GridViewTextBoxColumn6.VisibleInColumnChooser = False
        GridViewTextBoxColumn6.Width = 47
        Me.rgvOrders.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewTextBoxColumn5, GridViewCommandColumn1, GridViewTextBoxColumn6})
        Me.rgvOrders.MasterTemplate.EnableGrouping = False
        Me.rgvOrders.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgvOrders.Name = "rgvOrders"
        Me.rgvOrders.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.rgvOrders.Size = New System.Drawing.Size(1277, 532)
        Me.rgvOrders.TabIndex = 18
        '
        'uxWaitingBar
        '
        Me.uxWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxWaitingBar.Location = New System.Drawing.Point(338, 115)
        Me.uxWaitingBar.Name = "uxWaitingBar"
        Me.uxWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxWaitingBar.TabIndex = 1
        Me.uxWaitingBar.Text = "RadWaitingBar1"
        Me.uxWaitingBar.Visible = False
        Me.uxWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxWaitingBar.WaitingSpeed = 50
        Me.uxWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'TextControl1
        '
        Me.TextControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(538, 166)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(123, 66)
        Me.TextControl1.TabIndex = 2
        Me.TextControl1.Text = "TextControl1"
        Me.TextControl1.UserNames = Nothing
        '
        'btnControlSheet
        '
        Me.btnControlSheet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnControlSheet.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnControlSheet.Location = New System.Drawing.Point(900, 594)
        Me.btnControlSheet.Name = "btnControlSheet"
        Me.btnControlSheet.Size = New System.Drawing.Size(177, 24)
        Me.btnControlSheet.TabIndex = 19
        Me.btnControlSheet.Text = "Create Transmittal Sheet"
        '
        'btnJalrovioPayment
        '
        Me.btnJalrovioPayment.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnJalrovioPayment.Location = New System.Drawing.Point(1135, 11)
        Me.btnJalrovioPayment.Name = "btnJalrovioPayment"
        Me.btnJalrovioPayment.Size = New System.Drawing.Size(98, 24)
        Me.btnJalrovioPayment.TabIndex = 20
        Me.btnJalrovioPayment.Text = "Payment"
        '
        'RemittanceHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1289, 630)
        Me.Controls.Add(Me.btnJalrovioPayment)
        Me.Controls.Add(Me.btnControlSheet)
        Me.Controls.Add(Me.rgvOrders)
        Me.Controls.Add(Me.btnPolicyDocs)
        Me.Controls.Add(Me.btnList)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxToDate)
        Me.Controls.Add(Me.uxFromDate)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.TextControl1)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(750, 450)
        Me.Name = "RemittanceHistory"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Remittance History"
        CType(Me.btnList, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPolicyDocs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvOrders.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgvOrders, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgvOrders.ResumeLayout(False)
        Me.rgvOrders.PerformLayout()
        CType(Me.uxWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnControlSheet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnJalrovioPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnList As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnPolicyDocs As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgvOrders As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents btnControlSheet As Telerik.WinControls.UI.RadButton
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents btnJalrovioPayment As Telerik.WinControls.UI.RadButton
End Class
