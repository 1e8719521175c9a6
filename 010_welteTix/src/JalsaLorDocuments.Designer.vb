<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JalsaLorDocuments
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
        Me.components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxSelectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxUnselectAll = New Telerik.WinControls.UI.RadButton()
        Me.uxDownload = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDownload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(12, 12)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Select"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocumentName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.MinWidth = 110
        GridViewTextBoxColumn1.Name = "DocumentName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 110
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn2.FieldName = "docBytes"
        GridViewTextBoxColumn2.HeaderText = "docBytes"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "docBytes"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn3.FieldName = "documentid"
        GridViewTextBoxColumn3.HeaderText = "documentid"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "documentid"
        GridViewTextBoxColumn4.FieldName = "ccmasterid"
        GridViewTextBoxColumn4.HeaderText = "ccmasterid"
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "ccmasterid"
        GridViewTextBoxColumn5.FieldName = "clientid"
        GridViewTextBoxColumn5.HeaderText = "clientid"
        GridViewTextBoxColumn5.IsVisible = False
        GridViewTextBoxColumn5.Name = "clientid"
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewCommandColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(522, 276)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 0
        Me.uxTitleSearchDocumentsGridView.Text = "View Documents"
        '
        'uxSelectAll
        '
        Me.uxSelectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSelectAll.Location = New System.Drawing.Point(13, 294)
        Me.uxSelectAll.Name = "uxSelectAll"
        Me.uxSelectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxSelectAll.TabIndex = 2
        Me.uxSelectAll.TabStop = False
        Me.uxSelectAll.Text = "Select All"
        '
        'uxUnselectAll
        '
        Me.uxUnselectAll.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUnselectAll.Location = New System.Drawing.Point(129, 294)
        Me.uxUnselectAll.Name = "uxUnselectAll"
        Me.uxUnselectAll.Size = New System.Drawing.Size(110, 24)
        Me.uxUnselectAll.TabIndex = 3
        Me.uxUnselectAll.TabStop = False
        Me.uxUnselectAll.Text = "Unselect All"
        '
        'uxDownload
        '
        Me.uxDownload.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDownload.Location = New System.Drawing.Point(424, 294)
        Me.uxDownload.Name = "uxDownload"
        Me.uxDownload.Size = New System.Drawing.Size(110, 24)
        Me.uxDownload.TabIndex = 1
        Me.uxDownload.Text = "Download"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'JalsaLorDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(546, 330)
        Me.Controls.Add(Me.uxDownload)
        Me.Controls.Add(Me.uxUnselectAll)
        Me.Controls.Add(Me.uxSelectAll)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JalsaLorDocuments"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "View Documents"
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnselectAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDownload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUnselectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDownload As Telerik.WinControls.UI.RadButton
    Friend WithEvents ImageList1 As ImageList
End Class
