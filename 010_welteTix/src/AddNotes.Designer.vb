<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddNotes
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
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxAddNote = New Telerik.WinControls.UI.RadButton()
        Me.uxRejectReason = New Telerik.WinControls.UI.RadTextBoxControl()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddNote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRejectReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(231, 137)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 5
        Me.uxCancel.Text = "Cancel"
        '
        'uxAddNote
        '
        Me.uxAddNote.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAddNote.Location = New System.Drawing.Point(117, 137)
        Me.uxAddNote.Name = "uxAddNote"
        Me.uxAddNote.Size = New System.Drawing.Size(110, 24)
        Me.uxAddNote.TabIndex = 4
        Me.uxAddNote.Text = "Add Note"
        '
        'uxRejectReason
        '
        Me.uxRejectReason.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRejectReason.Location = New System.Drawing.Point(0, 2)
        Me.uxRejectReason.Multiline = True
        Me.uxRejectReason.Name = "uxRejectReason"
        Me.uxRejectReason.Size = New System.Drawing.Size(343, 129)
        Me.uxRejectReason.TabIndex = 3
        '
        'AddNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 166)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxAddNote)
        Me.Controls.Add(Me.uxRejectReason)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "AddNotes"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AddNotes"
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAddNote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRejectReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddNote As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRejectReason As Telerik.WinControls.UI.RadTextBoxControl
End Class
