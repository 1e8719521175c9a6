<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NotesHistory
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotesGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxPrintPreview = New Telerik.WinControls.UI.RadButton()
        Me.uxPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrintPreview, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(1, 2)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel3.TabIndex = 56
        Me.RadLabel3.Text = "History:"
        '
        'uxNotesGridView
        '
        Me.uxNotesGridView.AutoSizeRows = True
        Me.uxNotesGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotesGridView.Location = New System.Drawing.Point(1, 24)
        '
        '
        '
        Me.uxNotesGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxNotesGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxNotesGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxNotesGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxNotesGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxNotesGridView.MasterTemplate.AllowEditRow = False
        Me.uxNotesGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "noteDate"
        GridViewTextBoxColumn1.HeaderText = "Date"
        GridViewTextBoxColumn1.MaxWidth = 150
        GridViewTextBoxColumn1.MinWidth = 150
        GridViewTextBoxColumn1.Name = "noteDate"
        GridViewTextBoxColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "publishedBy"
        GridViewTextBoxColumn2.HeaderText = "Published By"
        GridViewTextBoxColumn2.MaxWidth = 150
        GridViewTextBoxColumn2.MinWidth = 150
        GridViewTextBoxColumn2.Name = "publishedBy"
        GridViewTextBoxColumn2.Width = 150
        GridViewTextBoxColumn3.FieldName = "note"
        GridViewTextBoxColumn3.HeaderText = "Notes"
        GridViewTextBoxColumn3.Name = "note"
        GridViewTextBoxColumn3.Width = 400
        GridViewTextBoxColumn3.WrapText = True
        Me.uxNotesGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxNotesGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxNotesGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxNotesGridView.Name = "uxNotesGridView"
        Me.uxNotesGridView.ReadOnly = True
        Me.uxNotesGridView.ShowGroupPanel = False
        Me.uxNotesGridView.ShowGroupPanelScrollbars = False
        Me.uxNotesGridView.Size = New System.Drawing.Size(759, 200)
        Me.uxNotesGridView.TabIndex = 57
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(1, 23)
        Me.uxTitleSearchDocumentsGridView.Margin = New System.Windows.Forms.Padding(4)
        '
        '
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn4.FieldName = "RequestType"
        GridViewTextBoxColumn4.HeaderText = "Type"
        GridViewTextBoxColumn4.Name = "RequestType"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn5.FieldName = "TitleSearchRequestContent"
        GridViewTextBoxColumn5.HeaderText = "Content"
        GridViewTextBoxColumn5.Name = "RequestContent"
        GridViewTextBoxColumn5.Width = 350
        GridViewTextBoxColumn6.FieldName = "dateAdded"
        GridViewTextBoxColumn6.HeaderText = "Date Added"
        GridViewTextBoxColumn6.Name = "dateAdded"
        GridViewTextBoxColumn6.Width = 130
        GridViewTextBoxColumn7.FieldName = "Status"
        GridViewTextBoxColumn7.HeaderText = "Status"
        GridViewTextBoxColumn7.HeaderTextAlignment = System.Drawing.ContentAlignment.TopLeft
        GridViewTextBoxColumn7.Name = "Status"
        GridViewTextBoxColumn7.Width = 400
        GridViewTextBoxColumn7.WrapText = True
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(862, 236)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 9
        Me.uxTitleSearchDocumentsGridView.Visible = False
        '
        'uxPrintPreview
        '
        Me.uxPrintPreview.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.uxPrintPreview.Location = New System.Drawing.Point(502, 266)
        Me.uxPrintPreview.Name = "uxPrintPreview"
        Me.uxPrintPreview.Size = New System.Drawing.Size(110, 24)
        Me.uxPrintPreview.TabIndex = 58
        Me.uxPrintPreview.Text = "Print Preview"
        '
        'uxPrint
        '
        Me.uxPrint.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.uxPrint.Location = New System.Drawing.Point(618, 266)
        Me.uxPrint.Name = "uxPrint"
        Me.uxPrint.Size = New System.Drawing.Size(110, 24)
        Me.uxPrint.TabIndex = 59
        Me.uxPrint.Text = "Print"
        '
        'btnClose
        '
        Me.btnClose.Font = New System.Drawing.Font("Segoe UI", 10.75!)
        Me.btnClose.Location = New System.Drawing.Point(734, 266)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 24)
        Me.btnClose.TabIndex = 60
        Me.btnClose.Text = "Close"
        '
        'NotesHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(865, 296)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.uxPrint)
        Me.Controls.Add(Me.uxPrintPreview)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.Controls.Add(Me.uxNotesGridView)
        Me.Controls.Add(Me.RadLabel3)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "NotesHistory"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Notes History"
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrintPreview, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNotesGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxPrintPreview As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
End Class
