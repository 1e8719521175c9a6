<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class HollysTitleDifference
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
        Me.components = New System.ComponentModel.Container
        Dim uxChangesGrid_Selected As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn
        Dim uxChangesGrid_Description As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim uxChangesGrid_Current As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim uxChangesGrid_New As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim uxChangesGrid_Name As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim uxChangesGrid_Code As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition
        Me._textControl = New TXTextControl.TextControl
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton
        Me.uxCancel = New Telerik.WinControls.UI.RadButton
        Me.uxAcceptChanges = New Telerik.WinControls.UI.RadButton
        Me.uxChangesGrid = New Telerik.WinControls.UI.RadGridView
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxChangesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxChangesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(1077, 380)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 39
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(130, 263)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 3
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(655, 263)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 2
        Me.uxCancel.Text = "Cancel"
        '
        'uxAcceptChanges
        '
        Me.uxAcceptChanges.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAcceptChanges.Location = New System.Drawing.Point(538, 263)
        Me.uxAcceptChanges.Name = "uxAcceptChanges"
        Me.uxAcceptChanges.Size = New System.Drawing.Size(110, 24)
        Me.uxAcceptChanges.TabIndex = 1
        Me.uxAcceptChanges.Text = "Accept Changes"
        '
        'uxChangesGrid
        '
        Me.uxChangesGrid.AutoSizeRows = True
        Me.uxChangesGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxChangesGrid.Location = New System.Drawing.Point(13, 10)
        Me.uxChangesGrid.Margin = New System.Windows.Forms.Padding(1)
        Me.uxChangesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxChangesGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxChangesGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxChangesGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxChangesGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxChangesGrid.MasterTemplate.AutoGenerateColumns = False
        uxChangesGrid_Selected.HeaderText = ""
        uxChangesGrid_Selected.Name = "Selected"
        uxChangesGrid_Selected.Width = 25
        uxChangesGrid_Description.FieldName = "Description"
        uxChangesGrid_Description.HeaderText = "Description"
        uxChangesGrid_Description.MinWidth = 100
        uxChangesGrid_Description.Name = "Description"
        uxChangesGrid_Description.ReadOnly = True
        uxChangesGrid_Description.Width = 100
        uxChangesGrid_Current.FieldName = "CurrentValue"
        uxChangesGrid_Current.HeaderText = "Current Value"
        uxChangesGrid_Current.MinWidth = 100
        uxChangesGrid_Current.Name = "Current"
        uxChangesGrid_Current.ReadOnly = True
        uxChangesGrid_Current.Width = 100
        uxChangesGrid_New.FieldName = "NewValue"
        uxChangesGrid_New.HeaderText = "New Value"
        uxChangesGrid_New.MinWidth = 100
        uxChangesGrid_New.Name = "New"
        uxChangesGrid_New.ReadOnly = True
        uxChangesGrid_New.Width = 100
        uxChangesGrid_Name.FieldName = "Name"
        uxChangesGrid_Name.HeaderText = "Node"
        uxChangesGrid_Name.IsVisible = False
        uxChangesGrid_Name.Name = "Name"
        uxChangesGrid_Name.ReadOnly = True
        uxChangesGrid_Code.FieldName = "Code"
        uxChangesGrid_Code.HeaderText = "Code"
        uxChangesGrid_Code.IsVisible = False
        uxChangesGrid_Code.Name = "Code"
        Me.uxChangesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {uxChangesGrid_Selected, uxChangesGrid_Description, uxChangesGrid_Current, uxChangesGrid_New, uxChangesGrid_Name, uxChangesGrid_Code})
        Me.uxChangesGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxChangesGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxChangesGrid.Name = "uxChangesGrid"
        Me.uxChangesGrid.ShowGroupPanel = False
        Me.uxChangesGrid.ShowGroupPanelScrollbars = False
        Me.uxChangesGrid.Size = New System.Drawing.Size(753, 241)
        Me.uxChangesGrid.TabIndex = 0
        Me.uxChangesGrid.Text = "RadGridView1"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(14, 263)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 4
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'HollysTitleDifference
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(789, 298)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAcceptChanges)
        Me.Controls.Add(Me.uxChangesGrid)
        Me.Controls.Add(Me._textControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "HollysTitleDifference"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Accept Differences (Title By Holly)"
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptChanges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxChangesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxChangesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents _textControl As TXTextControl.TextControl
    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxChangesGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
End Class
