<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OrderExpressUpdates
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Me.uxUpdatesGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxViewUpdate = New Telerik.WinControls.UI.RadButton()
        Me.uxNotesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.uxDocumentsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxAddDocuments = New Telerik.WinControls.UI.RadButton()
        Me.uxSend = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.uxUpdatesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdatesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxViewUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUpdatesGrid
        '
        Me.uxUpdatesGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUpdatesGrid.Location = New System.Drawing.Point(10, 10)
        Me.uxUpdatesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxUpdatesGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxUpdatesGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn1.HeaderText = "Date"
        GridViewTextBoxColumn1.Name = "CreatedDateTime"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 130
        GridViewTextBoxColumn2.FieldName = "RequestType"
        GridViewTextBoxColumn2.HeaderText = "Type"
        GridViewTextBoxColumn2.Name = "RequestType"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "AddedBy"
        GridViewTextBoxColumn3.HeaderText = "Added By"
        GridViewTextBoxColumn3.Name = "AddedBy"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 150
        GridViewTextBoxColumn4.FieldName = "RequestContent"
        GridViewTextBoxColumn4.HeaderText = "Content"
        GridViewTextBoxColumn4.Name = "RequestContent"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 240
        Me.uxUpdatesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4})
        Me.uxUpdatesGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxUpdatesGrid.Name = "uxUpdatesGrid"
        Me.uxUpdatesGrid.ShowGroupPanel = False
        Me.uxUpdatesGrid.Size = New System.Drawing.Size(640, 180)
        Me.uxUpdatesGrid.TabIndex = 0
        '
        'uxViewUpdate
        '
        Me.uxViewUpdate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxViewUpdate.Location = New System.Drawing.Point(530, 196)
        Me.uxViewUpdate.Name = "uxViewUpdate"
        Me.uxViewUpdate.Size = New System.Drawing.Size(120, 24)
        Me.uxViewUpdate.TabIndex = 1
        Me.uxViewUpdate.Text = "View Update"
        '
        'uxNotesLabel
        '
        Me.uxNotesLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotesLabel.Location = New System.Drawing.Point(10, 226)
        Me.uxNotesLabel.Name = "uxNotesLabel"
        Me.uxNotesLabel.Size = New System.Drawing.Size(45, 18)
        Me.uxNotesLabel.TabIndex = 2
        Me.uxNotesLabel.Text = "Notes:"
        '
        'uxNotes
        '
        Me.uxNotes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotes.Location = New System.Drawing.Point(10, 246)
        Me.uxNotes.Multiline = True
        Me.uxNotes.Name = "uxNotes"
        Me.uxNotes.Size = New System.Drawing.Size(640, 80)
        Me.uxNotes.TabIndex = 3
        '
        'uxDocumentsGrid
        '
        Me.uxDocumentsGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDocumentsGrid.Location = New System.Drawing.Point(10, 334)
        Me.uxDocumentsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxDocumentsGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn5.FieldName = "DocName"
        GridViewTextBoxColumn5.HeaderText = "Document Name"
        GridViewTextBoxColumn5.Name = "DocName"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 400
        GridViewTextBoxColumn6.FieldName = "DocumentId"
        GridViewTextBoxColumn6.HeaderText = "Document ID"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "DocumentId"
        GridViewTextBoxColumn6.ReadOnly = True
        Me.uxDocumentsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn5, GridViewTextBoxColumn6})
        Me.uxDocumentsGrid.MasterTemplate.ShowColumnHeaders = False
        Me.uxDocumentsGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocumentsGrid.Name = "uxDocumentsGrid"
        Me.uxDocumentsGrid.ShowGroupPanel = False
        Me.uxDocumentsGrid.Size = New System.Drawing.Size(640, 150)
        Me.uxDocumentsGrid.TabIndex = 4
        '
        'uxAddDocuments
        '
        Me.uxAddDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddDocuments.Location = New System.Drawing.Point(10, 492)
        Me.uxAddDocuments.Name = "uxAddDocuments"
        Me.uxAddDocuments.Size = New System.Drawing.Size(120, 24)
        Me.uxAddDocuments.TabIndex = 5
        Me.uxAddDocuments.Text = "Add Documents"
        '
        'uxSend
        '
        Me.uxSend.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSend.Location = New System.Drawing.Point(530, 492)
        Me.uxSend.Name = "uxSend"
        Me.uxSend.Size = New System.Drawing.Size(120, 24)
        Me.uxSend.TabIndex = 6
        Me.uxSend.Text = "Send"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'OrderExpressUpdates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(660, 526)
        Me.Controls.Add(Me.uxSend)
        Me.Controls.Add(Me.uxAddDocuments)
        Me.Controls.Add(Me.uxDocumentsGrid)
        Me.Controls.Add(Me.uxNotes)
        Me.Controls.Add(Me.uxNotesLabel)
        Me.Controls.Add(Me.uxViewUpdate)
        Me.Controls.Add(Me.uxUpdatesGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OrderExpressUpdates"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Express Updates"
        CType(Me.uxUpdatesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdatesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxViewUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxUpdatesGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxViewUpdate As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxNotesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxDocumentsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxAddDocuments As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSend As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
End Class
