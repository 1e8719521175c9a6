<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewHistory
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
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ViewHistory))
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxBranchTargetDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStart = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxToDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxHistoryGrid = New DocuMover.DragAndDropRadGrid()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxBranchTargetDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHistoryGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHistoryGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxBranchTargetDropDown)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.uxStart)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.uxToDate)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.uxFromDate)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1161, 48)
        Me.RadPanel1.TabIndex = 0
        '
        'uxBranchTargetDropDown
        '
        Me.uxBranchTargetDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxBranchTargetDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBranchTargetDropDown.Location = New System.Drawing.Point(67, 11)
        Me.uxBranchTargetDropDown.Name = "uxBranchTargetDropDown"
        Me.uxBranchTargetDropDown.Size = New System.Drawing.Size(222, 23)
        Me.uxBranchTargetDropDown.TabIndex = 24
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(4, 11)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(63, 21)
        Me.RadLabel3.TabIndex = 23
        Me.RadLabel3.Text = "Branches:"
        '
        'uxStart
        '
        Me.uxStart.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStart.Location = New System.Drawing.Point(625, 9)
        Me.uxStart.Name = "uxStart"
        Me.uxStart.Size = New System.Drawing.Size(110, 24)
        Me.uxStart.TabIndex = 4
        Me.uxStart.Text = "Start"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(463, 11)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(25, 21)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "To:"
        '
        'uxToDate
        '
        Me.uxToDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxToDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxToDate.Location = New System.Drawing.Point(489, 9)
        Me.uxToDate.Name = "uxToDate"
        Me.uxToDate.Size = New System.Drawing.Size(112, 23)
        Me.uxToDate.TabIndex = 3
        Me.uxToDate.TabStop = False
        Me.uxToDate.Text = "12/4/2019"
        Me.uxToDate.Value = New Date(2019, 12, 4, 11, 27, 4, 804)
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(305, 11)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "From:"
        '
        'uxFromDate
        '
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(347, 9)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(112, 23)
        Me.uxFromDate.TabIndex = 1
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Text = "12/4/2019"
        Me.uxFromDate.Value = New Date(2019, 12, 4, 11, 27, 4, 804)
        '
        'uxHistoryGrid
        '
        Me.uxHistoryGrid.AllowDrop = True
        Me.uxHistoryGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxHistoryGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHistoryGrid.Location = New System.Drawing.Point(0, 48)
        '
        'uxHistoryGrid
        '
        Me.uxHistoryGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxHistoryGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "SourcePath"
        GridViewTextBoxColumn1.HeaderText = "Source Path"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "SourcePath"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.Width = 200
        GridViewTextBoxColumn2.FieldName = "DestinationClientId"
        GridViewTextBoxColumn2.HeaderText = "Moved To Id"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "DestinationClientId"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "DestinationFile"
        GridViewTextBoxColumn3.HeaderText = "Moved To File"
        GridViewTextBoxColumn3.Name = "DestinationFile"
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "DocumentName"
        GridViewTextBoxColumn4.HeaderText = "Document Name"
        GridViewTextBoxColumn4.Name = "DocumentName"
        GridViewTextBoxColumn4.Width = 200
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Moved When"
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.Width = 150
        GridViewTextBoxColumn5.FieldName = "MovedBy"
        GridViewTextBoxColumn5.HeaderText = "Moved By Who"
        GridViewTextBoxColumn5.Name = "MovedBy"
        GridViewTextBoxColumn5.Width = 200
        Me.uxHistoryGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewDateTimeColumn1, GridViewTextBoxColumn5})
        Me.uxHistoryGrid.MasterTemplate.EnableGrouping = False
        Me.uxHistoryGrid.MasterTemplate.MultiSelect = True
        Me.uxHistoryGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxHistoryGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxHistoryGrid.Name = "uxHistoryGrid"
        Me.uxHistoryGrid.ShowGroupPanel = False
        Me.uxHistoryGrid.Size = New System.Drawing.Size(1161, 631)
        Me.uxHistoryGrid.TabIndex = 28
        '
        'ViewHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1161, 679)
        Me.Controls.Add(Me.uxHistoryGrid)
        Me.Controls.Add(Me.RadPanel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "ViewHistory"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View History"
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxBranchTargetDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxToDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHistoryGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHistoryGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxHistoryGrid As DragAndDropRadGrid
    Friend WithEvents uxStart As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxToDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFromDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxBranchTargetDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
End Class
