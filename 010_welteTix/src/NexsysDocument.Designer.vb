<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NexsysDocument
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnNext = New Telerik.WinControls.UI.RadButton()
        Me.pnlDocumentSel = New Telerik.WinControls.UI.RadPanel()
        Me.btnUpload = New Telerik.WinControls.UI.RadButton()
        Me.pnlDocProperties = New Telerik.WinControls.UI.RadPanel()
        Me.btnBack = New Telerik.WinControls.UI.RadButton()
        Me.rgDocuments = New Telerik.WinControls.UI.RadGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocumentSel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocumentSel.SuspendLayout()
        CType(Me.btnUpload, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocProperties.SuspendLayout()
        CType(Me.btnBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(13, 19)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        '
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 250
        GridViewTextBoxColumn2.FieldName = "Path"
        GridViewTextBoxColumn2.HeaderText = "Path"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "Path"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.VisibleInColumnChooser = False
        GridViewTextBoxColumn3.FieldName = "DocumentId"
        GridViewTextBoxColumn3.HeaderText = "Document ID"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "DocumentId"
        GridViewTextBoxColumn3.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(801, 320)
        Me.uxAttachDocumentsGridView.TabIndex = 74
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(816, 19)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 75
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.RadGroupBox3.Controls.Add(Me.uxUploadDocumentsButton)
        Me.RadGroupBox3.HeaderText = "Documents"
        Me.RadGroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(878, 354)
        Me.RadGroupBox3.TabIndex = 80
        Me.RadGroupBox3.Text = "Documents"
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnNext.Location = New System.Drawing.Point(730, 372)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(110, 24)
        Me.btnNext.TabIndex = 81
        Me.btnNext.Text = "Next"
        '
        'pnlDocumentSel
        '
        Me.pnlDocumentSel.Controls.Add(Me.btnNext)
        Me.pnlDocumentSel.Controls.Add(Me.RadGroupBox3)
        Me.pnlDocumentSel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlDocumentSel.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocumentSel.Name = "pnlDocumentSel"
        Me.pnlDocumentSel.Size = New System.Drawing.Size(893, 434)
        Me.pnlDocumentSel.TabIndex = 82
        '
        'btnUpload
        '
        Me.btnUpload.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnUpload.Location = New System.Drawing.Point(743, 369)
        Me.btnUpload.Name = "btnUpload"
        Me.btnUpload.Size = New System.Drawing.Size(110, 24)
        Me.btnUpload.TabIndex = 82
        Me.btnUpload.Text = "Upload"
        '
        'pnlDocProperties
        '
        Me.pnlDocProperties.Controls.Add(Me.btnBack)
        Me.pnlDocProperties.Controls.Add(Me.btnUpload)
        Me.pnlDocProperties.Controls.Add(Me.rgDocuments)
        Me.pnlDocProperties.Location = New System.Drawing.Point(0, 0)
        Me.pnlDocProperties.Name = "pnlDocProperties"
        Me.pnlDocProperties.Size = New System.Drawing.Size(882, 419)
        Me.pnlDocProperties.TabIndex = 83
        Me.pnlDocProperties.Visible = False
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnBack.Location = New System.Drawing.Point(614, 369)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(110, 24)
        Me.btnBack.TabIndex = 83
        Me.btnBack.Text = "Back"
        '
        'rgDocuments
        '
        Me.rgDocuments.Location = New System.Drawing.Point(5, 12)
        '
        '
        '
        Me.rgDocuments.MasterTemplate.AllowAddNewRow = False
        Me.rgDocuments.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.FieldName = "name"
        GridViewTextBoxColumn4.HeaderText = "Document"
        GridViewTextBoxColumn4.Name = "column1"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 281
        GridViewTextBoxColumn5.FieldName = "type"
        GridViewTextBoxColumn5.HeaderText = "Document Type"
        GridViewTextBoxColumn5.Name = "column2"
        GridViewTextBoxColumn5.Width = 281
        GridViewComboBoxColumn1.FieldName = "pageType"
        GridViewComboBoxColumn1.HeaderText = "Page Type"
        GridViewComboBoxColumn1.Name = "pageType"
        GridViewComboBoxColumn1.Width = 282
        Me.rgDocuments.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewComboBoxColumn1})
        Me.rgDocuments.MasterTemplate.EnableGrouping = False
        Me.rgDocuments.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.rgDocuments.Name = "rgDocuments"
        Me.rgDocuments.Size = New System.Drawing.Size(863, 342)
        Me.rgDocuments.TabIndex = 0
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'NexsysDocument
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(893, 434)
        Me.Controls.Add(Me.pnlDocumentSel)
        Me.Controls.Add(Me.pnlDocProperties)
        Me.Name = "NexsysDocument"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "NexsysDocument"
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocumentSel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocumentSel.ResumeLayout(False)
        CType(Me.btnUpload, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocProperties.ResumeLayout(False)
        CType(Me.btnBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDocuments.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents pnlDocProperties As Telerik.WinControls.UI.RadPanel
    Friend WithEvents rgDocuments As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnNext As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlDocumentSel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnUpload As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents btnBack As Telerik.WinControls.UI.RadButton
End Class
