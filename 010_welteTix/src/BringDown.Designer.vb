<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
<Global.System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Partial Class BringDown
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.cboProduct = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.rgBringdownHistory = New Telerik.WinControls.UI.RadGridView()
        Me.uxSubmit = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.cboProduct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBringdownHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBringdownHistory.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cboProduct
        '
        Me.cboProduct.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboProduct.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboProduct.Location = New System.Drawing.Point(16, 38)
        Me.cboProduct.Name = "cboProduct"
        Me.cboProduct.Size = New System.Drawing.Size(203, 23)
        Me.cboProduct.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(19, 17)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Product:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(239, 17)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(85, 21)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Closing Date:"
        '
        'uxClosingDate
        '
        Me.uxClosingDate.CustomFormat = "MM/dd/yyyy hh:mm tt"
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDate.Location = New System.Drawing.Point(239, 38)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(164, 23)
        Me.uxClosingDate.TabIndex = 3
        Me.uxClosingDate.TabStop = False
        Me.uxClosingDate.Text = "04/27/2018 11:27 AM"
        Me.uxClosingDate.Value = New Date(2018, 4, 27, 11, 27, 21, 863)
        '
        'uxNeedByDate
        '
        Me.uxNeedByDate.CustomFormat = "MM/dd/yyyy hh:mm tt"
        Me.uxNeedByDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDate.Location = New System.Drawing.Point(16, 88)
        Me.uxNeedByDate.Name = "uxNeedByDate"
        Me.uxNeedByDate.Size = New System.Drawing.Size(164, 23)
        Me.uxNeedByDate.TabIndex = 5
        Me.uxNeedByDate.TabStop = False
        Me.uxNeedByDate.Text = "04/27/2018 11:27 AM"
        Me.uxNeedByDate.Value = New Date(2018, 4, 27, 11, 27, 21, 863)
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(16, 67)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(91, 21)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Need By Date:"
        '
        'uxNotes
        '
        Me.uxNotes.AutoSize = False
        Me.uxNotes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNotes.Location = New System.Drawing.Point(16, 141)
        Me.uxNotes.Multiline = True
        Me.uxNotes.Name = "uxNotes"
        Me.uxNotes.Size = New System.Drawing.Size(539, 56)
        Me.uxNotes.TabIndex = 6
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(18, 120)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel4.TabIndex = 7
        Me.RadLabel4.Text = "Notes:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel5.Location = New System.Drawing.Point(16, 215)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(119, 21)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "Bringdown History:"
        '
        'rgBringdownHistory
        '
        Me.rgBringdownHistory.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rgBringdownHistory.Location = New System.Drawing.Point(12, 239)
        '
        'rgBringdownHistory
        '
        Me.rgBringdownHistory.MasterTemplate.AllowAddNewRow = False
        Me.rgBringdownHistory.MasterTemplate.AllowDeleteRow = False
        Me.rgBringdownHistory.MasterTemplate.AllowEditRow = False
        GridViewTextBoxColumn1.FieldName = "ProductType"
        GridViewTextBoxColumn1.HeaderText = "Type"
        GridViewTextBoxColumn1.Name = "column1"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "closingDate"
        GridViewTextBoxColumn2.HeaderText = "Closing Date"
        GridViewTextBoxColumn2.Name = "column2"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "updateRequestDate"
        GridViewTextBoxColumn3.HeaderText = "DueDate"
        GridViewTextBoxColumn3.Name = "column4"
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "comments"
        GridViewTextBoxColumn4.HeaderText = "Notes"
        GridViewTextBoxColumn4.Name = "column6"
        GridViewTextBoxColumn4.Width = 250
        Me.rgBringdownHistory.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.rgBringdownHistory.MasterTemplate.EnableGrouping = False
        Me.rgBringdownHistory.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgBringdownHistory.Name = "rgBringdownHistory"
        Me.rgBringdownHistory.Size = New System.Drawing.Size(568, 150)
        Me.rgBringdownHistory.TabIndex = 48
        '
        'uxSubmit
        '
        Me.uxSubmit.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubmit.Location = New System.Drawing.Point(406, 209)
        Me.uxSubmit.Name = "uxSubmit"
        Me.uxSubmit.Size = New System.Drawing.Size(70, 24)
        Me.uxSubmit.TabIndex = 49
        Me.uxSubmit.Text = "Submit"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCancel.Location = New System.Drawing.Point(483, 209)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(70, 24)
        Me.uxCancel.TabIndex = 50
        Me.uxCancel.Text = "Cancel"
        '
        'BringDown
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 398)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxSubmit)
        Me.Controls.Add(Me.rgBringdownHistory)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxNotes)
        Me.Controls.Add(Me.uxNeedByDate)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxClosingDate)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.cboProduct)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BringDown"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "BringDown"
        CType(Me.cboProduct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBringdownHistory.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBringdownHistory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cboProduct As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgBringdownHistory As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
End Class
