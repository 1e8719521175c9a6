<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertParagraphs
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.optParagraphTypeCodes0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optParagraphTypeCodes3 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optParagraphTypeCodes2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optParagraphTypeCodes1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.lblBaseFile = New Telerik.WinControls.UI.RadLabel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkMerge = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtCtlInsertParagraphs = New TXTextControl.TextControl()
        Me.lstParagraphs = New Telerik.WinControls.UI.RadGridView()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.chkDisplaySelected = New Telerik.WinControls.UI.RadCheckBox()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        Me.chkPasteOnReturn = New Telerik.WinControls.UI.RadCheckBox()
        Me.cmdPaste = New Telerik.WinControls.UI.RadButton()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.txtCtlMDIMain = New TXTextControl.TextControl()
        CType(Me.optParagraphTypeCodes0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optParagraphTypeCodes3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optParagraphTypeCodes2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optParagraphTypeCodes1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBaseFile, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstParagraphs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstParagraphs.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.chkDisplaySelected, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPasteOnReturn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optParagraphTypeCodes0
        '
        Me.optParagraphTypeCodes0.Location = New System.Drawing.Point(13, 13)
        Me.optParagraphTypeCodes0.Name = "optParagraphTypeCodes0"
        Me.optParagraphTypeCodes0.Size = New System.Drawing.Size(89, 18)
        Me.optParagraphTypeCodes0.TabIndex = 0
        Me.optParagraphTypeCodes0.TabStop = False
        Me.optParagraphTypeCodes0.Tag = "0"
        Me.optParagraphTypeCodes0.Text = "&Requirements"
        '
        'optParagraphTypeCodes3
        '
        Me.optParagraphTypeCodes3.Location = New System.Drawing.Point(252, 13)
        Me.optParagraphTypeCodes3.Name = "optParagraphTypeCodes3"
        Me.optParagraphTypeCodes3.Size = New System.Drawing.Size(47, 18)
        Me.optParagraphTypeCodes3.TabIndex = 1
        Me.optParagraphTypeCodes3.TabStop = False
        Me.optParagraphTypeCodes3.Tag = "3"
        Me.optParagraphTypeCodes3.Text = "&Legal"
        '
        'optParagraphTypeCodes2
        '
        Me.optParagraphTypeCodes2.Location = New System.Drawing.Point(187, 13)
        Me.optParagraphTypeCodes2.Name = "optParagraphTypeCodes2"
        Me.optParagraphTypeCodes2.Size = New System.Drawing.Size(59, 18)
        Me.optParagraphTypeCodes2.TabIndex = 2
        Me.optParagraphTypeCodes2.TabStop = False
        Me.optParagraphTypeCodes2.Tag = "2"
        Me.optParagraphTypeCodes2.Text = "&General"
        '
        'optParagraphTypeCodes1
        '
        Me.optParagraphTypeCodes1.Location = New System.Drawing.Point(108, 13)
        Me.optParagraphTypeCodes1.Name = "optParagraphTypeCodes1"
        Me.optParagraphTypeCodes1.Size = New System.Drawing.Size(73, 18)
        Me.optParagraphTypeCodes1.TabIndex = 1
        Me.optParagraphTypeCodes1.TabStop = False
        Me.optParagraphTypeCodes1.Tag = "1"
        Me.optParagraphTypeCodes1.Text = "&Exceptions"
        '
        'lblBaseFile
        '
        Me.lblBaseFile.Font = New System.Drawing.Font("Segoe UI", 15.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblBaseFile.ForeColor = System.Drawing.Color.Khaki
        Me.lblBaseFile.Location = New System.Drawing.Point(397, 6)
        Me.lblBaseFile.Name = "lblBaseFile"
        Me.lblBaseFile.Size = New System.Drawing.Size(124, 32)
        Me.lblBaseFile.TabIndex = 3
        Me.lblBaseFile.Text = "Base File !!!"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.chkMerge)
        Me.Panel1.Controls.Add(Me.txtCtlInsertParagraphs)
        Me.Panel1.Controls.Add(Me.lstParagraphs)
        Me.Panel1.Location = New System.Drawing.Point(12, 37)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(539, 425)
        Me.Panel1.TabIndex = 0
        '
        'chkMerge
        '
        Me.chkMerge.Location = New System.Drawing.Point(5, 230)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(135, 18)
        Me.chkMerge.TabIndex = 11
        Me.chkMerge.Text = "&Merge File Information"
        '
        'txtCtlInsertParagraphs
        '
        Me.txtCtlInsertParagraphs.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtCtlInsertParagraphs.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtCtlInsertParagraphs.Location = New System.Drawing.Point(5, 252)
        Me.txtCtlInsertParagraphs.Name = "txtCtlInsertParagraphs"
        Me.txtCtlInsertParagraphs.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCtlInsertParagraphs.Size = New System.Drawing.Size(523, 167)
        Me.txtCtlInsertParagraphs.TabIndex = 10
        Me.txtCtlInsertParagraphs.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtCtlInsertParagraphs.UserNames = Nothing
        Me.txtCtlInsertParagraphs.ViewMode = CType(2048, TXTextControl.ViewMode)
        '
        'lstParagraphs
        '
        Me.lstParagraphs.AutoScroll = True
        Me.lstParagraphs.Location = New System.Drawing.Point(3, 3)
        '
        '
        '
        Me.lstParagraphs.MasterTemplate.AllowAddNewRow = False
        Me.lstParagraphs.MasterTemplate.AllowColumnChooser = False
        Me.lstParagraphs.MasterTemplate.AllowColumnReorder = False
        Me.lstParagraphs.MasterTemplate.AllowDeleteRow = False
        Me.lstParagraphs.MasterTemplate.AllowDragToGroup = False
        Me.lstParagraphs.MasterTemplate.AllowEditRow = False
        Me.lstParagraphs.MasterTemplate.AutoGenerateColumns = False
        Me.lstParagraphs.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "NAME"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.Name = "Name"
        GridViewTextBoxColumn1.Width = 105
        GridViewTextBoxColumn2.FieldName = "PREAMBLE"
        GridViewTextBoxColumn2.HeaderText = "Description"
        GridViewTextBoxColumn2.Name = "description"
        GridViewTextBoxColumn2.Width = 398
        Me.lstParagraphs.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.lstParagraphs.MasterTemplate.EnableGrouping = False
        Me.lstParagraphs.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.lstParagraphs.Name = "lstParagraphs"
        Me.lstParagraphs.Size = New System.Drawing.Size(523, 225)
        Me.lstParagraphs.TabIndex = 8
        Me.lstParagraphs.Text = "RadGridView1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.chkDisplaySelected)
        Me.Panel2.Controls.Add(Me.cmdClose)
        Me.Panel2.Controls.Add(Me.chkPasteOnReturn)
        Me.Panel2.Controls.Add(Me.cmdPaste)
        Me.Panel2.Location = New System.Drawing.Point(12, 468)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(539, 54)
        Me.Panel2.TabIndex = 1
        '
        'chkDisplaySelected
        '
        Me.chkDisplaySelected.Location = New System.Drawing.Point(7, 27)
        Me.chkDisplaySelected.Name = "chkDisplaySelected"
        Me.chkDisplaySelected.Size = New System.Drawing.Size(182, 18)
        Me.chkDisplaySelected.TabIndex = 18
        Me.chkDisplaySelected.Text = "&Display via Keyboard Navigation"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(416, 10)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(110, 35)
        Me.cmdClose.TabIndex = 17
        Me.cmdClose.Text = "&Cancel"
        '
        'chkPasteOnReturn
        '
        Me.chkPasteOnReturn.Location = New System.Drawing.Point(7, 6)
        Me.chkPasteOnReturn.Name = "chkPasteOnReturn"
        Me.chkPasteOnReturn.Size = New System.Drawing.Size(147, 18)
        Me.chkPasteOnReturn.TabIndex = 15
        Me.chkPasteOnReturn.Text = "&Paste on ""Enter"" to Name"
        '
        'cmdPaste
        '
        Me.cmdPaste.Location = New System.Drawing.Point(285, 9)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.Size = New System.Drawing.Size(110, 36)
        Me.cmdPaste.TabIndex = 16
        Me.cmdPaste.Text = "&Ok"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.txtCtlMDIMain)
        Me.Panel3.Location = New System.Drawing.Point(12, 523)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(523, 425)
        Me.Panel3.TabIndex = 4
        '
        'txtCtlMDIMain
        '
        Me.txtCtlMDIMain.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtCtlMDIMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtCtlMDIMain.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtCtlMDIMain.Location = New System.Drawing.Point(0, 0)
        Me.txtCtlMDIMain.Name = "txtCtlMDIMain"
        Me.txtCtlMDIMain.PageMargins.Bottom = 78.75R
        Me.txtCtlMDIMain.PageMargins.Left = 78.75R
        Me.txtCtlMDIMain.PageMargins.Right = 78.75R
        Me.txtCtlMDIMain.PageMargins.Top = 78.75R
        Me.txtCtlMDIMain.PageSize.Height = 1169.31R
        Me.txtCtlMDIMain.PageSize.Width = 826.81R
        Me.txtCtlMDIMain.Size = New System.Drawing.Size(523, 425)
        Me.txtCtlMDIMain.TabIndex = 0
        Me.txtCtlMDIMain.TextBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.txtCtlMDIMain.UserNames = Nothing
        Me.txtCtlMDIMain.ViewMode = CType(2048, TXTextControl.ViewMode)
        '
        'frmInsertParagraphs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(550, 518)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblBaseFile)
        Me.Controls.Add(Me.optParagraphTypeCodes1)
        Me.Controls.Add(Me.optParagraphTypeCodes2)
        Me.Controls.Add(Me.optParagraphTypeCodes3)
        Me.Controls.Add(Me.optParagraphTypeCodes0)
        Me.Name = "frmInsertParagraphs"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Insert Requirement / Exception Paragraphs"
        CType(Me.optParagraphTypeCodes0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optParagraphTypeCodes3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optParagraphTypeCodes2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optParagraphTypeCodes1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBaseFile, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstParagraphs.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstParagraphs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.chkDisplaySelected, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPasteOnReturn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optParagraphTypeCodes0 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optParagraphTypeCodes3 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optParagraphTypeCodes2 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optParagraphTypeCodes1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents lblBaseFile As Telerik.WinControls.UI.RadLabel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lstParagraphs As Telerik.WinControls.UI.RadGridView
    Friend WithEvents chkMerge As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents txtCtlInsertParagraphs As TXTextControl.TextControl
    Friend WithEvents Panel2 As Panel
    Friend WithEvents cmdClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents chkPasteOnReturn As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents cmdPaste As Telerik.WinControls.UI.RadButton
    Friend WithEvents Panel3 As Panel
    Friend WithEvents txtCtlMDIMain As TXTextControl.TextControl
    Friend WithEvents chkDisplaySelected As Telerik.WinControls.UI.RadCheckBox
End Class
