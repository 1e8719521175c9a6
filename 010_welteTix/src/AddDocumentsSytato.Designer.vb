<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddDocumentsSytato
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxDocGroup = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxSubmitDocuments = New Telerik.WinControls.UI.RadButton()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        CType(Me.uxDocGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocGroup.SuspendLayout()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxDocGroup
        '
        Me.uxDocGroup.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxDocGroup.Controls.Add(Me.uxDocsGridView)
        Me.uxDocGroup.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocGroup.HeaderText = "Selected Documents:"
        Me.uxDocGroup.Location = New System.Drawing.Point(9, 9)
        Me.uxDocGroup.Margin = New System.Windows.Forms.Padding(0)
        Me.uxDocGroup.Name = "uxDocGroup"
        Me.uxDocGroup.Padding = New System.Windows.Forms.Padding(0)
        Me.uxDocGroup.Size = New System.Drawing.Size(640, 331)
        Me.uxDocGroup.TabIndex = 2
        Me.uxDocGroup.Text = "Selected Documents:"
        '
        'uxDocsGridView
        '
        Me.uxDocsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGridView.Location = New System.Drawing.Point(5, 18)
        Me.uxDocsGridView.Margin = New System.Windows.Forms.Padding(0)
        '
        'uxDocsGridView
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
        GridViewTextBoxColumn1.Width = 600
        GridViewComboBoxColumn1.FieldName = "Type"
        GridViewComboBoxColumn1.HeaderText = "Type"
        GridViewComboBoxColumn1.IsVisible = False
        GridViewComboBoxColumn1.MaxWidth = 200
        GridViewComboBoxColumn1.MinWidth = 200
        GridViewComboBoxColumn1.Name = "DocType"
        GridViewComboBoxColumn1.Width = 200
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.upload
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.IsVisible = False
        GridViewCommandColumn1.MaxWidth = 25
        GridViewCommandColumn1.MinWidth = 25
        GridViewCommandColumn1.Name = "Upload"
        GridViewCommandColumn1.Width = 25
        GridViewTextBoxColumn2.FieldName = "Id"
        GridViewTextBoxColumn2.HeaderText = "DocumentId"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "DocumentId"
        Me.uxDocsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewComboBoxColumn1, GridViewCommandColumn1, GridViewTextBoxColumn2})
        Me.uxDocsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocsGridView.Name = "uxDocsGridView"
        Me.uxDocsGridView.Size = New System.Drawing.Size(630, 306)
        Me.uxDocsGridView.TabIndex = 5
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxSubmitDocuments
        '
        Me.uxSubmitDocuments.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxSubmitDocuments.Location = New System.Drawing.Point(508, 341)
        Me.uxSubmitDocuments.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubmitDocuments.Name = "uxSubmitDocuments"
        Me.uxSubmitDocuments.Size = New System.Drawing.Size(140, 34)
        Me.uxSubmitDocuments.TabIndex = 68
        Me.uxSubmitDocuments.Text = "Submit Document(s)"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(650, 19)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 69
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'AddDocumentsSytato
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(687, 379)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Controls.Add(Me.uxSubmitDocuments)
        Me.Controls.Add(Me.uxDocGroup)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddDocumentsSytato"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Documents (Sytato)"
        CType(Me.uxDocGroup, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocGroup.ResumeLayout(False)
        CType(Me.uxDocsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxDocGroup As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents uxSubmitDocuments As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
End Class
