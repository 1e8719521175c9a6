<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuyerSellerDifferences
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxFileSelectLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(119, 489)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 16
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        Me.uxUnselectAll.ThemeName = "Fluent"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(3, 489)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 15
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        Me.uxSelectAll.ThemeName = "Fluent"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(644, 489)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 14
        Me.uxCancel.Text = "Cancel"
        Me.uxCancel.ThemeName = "Fluent"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(528, 489)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 13
        Me.uxAcceptChanges.Text = "Accept Changes"
        Me.uxAcceptChanges.ThemeName = "Fluent"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(0, 28)
        Me.uxLienSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.MaxWidth = 24
        GridViewCheckBoxColumn1.MinWidth = 24
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 24
        GridViewTextBoxColumn1.FieldName = "Description"
        GridViewTextBoxColumn1.HeaderText = "Description"
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.Name = "Description"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 231
        GridViewTextBoxColumn2.FieldName = "CurrentValue"
        GridViewTextBoxColumn2.HeaderText = "Current Value"
        GridViewTextBoxColumn2.MinWidth = 100
        GridViewTextBoxColumn2.Name = "Current"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 231
        GridViewTextBoxColumn3.FieldName = "NewValue"
        GridViewTextBoxColumn3.HeaderText = "New Value"
        GridViewTextBoxColumn3.MinWidth = 100
        GridViewTextBoxColumn3.Name = "New"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 267
        GridViewTextBoxColumn4.FieldName = "Code"
        GridViewTextBoxColumn4.HeaderText = "Code"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Code"
        GridViewTextBoxColumn4.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(755, 456)
        Me.uxLienSearchDocumentsGridView.TabIndex = 12
        Me.uxLienSearchDocumentsGridView.ThemeName = "Fluent"
        '
        'uxFileSelectLabel
        '
        Me.uxFileSelectLabel.AutoSize = False
        Me.uxFileSelectLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(135, Byte), Integer), CType(CType(164, Byte), Integer))
        Me.uxFileSelectLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxFileSelectLabel.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileSelectLabel.ForeColor = System.Drawing.Color.White
        Me.uxFileSelectLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxFileSelectLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxFileSelectLabel.Name = "uxFileSelectLabel"
        Me.uxFileSelectLabel.Size = New System.Drawing.Size(755, 28)
        Me.uxFileSelectLabel.TabIndex = 114
        Me.uxFileSelectLabel.Text = "Select Differences to Import"
        Me.uxFileSelectLabel.ThemeName = "Fluent"
        '
        'BuyerSellerDifferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(755, 513)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.Controls.Add(Me.uxFileSelectLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BuyerSellerDifferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Resolve Differences"
        Me.ThemeName = "Fluent"
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxFileSelectLabel As Telerik.WinControls.UI.RadLabel
End Class
