<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserGroups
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
    Friend WithEvents uxUserGroups As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxSelectGroup As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.uxUserGroups = New Telerik.WinControls.UI.RadListControl()
        Me.uxSelectGroup = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxUserGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSelectGroup, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxUserGroups
        '
        Me.uxUserGroups.Location = New System.Drawing.Point(0, 0)
        Me.uxUserGroups.Name = "uxUserGroups"
        Me.uxUserGroups.Size = New System.Drawing.Size(226, 199)
        Me.uxUserGroups.TabIndex = 0
        Me.uxUserGroups.Text = "RadListControl1"
        '
        'uxSelectGroup
        '
        Me.uxSelectGroup.Location = New System.Drawing.Point(65, 205)
        Me.uxSelectGroup.Name = "uxSelectGroup"
        Me.uxSelectGroup.Size = New System.Drawing.Size(79, 24)
        Me.uxSelectGroup.TabIndex = 1
        Me.uxSelectGroup.Text = "Select"
        '
        'uxCancel
        '
        Me.uxCancel.Location = New System.Drawing.Point(147, 205)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(79, 24)
        Me.uxCancel.TabIndex = 2
        Me.uxCancel.Text = "Cancel"
        '
        'UserGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(227, 229)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxSelectGroup)
        Me.Controls.Add(Me.uxUserGroups)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "UserGroups"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "User Groups"
        CType(Me.uxUserGroups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSelectGroup, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
