<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDocumentType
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
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxDocuments = New Telerik.WinControls.UI.RadGridView()
        CType(Me.uxDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxDocuments
        '
        Me.uxDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocuments.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxDocuments.MasterTemplate.AllowAddNewRow = False
        Me.uxDocuments.MasterTemplate.AllowDeleteRow = False
        Me.uxDocuments.MasterTemplate.AutoGenerateColumns = False
        Me.uxDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "documentName"
        GridViewTextBoxColumn1.HeaderText = "Available Documents"
        GridViewTextBoxColumn1.Name = "DOCNAME"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 340
        GridViewComboBoxColumn1.DisplayMember = "Value"
        GridViewComboBoxColumn1.FieldName = "lkpDocumentID"
        GridViewComboBoxColumn1.HeaderText = "Document Type"
        GridViewComboBoxColumn1.Name = "Key"
        GridViewComboBoxColumn1.ValueMember = "Key"
        GridViewComboBoxColumn1.Width = 273
        Me.uxDocuments.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewComboBoxColumn1})
        Me.uxDocuments.MasterTemplate.EnableGrouping = False
        Me.uxDocuments.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocuments.Name = "uxDocuments"
        Me.uxDocuments.Size = New System.Drawing.Size(635, 537)
        Me.uxDocuments.TabIndex = 1
        Me.uxDocuments.Text = "RadGridView1"
        '
        'frmDocumentType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(635, 537)
        Me.Controls.Add(Me.uxDocuments)
        Me.Name = "frmDocumentType"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Document Type"
        CType(Me.uxDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxDocuments As Telerik.WinControls.UI.RadGridView
End Class
