<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class OldRepublicAddNotesDocs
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
        components = New ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim Tableviewdefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        uxCancel = New Telerik.WinControls.UI.RadButton()
        uxSubmit = New Telerik.WinControls.UI.RadButton()
        uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        uxNotes = New Telerik.WinControls.UI.RadTextBoxControl()
        OpenFileDialog1 = New OpenFileDialog()
        ImageList1 = New ImageList(components)
        CType(uxCancel, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxSubmit, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsLabel, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxUploadDocumentsButton, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsGridView, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxAttachDocumentsGridView.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(RadLabel1, ComponentModel.ISupportInitialize).BeginInit()
        CType(uxNotes, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' uxCancel
        ' 
        uxCancel.Font = New Font("Segoe UI", 10F)
        uxCancel.Location = New Point(377, 250)
        uxCancel.Margin = New Padding(1)
        uxCancel.Name = "uxCancel"
        uxCancel.Size = New Size(110, 24)
        uxCancel.TabIndex = 4
        uxCancel.Text = "Cancel"
        ' 
        ' uxSubmit
        ' 
        uxSubmit.Font = New Font("Segoe UI", 10F)
        uxSubmit.Location = New Point(262, 250)
        uxSubmit.Margin = New Padding(1)
        uxSubmit.Name = "uxSubmit"
        uxSubmit.Size = New Size(110, 24)
        uxSubmit.TabIndex = 3
        uxSubmit.Text = "Submit"
        ' 
        ' uxAttachDocumentsLabel
        ' 
        uxAttachDocumentsLabel.Font = New Font("Segoe UI", 10F)
        uxAttachDocumentsLabel.Location = New Point(3, 109)
        uxAttachDocumentsLabel.Margin = New Padding(1)
        uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        uxAttachDocumentsLabel.Size = New Size(122, 21)
        uxAttachDocumentsLabel.TabIndex = 40
        uxAttachDocumentsLabel.Text = "Attach Documents:"
        ' 
        ' uxUploadDocumentsButton
        ' 
        uxUploadDocumentsButton.AutoSize = True
        uxUploadDocumentsButton.BackColor = Color.FromArgb(CByte(191), CByte(219), CByte(255))
        uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        uxUploadDocumentsButton.Location = New Point(447, 132)
        uxUploadDocumentsButton.Margin = New Padding(1)
        uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        uxUploadDocumentsButton.Size = New Size(34, 34)
        uxUploadDocumentsButton.TabIndex = 2
        uxUploadDocumentsButton.TabStop = False
        ' 
        ' uxAttachDocumentsGridView
        ' 
        uxAttachDocumentsGridView.Font = New Font("Segoe UI", 10F)
        uxAttachDocumentsGridView.Location = New Point(3, 132)
        uxAttachDocumentsGridView.Margin = New Padding(1)
        ' 
        ' uxAttachDocumentsGridView
        ' 
        uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 100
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
        uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3})
        uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = Tableviewdefinition1
        uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        uxAttachDocumentsGridView.ShowGroupPanel = False
        uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        uxAttachDocumentsGridView.Size = New Size(439, 98)
        uxAttachDocumentsGridView.TabIndex = 1
        uxAttachDocumentsGridView.Text = "RadGridView2"
        ' 
        ' RadLabel1
        ' 
        RadLabel1.Font = New Font("Segoe UI", 10F)
        RadLabel1.Location = New Point(3, 2)
        RadLabel1.Name = "RadLabel1"
        RadLabel1.Size = New Size(46, 21)
        RadLabel1.TabIndex = 36
        RadLabel1.Text = "Notes:"
        ' 
        ' uxNotes
        ' 
        uxNotes.Location = New Point(2, 23)
        uxNotes.Multiline = True
        uxNotes.Name = "uxNotes"
        uxNotes.Size = New Size(469, 81)
        uxNotes.TabIndex = 0
        ' 
        ' OpenFileDialog1
        ' 
        OpenFileDialog1.FileName = "OpenFileDialog1"
        ' 
        ' ImageList1
        ' 
        ImageList1.ColorDepth = ColorDepth.Depth8Bit
        ImageList1.ImageSize = New Size(16, 16)
        ImageList1.TransparentColor = Color.Transparent
        ' 
        ' OldRepublicAddNotesDocs
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(489, 278)
        Controls.Add(uxCancel)
        Controls.Add(uxSubmit)
        Controls.Add(uxAttachDocumentsLabel)
        Controls.Add(uxUploadDocumentsButton)
        Controls.Add(uxAttachDocumentsGridView)
        Controls.Add(RadLabel1)
        Controls.Add(uxNotes)
        Font = New Font("Segoe UI", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        Name = "OldRepublicAddNotesDocs"
        RootElement.ApplyShapeToControl = True
        ShowIcon = False
        StartPosition = FormStartPosition.CenterParent
        Text = "Add Notes & Documents (Old Republic)"
        CType(uxCancel, ComponentModel.ISupportInitialize).EndInit()
        CType(uxSubmit, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsLabel, ComponentModel.ISupportInitialize).EndInit()
        CType(uxUploadDocumentsButton, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsGridView.MasterTemplate, ComponentModel.ISupportInitialize).EndInit()
        CType(uxAttachDocumentsGridView, ComponentModel.ISupportInitialize).EndInit()
        CType(RadLabel1, ComponentModel.ISupportInitialize).EndInit()
        CType(uxNotes, ComponentModel.ISupportInitialize).EndInit()
        CType(Me, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNotes As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ImageList1 As ImageList
End Class
