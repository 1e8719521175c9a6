<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNote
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
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.txtNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me._textControl = New TXTextControl.TextControl()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.txtNotes.SuspendLayout()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel1.Location = New System.Drawing.Point(12, 12)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(41, 22)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Note:"
        '
        'txtNotes
        '
        Me.txtNotes.Controls.Add(Me._textControl)
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtNotes.Location = New System.Drawing.Point(13, 41)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.RootElement.StretchVertically = True
        Me.txtNotes.Size = New System.Drawing.Size(775, 272)
        Me.txtNotes.TabIndex = 1
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 13.25!)
        Me.btnAdd.Location = New System.Drawing.Point(651, 319)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(137, 30)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 13.25!)
        Me.btnCancel.Location = New System.Drawing.Point(506, 319)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(137, 30)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        '_textControl
        '
        Me._textControl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me._textControl.EditMode = TXTextControl.EditMode.ReadAndSelect
        Me._textControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me._textControl.Location = New System.Drawing.Point(109, 28)
        Me._textControl.Margin = New System.Windows.Forms.Padding(4)
        Me._textControl.Name = "_textControl"
        Me._textControl.Size = New System.Drawing.Size(155, 90)
        Me._textControl.TabIndex = 4
        Me._textControl.UserNames = Nothing
        Me._textControl.ViewMode = TXTextControl.ViewMode.PageView
        '
        'AddNote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 359)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.RadLabel1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.Name = "AddNote"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "AddNote"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.txtNotes.ResumeLayout(False)
        Me.txtNotes.PerformLayout()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents _textControl As TXTextControl.TextControl
End Class
