<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class JalsaLorUpdate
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxSubmitButton = New Telerik.WinControls.UI.RadButton()
        Me.uxClearButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxDisclosure = New Telerik.WinControls.UI.RadLabel()
        Me.uxAcceptDisclaimer = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUpdateType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtnotification = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxSubmitButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClearButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadScrollablePanel1.PanelContainer.SuspendLayout()
        Me.RadScrollablePanel1.SuspendLayout()
        CType(Me.uxDisclosure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtnotification, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxSubmitButton
        '
        Me.uxSubmitButton.Enabled = False
        Me.uxSubmitButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSubmitButton.Location = New System.Drawing.Point(329, 386)
        Me.uxSubmitButton.Name = "uxSubmitButton"
        Me.uxSubmitButton.Size = New System.Drawing.Size(110, 24)
        Me.uxSubmitButton.TabIndex = 3
        Me.uxSubmitButton.Text = "Submit"
        '
        'uxClearButton
        '
        Me.uxClearButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxClearButton.Location = New System.Drawing.Point(445, 386)
        Me.uxClearButton.Name = "uxClearButton"
        Me.uxClearButton.Size = New System.Drawing.Size(110, 24)
        Me.uxClearButton.TabIndex = 4
        Me.uxClearButton.Text = "Clear"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancelButton.Location = New System.Drawing.Point(561, 386)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCancelButton.TabIndex = 5
        Me.uxCancelButton.Text = "Cancel"
        '
        'uxInstructionsTextBox
        '
        Me.uxInstructionsTextBox.Location = New System.Drawing.Point(11, 82)
        Me.uxInstructionsTextBox.Multiline = True
        Me.uxInstructionsTextBox.Name = "uxInstructionsTextBox"
        Me.uxInstructionsTextBox.Size = New System.Drawing.Size(278, 185)
        Me.uxInstructionsTextBox.TabIndex = 0
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(13, 56)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(80, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Instructions:"
        '
        'RadScrollablePanel1
        '
        Me.RadScrollablePanel1.Location = New System.Drawing.Point(12, 289)
        Me.RadScrollablePanel1.Name = "RadScrollablePanel1"
        '
        'RadScrollablePanel1.PanelContainer
        '
        Me.RadScrollablePanel1.PanelContainer.BackColor = System.Drawing.Color.White
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxDisclosure)
        Me.RadScrollablePanel1.PanelContainer.Size = New System.Drawing.Size(698, 87)
        Me.RadScrollablePanel1.Size = New System.Drawing.Size(700, 89)
        Me.RadScrollablePanel1.TabIndex = 1
        '
        'uxDisclosure
        '
        Me.uxDisclosure.AutoScroll = True
        Me.uxDisclosure.BackColor = System.Drawing.Color.White
        Me.uxDisclosure.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDisclosure.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxDisclosure.Location = New System.Drawing.Point(0, 0)
        Me.uxDisclosure.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDisclosure.Name = "uxDisclosure"
        Me.uxDisclosure.Size = New System.Drawing.Size(698, 21)
        Me.uxDisclosure.TabIndex = 7
        Me.uxDisclosure.Text = "uxDisclosure"
        '
        'uxAcceptDisclaimer
        '
        Me.uxAcceptDisclaimer.BackColor = System.Drawing.Color.Transparent
        Me.uxAcceptDisclaimer.Location = New System.Drawing.Point(13, 388)
        Me.uxAcceptDisclaimer.Name = "uxAcceptDisclaimer"
        Me.uxAcceptDisclaimer.Size = New System.Drawing.Size(268, 18)
        Me.uxAcceptDisclaimer.TabIndex = 2
        Me.uxAcceptDisclaimer.Text = "I accept the terms and conditions for this request."
        Me.uxAcceptDisclaimer.Visible = False
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(13, 6)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel2.TabIndex = 9
        Me.RadLabel2.Text = "Update Order:"
        '
        'uxUpdateType
        '
        Me.uxUpdateType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUpdateType.Location = New System.Drawing.Point(113, 4)
        Me.uxUpdateType.Name = "uxUpdateType"
        Me.uxUpdateType.Size = New System.Drawing.Size(152, 23)
        Me.uxUpdateType.TabIndex = 10
        Me.uxUpdateType.Text = "RadDropDownList1"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(271, 6)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(117, 21)
        Me.RadLabel3.TabIndex = 11
        Me.RadLabel3.Text = "Email Notification:"
        '
        'txtnotification
        '
        Me.txtnotification.Location = New System.Drawing.Point(384, 7)
        Me.txtnotification.Multiline = True
        Me.txtnotification.Name = "txtnotification"
        '
        'txtnotification.RootElement
        '
        Me.txtnotification.RootElement.StretchVertically = True
        Me.txtnotification.Size = New System.Drawing.Size(293, 35)
        Me.txtnotification.TabIndex = 12
        '
        'uxAttachDocumentsLabel
        '
        Me.uxAttachDocumentsLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsLabel.Location = New System.Drawing.Point(297, 57)
        Me.uxAttachDocumentsLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsLabel.Name = "uxAttachDocumentsLabel"
        Me.uxAttachDocumentsLabel.Size = New System.Drawing.Size(122, 21)
        Me.uxAttachDocumentsLabel.TabIndex = 36
        Me.uxAttachDocumentsLabel.Text = "Attach Documents:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.AutoSize = True
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(679, 82)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(34, 34)
        Me.uxUploadDocumentsButton.TabIndex = 35
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(293, 82)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView.MasterTemplate
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 64
        GridViewTextBoxColumn1.FieldName = "DocName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.MinWidth = 100
        GridViewTextBoxColumn1.Name = "DocName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 320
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
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(384, 185)
        Me.uxAttachDocumentsGridView.TabIndex = 34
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
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 8.75!)
        Me.RadLabel4.ForeColor = System.Drawing.Color.Red
        Me.RadLabel4.Location = New System.Drawing.Point(347, 42)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(344, 19)
        Me.RadLabel4.TabIndex = 37
        Me.RadLabel4.Text = "*Please use semicolon ( ; ) to separate multiple email addresses "
        '
        'JalsaLorUpdate
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(716, 422)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.uxAttachDocumentsLabel)
        Me.Controls.Add(Me.uxUploadDocumentsButton)
        Me.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.Controls.Add(Me.txtnotification)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.uxUpdateType)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxAcceptDisclaimer)
        Me.Controls.Add(Me.RadScrollablePanel1)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxInstructionsTextBox)
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.uxClearButton)
        Me.Controls.Add(Me.uxSubmitButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "JalsaLorUpdate"
        Me.RootElement.ApplyShapeToControl = True
        Me.RootElement.MaxSize = New System.Drawing.Size(0, 0)
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Order"
        CType(Me.uxSubmitButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClearButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInstructionsTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.PanelContainer.ResumeLayout(False)
        Me.RadScrollablePanel1.PanelContainer.PerformLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.ResumeLayout(False)
        CType(Me.uxDisclosure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtnotification, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxSubmitButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxClearButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadScrollablePanel1 As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxDisclosure As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAcceptDisclaimer As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUpdateType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtnotification As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
End Class
