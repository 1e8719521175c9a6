<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SimplifileDocument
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
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxSelect = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxDocsGridView)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Available Documents:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(9, 9)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(0)
        Me.RadGroupBox1.Size = New System.Drawing.Size(458, 432)
        Me.RadGroupBox1.TabIndex = 3
        Me.RadGroupBox1.Text = "Available Documents:"
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGridView.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        '
        '
        Me.uxDocsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxDocsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Select"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "Name"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 250
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.MaxWidth = 150
        GridViewComboBoxColumn1.MinWidth = 150
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 150
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.upload
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.MaxWidth = 25
        GridViewCommandColumn1.MinWidth = 25
        GridViewCommandColumn1.Name = "Upload"
        GridViewCommandColumn1.Width = 25
        Me.uxDocsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewComboBoxColumn1, GridViewCommandColumn1})
        Me.uxDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocsGridView.Name = "uxDocsGridView"
        Me.uxDocsGridView.Size = New System.Drawing.Size(458, 432)
        Me.uxDocsGridView.TabIndex = 6
        '
        'uxSelect
        '
        Me.uxSelect.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSelect.Location = New System.Drawing.Point(379, 444)
        Me.uxSelect.Name = "uxSelect"
        Me.uxSelect.Size = New System.Drawing.Size(85, 34)
        Me.uxSelect.TabIndex = 4
        Me.uxSelect.Text = "Select"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'SimplifileDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(476, 481)
        Me.Controls.Add(Me.uxSelect)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "SimplifileDocument"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SimplifileDocument"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ImageList1 As ImageList
End Class
