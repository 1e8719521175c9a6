<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMoveDocs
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
    Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
    Me.uxSourceImportPath = New Telerik.WinControls.UI.RadDropDownList()
    Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
    Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
    Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
    Me.txtFileNumbers = New Telerik.WinControls.UI.RadTextBox()
    Me.rgDocuments = New Telerik.WinControls.UI.RadGridView()
    Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
    Me.btnMoveDocs = New Telerik.WinControls.UI.RadButton()
    CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadGroupBox1.SuspendLayout()
    CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadGroupBox2.SuspendLayout()
    CType(Me.txtFileNumbers, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.rgDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.rgDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.RadLabel3.SuspendLayout()
    CType(Me.btnMoveDocs, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'uxSourceImportPath
    '
    Me.uxSourceImportPath.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
    Me.uxSourceImportPath.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.uxSourceImportPath.Location = New System.Drawing.Point(80, 3)
    Me.uxSourceImportPath.Name = "uxSourceImportPath"
    Me.uxSourceImportPath.Size = New System.Drawing.Size(549, 23)
    Me.uxSourceImportPath.TabIndex = 26
    '
    'RadLabel4
    '
    Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadLabel4.Location = New System.Drawing.Point(0, 3)
    Me.RadLabel4.Name = "RadLabel4"
    Me.RadLabel4.Size = New System.Drawing.Size(80, 21)
    Me.RadLabel4.TabIndex = 25
    Me.RadLabel4.Text = "Import Path:"
    '
    'RadGroupBox1
    '
    Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.RadGroupBox1.Controls.Add(Me.RadGroupBox2)
    Me.RadGroupBox1.Controls.Add(Me.rgDocuments)
    Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
    Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadGroupBox1.HeaderText = "Document Source Location:"
    Me.RadGroupBox1.Location = New System.Drawing.Point(11, 12)
    Me.RadGroupBox1.Name = "RadGroupBox1"
    Me.RadGroupBox1.Size = New System.Drawing.Size(640, 383)
    Me.RadGroupBox1.TabIndex = 21
    Me.RadGroupBox1.Text = "Document Source Location:"
    '
    'RadGroupBox2
    '
    Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
    Me.RadGroupBox2.Controls.Add(Me.txtFileNumbers)
    Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.RadGroupBox2.HeaderText = "File Numbers:"
    Me.RadGroupBox2.Location = New System.Drawing.Point(471, 53)
    Me.RadGroupBox2.Name = "RadGroupBox2"
    Me.RadGroupBox2.Size = New System.Drawing.Size(164, 325)
    Me.RadGroupBox2.TabIndex = 1
    Me.RadGroupBox2.Text = "File Numbers:"
    '
    'txtFileNumbers
    '
    Me.txtFileNumbers.AcceptsReturn = True
    Me.txtFileNumbers.Dock = System.Windows.Forms.DockStyle.Fill
    Me.txtFileNumbers.Location = New System.Drawing.Point(2, 18)
    Me.txtFileNumbers.Multiline = True
    Me.txtFileNumbers.Name = "txtFileNumbers"
    Me.txtFileNumbers.RootElement.StretchVertically = True
    Me.txtFileNumbers.Size = New System.Drawing.Size(160, 305)
    Me.txtFileNumbers.TabIndex = 30
    '
    'rgDocuments
    '
    Me.rgDocuments.Location = New System.Drawing.Point(6, 53)
    '
    'rgDocuments
    '
    Me.rgDocuments.MasterTemplate.AllowAddNewRow = False
    Me.rgDocuments.MasterTemplate.AllowEditRow = False
    Me.rgDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
    GridViewTextBoxColumn1.FieldName = "name"
    GridViewTextBoxColumn1.HeaderText = "Document Name"
    GridViewTextBoxColumn1.Name = "DocumentName"
    GridViewTextBoxColumn1.Width = 294
    GridViewTextBoxColumn2.FieldName = "fileSize"
    GridViewTextBoxColumn2.HeaderText = "Size"
    GridViewTextBoxColumn2.Name = "column1"
    GridViewTextBoxColumn2.Width = 61
    GridViewTextBoxColumn3.FieldName = "modifiedDate"
    GridViewTextBoxColumn3.HeaderText = "Modified Date"
    GridViewTextBoxColumn3.Name = "modifiedDate"
    GridViewTextBoxColumn3.Width = 85
    Me.rgDocuments.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
    Me.rgDocuments.MasterTemplate.EnableGrouping = False
    Me.rgDocuments.MasterTemplate.MultiSelect = True
    Me.rgDocuments.MasterTemplate.ViewDefinition = TableViewDefinition1
    Me.rgDocuments.Name = "rgDocuments"
    Me.rgDocuments.Size = New System.Drawing.Size(459, 325)
    Me.rgDocuments.TabIndex = 29
    '
    'RadLabel3
    '
    Me.RadLabel3.AutoSize = False
    Me.RadLabel3.Controls.Add(Me.uxSourceImportPath)
    Me.RadLabel3.Controls.Add(Me.RadLabel4)
    Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Top
    Me.RadLabel3.Location = New System.Drawing.Point(2, 18)
    Me.RadLabel3.Name = "RadLabel3"
    Me.RadLabel3.Size = New System.Drawing.Size(636, 28)
    Me.RadLabel3.TabIndex = 28
    '
    'btnMoveDocs
    '
    Me.btnMoveDocs.Font = New System.Drawing.Font("Segoe UI", 9.25!)
    Me.btnMoveDocs.Location = New System.Drawing.Point(286, 397)
    Me.btnMoveDocs.Name = "btnMoveDocs"
    Me.btnMoveDocs.Size = New System.Drawing.Size(110, 24)
    Me.btnMoveDocs.TabIndex = 22
    Me.btnMoveDocs.Text = "Move"
    '
    'frmMoveDocs
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(654, 423)
    Me.Controls.Add(Me.btnMoveDocs)
    Me.Controls.Add(Me.RadGroupBox1)
    Me.Name = "frmMoveDocs"
    Me.RootElement.ApplyShapeToControl = True
    Me.Text = "Move documents to File"
    CType(Me.uxSourceImportPath, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadGroupBox1.ResumeLayout(False)
    CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadGroupBox2.ResumeLayout(False)
    Me.RadGroupBox2.PerformLayout()
    CType(Me.txtFileNumbers, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.rgDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.rgDocuments, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.RadLabel3.ResumeLayout(False)
    Me.RadLabel3.PerformLayout()
    CType(Me.btnMoveDocs, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents uxSourceImportPath As Telerik.WinControls.UI.RadDropDownList
  Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
  Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
  Friend WithEvents txtFileNumbers As Telerik.WinControls.UI.RadTextBox
  Friend WithEvents rgDocuments As Telerik.WinControls.UI.RadGridView
  Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
  Friend WithEvents btnMoveDocs As Telerik.WinControls.UI.RadButton
End Class
