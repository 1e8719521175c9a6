<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDictionaryEdit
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
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.rbVariables = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbUser = New Telerik.WinControls.UI.RadRadioButton()
        Me.ckConfirmDelete = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.txtWord = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblWordCount = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.lstDictionaryItems = New Telerik.WinControls.UI.RadListView()
        Me.btnOk = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.rbVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbUser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckConfirmDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWord, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.lblWordCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lstDictionaryItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.rbVariables)
        Me.RadGroupBox1.Controls.Add(Me.rbUser)
        Me.RadGroupBox1.HeaderText = "Dictionaries:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(8, 25)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(283, 77)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Dictionaries:"
        '
        'rbVariables
        '
        Me.rbVariables.Location = New System.Drawing.Point(17, 46)
        Me.rbVariables.Name = "rbVariables"
        Me.rbVariables.Size = New System.Drawing.Size(66, 18)
        Me.rbVariables.TabIndex = 1
        Me.rbVariables.TabStop = False
        Me.rbVariables.Text = "Variables"
        '
        'rbUser
        '
        Me.rbUser.CheckState = System.Windows.Forms.CheckState.Checked
        Me.rbUser.Location = New System.Drawing.Point(17, 22)
        Me.rbUser.Name = "rbUser"
        Me.rbUser.Size = New System.Drawing.Size(43, 18)
        Me.rbUser.TabIndex = 0
        Me.rbUser.Text = "User"
        Me.rbUser.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'ckConfirmDelete
        '
        Me.ckConfirmDelete.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckConfirmDelete.Location = New System.Drawing.Point(10, 2)
        Me.ckConfirmDelete.Name = "ckConfirmDelete"
        Me.ckConfirmDelete.Size = New System.Drawing.Size(110, 18)
        Me.ckConfirmDelete.TabIndex = 1
        Me.ckConfirmDelete.Text = "Confirm Deletions"
        Me.ckConfirmDelete.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.btnAdd)
        Me.RadGroupBox2.Controls.Add(Me.txtWord)
        Me.RadGroupBox2.HeaderText = "&Search for or New word to add:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(8, 108)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(283, 74)
        Me.RadGroupBox2.TabIndex = 2
        Me.RadGroupBox2.Text = "&Search for or New word to add:"
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(173, 46)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(65, 24)
        Me.btnAdd.TabIndex = 1
        Me.btnAdd.Text = "&Add"
        '
        'txtWord
        '
        Me.txtWord.Location = New System.Drawing.Point(32, 22)
        Me.txtWord.Name = "txtWord"
        Me.txtWord.Size = New System.Drawing.Size(216, 20)
        Me.txtWord.TabIndex = 0
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.lblWordCount)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox3.Controls.Add(Me.cmdDelete)
        Me.RadGroupBox3.Controls.Add(Me.lstDictionaryItems)
        Me.RadGroupBox3.HeaderText = "&Search for or New word to add:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(8, 188)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(283, 237)
        Me.RadGroupBox3.TabIndex = 3
        Me.RadGroupBox3.Text = "&Search for or New word to add:"
        '
        'lblWordCount
        '
        Me.lblWordCount.Location = New System.Drawing.Point(238, 210)
        Me.lblWordCount.Name = "lblWordCount"
        Me.lblWordCount.Size = New System.Drawing.Size(31, 18)
        Me.lblWordCount.TabIndex = 3
        Me.lblWordCount.Text = "2222"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(164, 210)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(70, 18)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "Word Count:"
        '
        'cmdDelete
        '
        Me.cmdDelete.Location = New System.Drawing.Point(18, 207)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(65, 24)
        Me.cmdDelete.TabIndex = 1
        Me.cmdDelete.Text = "&Delete"
        '
        'lstDictionaryItems
        '
        Me.lstDictionaryItems.Location = New System.Drawing.Point(9, 22)
        Me.lstDictionaryItems.Name = "lstDictionaryItems"
        Me.lstDictionaryItems.Size = New System.Drawing.Size(269, 177)
        Me.lstDictionaryItems.TabIndex = 0
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(149, 431)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(65, 24)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "&Ok"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(220, 431)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "&Cancel"
        '
        'frmDictionaryEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(303, 467)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.ckConfirmDelete)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.MaximizeBox = False
        Me.Name = "frmDictionaryEdit"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmDictionaryEdit"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.rbVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbUser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckConfirmDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWord, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.lblWordCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lstDictionaryItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnOk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents rbVariables As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbUser As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents ckConfirmDelete As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents cmdDelete As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtWord As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblWordCount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lstDictionaryItems As Telerik.WinControls.UI.RadListView
    Friend WithEvents btnOk As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
End Class
