<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CombineDocumentsForm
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
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxDocsAllGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocsAll = New ccViewer.DragAndDropRadGrid()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCombineButton = New Telerik.WinControls.UI.RadButton()
        Me.PdfDocumentThumbnail1 = New Spire.PdfViewer.Forms.PdfThumbnails.PdfDocumentThumbnail()
        Me.uxDocsSelectedGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocsSelected = New ccViewer.DragAndDropRadGrid()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxUp = New Telerik.WinControls.UI.RadButton()
        Me.uxDown = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxDocsAllGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocsAllGroupBox.SuspendLayout()
        CType(Me.uxDocsAll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsAll.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxCombineButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsSelectedGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocsSelectedGroupBox.SuspendLayout()
        CType(Me.uxDocsSelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsSelected.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.uxUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxDocsAllGroupBox
        '
        Me.uxDocsAllGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocsAllGroupBox.Controls.Add(Me.uxDocsAll)
        Me.uxDocsAllGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsAllGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsAllGroupBox.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office
        Me.uxDocsAllGroupBox.HeaderText = "Available Documents"
        Me.uxDocsAllGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsAllGroupBox.Name = "uxDocsAllGroupBox"
        Me.uxDocsAllGroupBox.Size = New System.Drawing.Size(620, 654)
        Me.uxDocsAllGroupBox.TabIndex = 3
        Me.uxDocsAllGroupBox.Text = "Available Documents"
        '
        'uxDocsAll
        '
        Me.uxDocsAll.AllowDrop = True
        Me.uxDocsAll.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsAll.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsAll.Location = New System.Drawing.Point(2, 18)
        '
        'uxDocsAll
        '
        Me.uxDocsAll.MasterTemplate.AllowAddNewRow = False
        GridViewTextBoxColumn1.FieldName = "DisplayText"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DisplayText"
        GridViewTextBoxColumn1.Width = 200
        GridViewDateTimeColumn3.FieldName = "CreateDate"
        GridViewDateTimeColumn3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn3.FormatString = "{0: MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn3.HeaderText = "Created"
        GridViewDateTimeColumn3.Name = "CreateDate"
        GridViewDateTimeColumn3.Width = 100
        GridViewTextBoxColumn2.FieldName = "Opened"
        GridViewTextBoxColumn2.HeaderText = ""
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "Opened"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.add
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.MaxWidth = 23
        GridViewCommandColumn1.MinWidth = 23
        GridViewCommandColumn1.Name = "Add"
        GridViewCommandColumn1.Width = 23
        Me.uxDocsAll.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn3, GridViewTextBoxColumn2, GridViewCommandColumn1})
        Me.uxDocsAll.MasterTemplate.EnableGrouping = False
        Me.uxDocsAll.MasterTemplate.MultiSelect = True
        Me.uxDocsAll.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsAll.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocsAll.Name = "uxDocsAll"
        Me.uxDocsAll.ReadOnly = True
        Me.uxDocsAll.ShowGroupPanel = False
        Me.uxDocsAll.Size = New System.Drawing.Size(616, 634)
        Me.uxDocsAll.TabIndex = 0
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxCombineButton)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadGroupBox2.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office
        Me.RadGroupBox2.HeaderText = ""
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 654)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(1244, 35)
        Me.RadGroupBox2.TabIndex = 4
        '
        'uxCombineButton
        '
        Me.uxCombineButton.Location = New System.Drawing.Point(1095, 6)
        Me.uxCombineButton.Name = "uxCombineButton"
        Me.uxCombineButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCombineButton.TabIndex = 0
        Me.uxCombineButton.Text = "Combine"
        '
        'PdfDocumentThumbnail1
        '
        Me.PdfDocumentThumbnail1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PdfDocumentThumbnail1.Location = New System.Drawing.Point(0, 0)
        Me.PdfDocumentThumbnail1.Name = "PdfDocumentThumbnail1"
        Me.PdfDocumentThumbnail1.Size = New System.Drawing.Size(20, 20)
        Me.PdfDocumentThumbnail1.TabIndex = 0
        Me.PdfDocumentThumbnail1.Viewer = Nothing
        Me.PdfDocumentThumbnail1.ZoomPercent = 8
        '
        'uxDocsSelectedGroupBox
        '
        Me.uxDocsSelectedGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocsSelectedGroupBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxDocsSelectedGroupBox.Controls.Add(Me.uxDocsSelected)
        Me.uxDocsSelectedGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsSelectedGroupBox.GroupBoxStyle = Telerik.WinControls.UI.RadGroupBoxStyle.Office
        Me.uxDocsSelectedGroupBox.HeaderText = "Selected Documents"
        Me.uxDocsSelectedGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsSelectedGroupBox.Name = "uxDocsSelectedGroupBox"
        Me.uxDocsSelectedGroupBox.Size = New System.Drawing.Size(588, 654)
        Me.uxDocsSelectedGroupBox.TabIndex = 5
        Me.uxDocsSelectedGroupBox.Text = "Selected Documents"
        '
        'uxDocsSelected
        '
        Me.uxDocsSelected.AllowDrop = True
        Me.uxDocsSelected.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsSelected.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsSelected.Location = New System.Drawing.Point(2, 18)
        '
        'uxDocsSelected
        '
        Me.uxDocsSelected.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsSelected.MasterTemplate.AllowRowReorder = True
        GridViewTextBoxColumn3.FieldName = "DisplayText"
        GridViewTextBoxColumn3.HeaderText = "Document Name"
        GridViewTextBoxColumn3.Name = "DisplayText"
        GridViewTextBoxColumn3.Width = 200
        GridViewDateTimeColumn2.FieldName = "CreateDate"
        GridViewDateTimeColumn2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn2.FormatString = "{0: MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn2.HeaderText = "Created"
        GridViewDateTimeColumn2.Name = "CreateDate"
        GridViewDateTimeColumn2.Width = 100
        GridViewTextBoxColumn4.HeaderText = ""
        GridViewTextBoxColumn4.IsVisible = False
        GridViewTextBoxColumn4.Name = "Opened"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.delete
        GridViewCommandColumn2.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn2.MaxWidth = 23
        GridViewCommandColumn2.MinWidth = 23
        GridViewCommandColumn2.Name = "Delete"
        GridViewCommandColumn2.Width = 23
        Me.uxDocsSelected.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewDateTimeColumn2, GridViewTextBoxColumn4, GridViewCommandColumn2})
        Me.uxDocsSelected.MasterTemplate.EnableGrouping = False
        Me.uxDocsSelected.MasterTemplate.MultiSelect = True
        Me.uxDocsSelected.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsSelected.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocsSelected.Name = "uxDocsSelected"
        Me.uxDocsSelected.ReadOnly = True
        Me.uxDocsSelected.ShowGroupPanel = False
        Me.uxDocsSelected.Size = New System.Drawing.Size(584, 634)
        Me.uxDocsSelected.TabIndex = 1
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1244, 654)
        Me.RadSplitContainer1.TabIndex = 6
        Me.RadSplitContainer1.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.uxDocsAllGroupBox)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel1.Size = New System.Drawing.Size(620, 654)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.uxUp)
        Me.SplitPanel2.Controls.Add(Me.uxDown)
        Me.SplitPanel2.Controls.Add(Me.uxDocsSelectedGroupBox)
        Me.SplitPanel2.Location = New System.Drawing.Point(624, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(620, 654)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'uxUp
        '
        Me.uxUp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxUp.Image = My.Resources.Resources.up
        Me.uxUp.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxUp.Location = New System.Drawing.Point(592, 156)
        Me.uxUp.Name = "uxUp"
        Me.uxUp.Size = New System.Drawing.Size(22, 24)
        Me.uxUp.TabIndex = 7
        '
        'uxDown
        '
        Me.uxDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxDown.Image = My.Resources.Resources.down
        Me.uxDown.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxDown.Location = New System.Drawing.Point(592, 186)
        Me.uxDown.Name = "uxDown"
        Me.uxDown.Size = New System.Drawing.Size(22, 24)
        Me.uxDown.TabIndex = 6
        '
        'CombineDocumentsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1244, 689)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MinimizeBox = False
        Me.Name = "CombineDocumentsForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Combine Documents"
        CType(Me.uxDocsAllGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocsAllGroupBox.ResumeLayout(False)
        CType(Me.uxDocsAll.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsAll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.uxCombineButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsSelectedGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocsSelectedGroupBox.ResumeLayout(False)
        CType(Me.uxDocsSelected.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsSelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.uxUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxDocsAll As DragAndDropRadGrid
    Friend WithEvents uxDocsSelected As DragAndDropRadGrid
    Friend WithEvents uxDocsAllGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocsSelectedGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCombineButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents PdfDocumentThumbnail1 As Spire.PdfViewer.Forms.PdfThumbnails.PdfDocumentThumbnail
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxUp As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDown As Telerik.WinControls.UI.RadButton
End Class
