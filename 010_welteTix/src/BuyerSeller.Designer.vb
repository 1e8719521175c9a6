<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuyerSeller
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
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxBuyerSellerGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxFileSelectLabel = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxBuyerSellerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSellerGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxBuyerSellerGrid
        '
        Me.uxBuyerSellerGrid.AutoSizeRows = True
        Me.uxBuyerSellerGrid.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerSellerGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBuyerSellerGrid.Location = New System.Drawing.Point(0, 28)
        '
        'uxBuyerSellerGrid.MasterTemplate
        '
        Me.uxBuyerSellerGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxBuyerSellerGrid.MasterTemplate.AllowEditRow = False
        Me.uxBuyerSellerGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxBuyerSellerGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "BsSheet.CreatedDateTime"
        GridViewTextBoxColumn1.HeaderText = "Submit Date"
        GridViewTextBoxColumn1.MaxWidth = 150
        GridViewTextBoxColumn1.MinWidth = 150
        GridViewTextBoxColumn1.Name = "CreatedDateTime"
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "BsFile"
        GridViewTextBoxColumn2.HeaderText = "File Number"
        GridViewTextBoxColumn2.Name = "BsFile"
        GridViewTextBoxColumn2.Width = 127
        GridViewTextBoxColumn3.FieldName = "BsType"
        GridViewTextBoxColumn3.HeaderText = "Type"
        GridViewTextBoxColumn3.Name = "BsType"
        GridViewTextBoxColumn3.Width = 127
        GridViewTextBoxColumn4.FieldName = "bsName"
        GridViewTextBoxColumn4.HeaderText = "Name"
        GridViewTextBoxColumn4.Name = "BsName"
        GridViewTextBoxColumn4.Width = 254
        GridViewTextBoxColumn5.FieldName = "BsProperty"
        GridViewTextBoxColumn5.HeaderText = "Property"
        GridViewTextBoxColumn5.Name = "BsProperty"
        GridViewTextBoxColumn5.Width = 258
        GridViewCommandColumn1.AllowReorder = False
        GridViewCommandColumn1.AllowSort = False
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.MaxWidth = 50
        GridViewCommandColumn1.MinWidth = 50
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.VisibleInColumnChooser = False
        GridViewTextBoxColumn6.FieldName = "Id"
        GridViewTextBoxColumn6.HeaderText = "Id"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "Id"
        GridViewCommandColumn2.FieldName = "Updates"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.MaxWidth = 40
        GridViewCommandColumn2.MinWidth = 40
        GridViewCommandColumn2.Name = "Updates"
        GridViewCommandColumn2.Width = 40
        GridViewCommandColumn3.AllowReorder = False
        GridViewCommandColumn3.AllowSort = False
        GridViewCommandColumn3.DefaultText = "Delete"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.MaxWidth = 50
        GridViewCommandColumn3.MinWidth = 50
        GridViewCommandColumn3.Name = "Delete"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.VisibleInColumnChooser = False
        Me.uxBuyerSellerGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn1, GridViewTextBoxColumn6, GridViewCommandColumn2, GridViewCommandColumn3})
        Me.uxBuyerSellerGrid.MasterTemplate.EnableFiltering = True
        Me.uxBuyerSellerGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxBuyerSellerGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxBuyerSellerGrid.Name = "uxBuyerSellerGrid"
        Me.uxBuyerSellerGrid.ReadOnly = True
        Me.uxBuyerSellerGrid.ShowGroupPanel = False
        Me.uxBuyerSellerGrid.ShowGroupPanelScrollbars = False
        Me.uxBuyerSellerGrid.Size = New System.Drawing.Size(1018, 382)
        Me.uxBuyerSellerGrid.TabIndex = 2
        Me.uxBuyerSellerGrid.ThemeName = "Fluent"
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
        Me.uxFileSelectLabel.Size = New System.Drawing.Size(1018, 28)
        Me.uxFileSelectLabel.TabIndex = 114
        Me.uxFileSelectLabel.Text = "Select Record to Import"
        Me.uxFileSelectLabel.ThemeName = "Fluent"
        '
        'BuyerSeller
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1018, 411)
        Me.Controls.Add(Me.uxBuyerSellerGrid)
        Me.Controls.Add(Me.uxFileSelectLabel)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "BuyerSeller"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buyer / Seller Import"
        Me.ThemeName = "Fluent"
        CType(Me.uxBuyerSellerGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSellerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileSelectLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxBuyerSellerGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxFileSelectLabel As Telerik.WinControls.UI.RadLabel
End Class
