<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DocuSignDocsAndsigners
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
        components = New System.ComponentModel.Container()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlDocuments = New Telerik.WinControls.UI.RadPanel()
        Me.pnlSigner = New Telerik.WinControls.UI.RadPanel()
        Me.popUpBuyerSeller = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxBuyerseller = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSignerType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDone = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlDocuments.SuspendLayout()
        CType(Me.pnlSigner, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSigner.SuspendLayout()
        CType(Me.popUpBuyerSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popUpBuyerSeller.PanelContainer.SuspendLayout()
        Me.popUpBuyerSeller.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerseller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerseller.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSignerType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(564, 35)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.AutoSize = False
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(1, 14)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(169, 20)
        Me.uxAttachDocumentsLabel.TabIndex = 27
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(1, 35)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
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
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(561, 172)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'RadButton1
        '
        Me.RadButton1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadButton1.Location = New System.Drawing.Point(489, 241)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(110, 24)
        Me.RadButton1.TabIndex = 28
        Me.RadButton1.Text = "Add"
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
        'pnlDocuments
        '
        Me.pnlDocuments.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.pnlDocuments.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.pnlDocuments.Controls.Add(Me.uxUploadDocumentsButton)
        Me.pnlDocuments.Location = New System.Drawing.Point(3, 12)
        Me.pnlDocuments.Name = "pnlDocuments"
        Me.pnlDocuments.Size = New System.Drawing.Size(602, 220)
        Me.pnlDocuments.TabIndex = 29
        '
        'pnlSigner
        '
        Me.pnlSigner.Controls.Add(Me.popUpBuyerSeller)
        Me.pnlSigner.Controls.Add(Me.RadLabel5)
        Me.pnlSigner.Controls.Add(Me.uxEmail)
        Me.pnlSigner.Controls.Add(Me.RadLabel2)
        Me.pnlSigner.Controls.Add(Me.uxName)
        Me.pnlSigner.Controls.Add(Me.uxSignerType)
        Me.pnlSigner.Controls.Add(Me.RadLabel1)
        Me.pnlSigner.Location = New System.Drawing.Point(3, 18)
        Me.pnlSigner.Name = "pnlSigner"
        Me.pnlSigner.Size = New System.Drawing.Size(602, 211)
        Me.pnlSigner.TabIndex = 1
        '
        'popUpBuyerSeller
        '
        Me.popUpBuyerSeller.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.popUpBuyerSeller.Location = New System.Drawing.Point(119, 40)
        Me.popUpBuyerSeller.Name = "popUpBuyerSeller"
        '
        'popUpBuyerSeller.PanelContainer
        '
        Me.popUpBuyerSeller.PanelContainer.Controls.Add(Me.btnCancel)
        Me.popUpBuyerSeller.PanelContainer.Controls.Add(Me.uxBuyerseller)
        Me.popUpBuyerSeller.PanelContainer.Size = New System.Drawing.Size(345, 166)
        Me.popUpBuyerSeller.Size = New System.Drawing.Size(347, 168)
        Me.popUpBuyerSeller.TabIndex = 15
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCancel.Location = New System.Drawing.Point(232, 136)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Close"
        '
        'uxBuyerseller
        '
        Me.uxBuyerseller.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerseller.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerseller.Location = New System.Drawing.Point(0, 0)
        '
        'uxBuyerseller
        '
        Me.uxBuyerseller.MasterTemplate.AllowAddNewRow = False
        Me.uxBuyerseller.MasterTemplate.AllowDeleteRow = False
        Me.uxBuyerseller.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.FieldName = "BSNAME"
        GridViewTextBoxColumn4.HeaderText = "Name"
        GridViewTextBoxColumn4.Name = "BSNAME"
        GridViewTextBoxColumn4.Width = 264
        GridViewCommandColumn1.DefaultText = "Select"
        GridViewCommandColumn1.FieldName = "Select"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Select"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 61
        Me.uxBuyerseller.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewCommandColumn1})
        Me.uxBuyerseller.MasterTemplate.EnableGrouping = False
        Me.uxBuyerseller.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxBuyerseller.Name = "uxBuyerseller"
        Me.uxBuyerseller.Size = New System.Drawing.Size(345, 130)
        Me.uxBuyerseller.TabIndex = 0
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(56, 74)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel5.TabIndex = 9
        Me.RadLabel5.Text = "e-Mail:"
        '
        'uxEmail
        '
        Me.uxEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEmail.Location = New System.Drawing.Point(105, 73)
        Me.uxEmail.Name = "uxEmail"
        Me.uxEmail.Size = New System.Drawing.Size(331, 23)
        Me.uxEmail.TabIndex = 8
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(57, 46)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel2.TabIndex = 3
        Me.RadLabel2.Text = "Name:"
        '
        'uxName
        '
        Me.uxName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxName.Location = New System.Drawing.Point(105, 45)
        Me.uxName.Name = "uxName"
        Me.uxName.Size = New System.Drawing.Size(331, 23)
        Me.uxName.TabIndex = 2
        '
        'uxSignerType
        '
        Me.uxSignerType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSignerType.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSignerType.Location = New System.Drawing.Point(105, 15)
        Me.uxSignerType.Name = "uxSignerType"
        Me.uxSignerType.Size = New System.Drawing.Size(125, 23)
        Me.uxSignerType.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(63, 15)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(38, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Type:"
        '
        'uxDone
        '
        Me.uxDone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxDone.Location = New System.Drawing.Point(373, 241)
        Me.uxDone.Name = "uxDone"
        Me.uxDone.Size = New System.Drawing.Size(110, 24)
        Me.uxDone.TabIndex = 30
        Me.uxDone.Text = "Done"
        Me.uxDone.Visible = False
        '
        'DocuSignDocsAndsigners
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(617, 268)
        Me.Controls.Add(Me.uxDone)
        Me.Controls.Add(Me.pnlDocuments)
        Me.Controls.Add(Me.RadButton1)
        Me.Controls.Add(Me.pnlSigner)
        Me.Name = "DocuSignDocsAndsigners"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DocuSignDocsAndsigners"
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlDocuments.ResumeLayout(False)
        Me.pnlDocuments.PerformLayout()
        CType(Me.pnlSigner, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSigner.ResumeLayout(False)
        Me.pnlSigner.PerformLayout()
        Me.popUpBuyerSeller.PanelContainer.ResumeLayout(False)
        CType(Me.popUpBuyerSeller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpBuyerSeller.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerseller.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerseller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSignerType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents pnlDocuments As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlSigner As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSignerType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents popUpBuyerSeller As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBuyerseller As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxDone As Telerik.WinControls.UI.RadButton
End Class
