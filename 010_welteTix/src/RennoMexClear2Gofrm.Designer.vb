<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RennoMexClear2Gofrm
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
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.rgBuyersSellers = New Telerik.WinControls.UI.RadGridView()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.grpUpdate = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnUpdateSSN = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSSN = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlSSN = New Telerik.WinControls.UI.RadPanel()
        Me.pnlData = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtNotes = New TXTextControl.TextControl()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        CType(Me.rgBuyersSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBuyersSellers.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpUpdate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpUpdate.SuspendLayout()
        CType(Me.btnUpdateSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSSN.SuspendLayout()
        CType(Me.pnlData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlData.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'rgBuyersSellers
        '
        Me.rgBuyersSellers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rgBuyersSellers.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.rgBuyersSellers.Location = New System.Drawing.Point(9, 35)
        '
        '
        '
        Me.rgBuyersSellers.MasterTemplate.AllowAddNewRow = False
        Me.rgBuyersSellers.MasterTemplate.AllowDeleteRow = False
        Me.rgBuyersSellers.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn21.FieldName = "TYPE"
        GridViewTextBoxColumn21.HeaderText = "Type"
        GridViewTextBoxColumn21.Name = "Type"
        GridViewTextBoxColumn21.ReadOnly = True
        GridViewTextBoxColumn21.Width = 179
        GridViewTextBoxColumn22.FieldName = "BSNAME"
        GridViewTextBoxColumn22.HeaderText = "Name"
        GridViewTextBoxColumn22.Name = "Name"
        GridViewTextBoxColumn22.ReadOnly = True
        GridViewTextBoxColumn22.Width = 346
        GridViewTextBoxColumn23.FieldName = "SSN"
        GridViewTextBoxColumn23.HeaderText = "Last 4 of SSN/Tax ID"
        GridViewTextBoxColumn23.MaxLength = 4
        GridViewTextBoxColumn23.Name = "SSN"
        GridViewTextBoxColumn23.Width = 198
        Me.rgBuyersSellers.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn21, GridViewTextBoxColumn22, GridViewTextBoxColumn23})
        Me.rgBuyersSellers.MasterTemplate.EnableGrouping = False
        Me.rgBuyersSellers.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.rgBuyersSellers.Name = "rgBuyersSellers"
        Me.rgBuyersSellers.Size = New System.Drawing.Size(742, 218)
        Me.rgBuyersSellers.TabIndex = 0
        '
        'btnSubmit
        '
        Me.btnSubmit.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSubmit.Location = New System.Drawing.Point(654, 343)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(97, 24)
        Me.btnSubmit.TabIndex = 1
        Me.btnSubmit.Text = "Submit"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnCancel.Location = New System.Drawing.Point(551, 343)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(97, 24)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(15, 10)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(528, 20)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "SSN/Tax ID is optional for Clear2Go search. To Edit the value, please double clic" &
    "k on the data."
        '
        'grpUpdate
        '
        Me.grpUpdate.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.grpUpdate.Controls.Add(Me.btnUpdateSSN)
        Me.grpUpdate.Controls.Add(Me.RadLabel4)
        Me.grpUpdate.Controls.Add(Me.txtSSN)
        Me.grpUpdate.Controls.Add(Me.RadLabel3)
        Me.grpUpdate.Controls.Add(Me.txtName)
        Me.grpUpdate.Controls.Add(Me.RadLabel2)
        Me.grpUpdate.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.grpUpdate.HeaderText = "Update"
        Me.grpUpdate.Location = New System.Drawing.Point(15, 260)
        Me.grpUpdate.Name = "grpUpdate"
        Me.grpUpdate.Size = New System.Drawing.Size(481, 118)
        Me.grpUpdate.TabIndex = 5
        Me.grpUpdate.Text = "Update"
        '
        'btnUpdateSSN
        '
        Me.btnUpdateSSN.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnUpdateSSN.Location = New System.Drawing.Point(283, 60)
        Me.btnUpdateSSN.Name = "btnUpdateSSN"
        Me.btnUpdateSSN.Size = New System.Drawing.Size(97, 24)
        Me.btnUpdateSSN.TabIndex = 5
        Me.btnUpdateSSN.Text = "Update"
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RadLabel4.Location = New System.Drawing.Point(85, 61)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(68, 25)
        Me.RadLabel4.TabIndex = 4
        Me.RadLabel4.Text = "XXX-XX-"
        '
        'txtSSN
        '
        Me.txtSSN.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtSSN.Location = New System.Drawing.Point(151, 61)
        Me.txtSSN.Mask = "####"
        Me.txtSSN.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(77, 22)
        Me.txtSSN.TabIndex = 3
        Me.txtSSN.TabStop = False
        Me.txtSSN.Text = "____"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(12, 64)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(72, 20)
        Me.RadLabel3.TabIndex = 2
        Me.RadLabel3.Text = "SSN/Tax ID:"
        '
        'txtName
        '
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtName.Location = New System.Drawing.Point(84, 27)
        Me.txtName.Name = "txtName"
        Me.txtName.ReadOnly = True
        Me.txtName.Size = New System.Drawing.Size(359, 22)
        Me.txtName.TabIndex = 0
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(37, 30)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(43, 20)
        Me.RadLabel2.TabIndex = 0
        Me.RadLabel2.Text = "Name:"
        '
        'pnlSSN
        '
        Me.pnlSSN.Controls.Add(Me.RadLabel1)
        Me.pnlSSN.Controls.Add(Me.btnCancel)
        Me.pnlSSN.Controls.Add(Me.btnSubmit)
        Me.pnlSSN.Controls.Add(Me.grpUpdate)
        Me.pnlSSN.Controls.Add(Me.rgBuyersSellers)
        Me.pnlSSN.Location = New System.Drawing.Point(10, 5)
        Me.pnlSSN.Name = "pnlSSN"
        Me.pnlSSN.Size = New System.Drawing.Size(757, 391)
        Me.pnlSSN.TabIndex = 6
        '
        'pnlData
        '
        Me.pnlData.Controls.Add(Me.RadGroupBox2)
        Me.pnlData.Location = New System.Drawing.Point(1, 9)
        Me.pnlData.Name = "pnlData"
        Me.pnlData.Size = New System.Drawing.Size(780, 384)
        Me.pnlData.TabIndex = 7
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.txtNotes)
        Me.RadGroupBox2.Controls.Add(Me.btnClose)
        Me.RadGroupBox2.HeaderText = "Notes"
        Me.RadGroupBox2.Location = New System.Drawing.Point(13, 12)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(764, 362)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Notes"
        '
        'txtNotes
        '
        Me.txtNotes.AllowDrag = True
        Me.txtNotes.AllowDrop = True
        Me.txtNotes.DocumentTargetMarkers = True
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 12.0!)
        Me.txtNotes.Location = New System.Drawing.Point(14, 19)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.PageMargins.Bottom = 79.03R
        Me.txtNotes.PageMargins.Left = 79.03R
        Me.txtNotes.PageMargins.Right = 79.03R
        Me.txtNotes.PageMargins.Top = 79.03R
        Me.txtNotes.Size = New System.Drawing.Size(744, 302)
        Me.txtNotes.TabIndex = 40
        Me.txtNotes.UserNames = Nothing
        Me.txtNotes.ViewMode = TXTextControl.ViewMode.Normal
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(648, 327)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'RennoMexClear2Gofrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 407)
        Me.Controls.Add(Me.pnlSSN)
        Me.Controls.Add(Me.pnlData)
        Me.Name = "RennoMexClear2Gofrm"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Clear2Go"
        CType(Me.rgBuyersSellers.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgBuyersSellers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpUpdate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpUpdate.ResumeLayout(False)
        Me.grpUpdate.PerformLayout()
        CType(Me.btnUpdateSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSSN, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSSN.ResumeLayout(False)
        Me.pnlSSN.PerformLayout()
        CType(Me.pnlData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlData.ResumeLayout(False)
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents rgBuyersSellers As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents grpUpdate As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnUpdateSSN As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSSN As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents pnlSSN As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlData As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Private WithEvents txtNotes As TXTextControl.TextControl
End Class
