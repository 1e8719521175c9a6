<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInsertVariables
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
        Dim SortDescriptor3 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim SortDescriptor4 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Me.txtCtlInsertVariables = New TXTextControl.TextControl()
        Me.lblBaseFile = New Telerik.WinControls.UI.RadLabel()
        Me.cmdPaste = New Telerik.WinControls.UI.RadButton()
        Me.cmdClose = New Telerik.WinControls.UI.RadButton()
        Me.chkMerge = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lstGroups = New Telerik.WinControls.UI.RadListView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lstVariables = New Telerik.WinControls.UI.RadListView()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lstPictures = New Telerik.WinControls.UI.RadListView()
        Me.txtCtlMdiMain = New TXTextControl.TextControl()
        CType(Me.lblBaseFile, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.lstGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.lstVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.lstPictures, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtCtlInsertVariables
        '
        Me.txtCtlInsertVariables.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtCtlInsertVariables.Location = New System.Drawing.Point(-1, 2)
        Me.txtCtlInsertVariables.Name = "txtCtlInsertVariables"
        Me.txtCtlInsertVariables.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtCtlInsertVariables.Size = New System.Drawing.Size(793, 212)
        Me.txtCtlInsertVariables.TabIndex = 0
        Me.txtCtlInsertVariables.UserNames = Nothing
        Me.txtCtlInsertVariables.ViewMode = CType(2048, TXTextControl.ViewMode)
        '
        'lblBaseFile
        '
        Me.lblBaseFile.Font = New System.Drawing.Font("Segoe UI", 15.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle))
        Me.lblBaseFile.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBaseFile.Location = New System.Drawing.Point(2, 221)
        Me.lblBaseFile.Name = "lblBaseFile"
        Me.lblBaseFile.Size = New System.Drawing.Size(124, 32)
        Me.lblBaseFile.TabIndex = 1
        Me.lblBaseFile.Text = "Base File !!!"
        '
        'cmdPaste
        '
        Me.cmdPaste.Location = New System.Drawing.Point(564, 221)
        Me.cmdPaste.Name = "cmdPaste"
        Me.cmdPaste.Size = New System.Drawing.Size(110, 32)
        Me.cmdPaste.TabIndex = 2
        Me.cmdPaste.Text = "&Ok"
        '
        'cmdClose
        '
        Me.cmdClose.Location = New System.Drawing.Point(682, 221)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(110, 32)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "&Cancel"
        '
        'chkMerge
        '
        Me.chkMerge.Location = New System.Drawing.Point(9, 260)
        Me.chkMerge.Name = "chkMerge"
        Me.chkMerge.Size = New System.Drawing.Size(101, 18)
        Me.chkMerge.TabIndex = 4
        Me.chkMerge.Text = "Preview &Merged"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.lstGroups)
        Me.RadGroupBox1.HeaderText = "&Groups:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(9, 285)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(284, 336)
        Me.RadGroupBox1.TabIndex = 5
        Me.RadGroupBox1.Text = "&Groups:"
        '
        'lstGroups
        '
        Me.lstGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstGroups.Location = New System.Drawing.Point(2, 18)
        Me.lstGroups.Name = "lstGroups"
        Me.lstGroups.Size = New System.Drawing.Size(280, 316)
        SortDescriptor3.PropertyName = "GROUPNAME"
        Me.lstGroups.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor3})
        Me.lstGroups.TabIndex = 0
        Me.lstGroups.Text = "RadListView1"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.lstVariables)
        Me.RadGroupBox2.HeaderText = "&Variables:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(299, 285)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(284, 336)
        Me.RadGroupBox2.TabIndex = 6
        Me.RadGroupBox2.Text = "&Variables:"
        '
        'lstVariables
        '
        Me.lstVariables.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstVariables.Location = New System.Drawing.Point(2, 18)
        Me.lstVariables.Name = "lstVariables"
        Me.lstVariables.Size = New System.Drawing.Size(280, 316)
        SortDescriptor4.PropertyName = "LONGNAME"
        Me.lstVariables.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor4})
        Me.lstVariables.TabIndex = 1
        Me.lstVariables.Text = "&Variables:"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.lstPictures)
        Me.RadGroupBox3.HeaderText = "&Display Formatting:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(590, 285)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(202, 336)
        Me.RadGroupBox3.TabIndex = 7
        Me.RadGroupBox3.Text = "&Display Formatting:"
        '
        'lstPictures
        '
        Me.lstPictures.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lstPictures.Location = New System.Drawing.Point(2, 18)
        Me.lstPictures.Name = "lstPictures"
        Me.lstPictures.Size = New System.Drawing.Size(198, 316)
        Me.lstPictures.TabIndex = 1
        Me.lstPictures.Text = "RadListView3"
        '
        'txtCtlMdiMain
        '
        Me.txtCtlMdiMain.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtCtlMdiMain.Location = New System.Drawing.Point(133, 87)
        Me.txtCtlMdiMain.Name = "txtCtlMdiMain"
        Me.txtCtlMdiMain.Size = New System.Drawing.Size(405, 97)
        Me.txtCtlMdiMain.TabIndex = 8
        Me.txtCtlMdiMain.Text = "TextControl1"
        Me.txtCtlMdiMain.UserNames = Nothing
        '
        'frmInsertVariables
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 622)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.chkMerge)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdPaste)
        Me.Controls.Add(Me.lblBaseFile)
        Me.Controls.Add(Me.txtCtlInsertVariables)
        Me.Controls.Add(Me.txtCtlMdiMain)
        Me.Name = "frmInsertVariables"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Insert Variables"
        CType(Me.lblBaseFile, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPaste, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMerge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.lstGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.lstVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.lstPictures, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtCtlInsertVariables As TXTextControl.TextControl
    Friend WithEvents lblBaseFile As Telerik.WinControls.UI.RadLabel
    Friend WithEvents cmdPaste As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents chkMerge As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lstGroups As Telerik.WinControls.UI.RadListView
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lstVariables As Telerik.WinControls.UI.RadListView
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lstPictures As Telerik.WinControls.UI.RadListView
    Friend WithEvents txtCtlMdiMain As TXTextControl.TextControl
End Class
