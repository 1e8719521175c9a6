<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SelectNewType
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
        Me.TrackingRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.RequiredItemRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.OkButton = New Telerik.WinControls.UI.RadButton()
        Me.uxCancelButton = New Telerik.WinControls.UI.RadButton()
        CType(Me.TrackingRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RequiredItemRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.OkButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TrackingRadioButton
        '
        Me.TrackingRadioButton.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TrackingRadioButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.TrackingRadioButton.Location = New System.Drawing.Point(58, 12)
        Me.TrackingRadioButton.Name = "TrackingRadioButton"
        Me.TrackingRadioButton.Size = New System.Drawing.Size(141, 25)
        Me.TrackingRadioButton.TabIndex = 0
        Me.TrackingRadioButton.Text = "Tracking Activity"
        Me.TrackingRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'RequiredItemRadioButton
        '
        Me.RequiredItemRadioButton.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RequiredItemRadioButton.Location = New System.Drawing.Point(58, 43)
        Me.RequiredItemRadioButton.Name = "RequiredItemRadioButton"
        Me.RequiredItemRadioButton.Size = New System.Drawing.Size(125, 25)
        Me.RequiredItemRadioButton.TabIndex = 1
        Me.RequiredItemRadioButton.Text = "Required Item"
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(128, 84)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.Size = New System.Drawing.Size(110, 24)
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "Ok"
        '
        'uxCancelButton
        '
        Me.uxCancelButton.Location = New System.Drawing.Point(12, 84)
        Me.uxCancelButton.Name = "uxCancelButton"
        Me.uxCancelButton.Size = New System.Drawing.Size(110, 24)
        Me.uxCancelButton.TabIndex = 3
        Me.uxCancelButton.Text = "Cancel"
        '
        'SelectNewType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(244, 136)
        Me.ControlBox = False
        Me.Controls.Add(Me.uxCancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.RequiredItemRadioButton)
        Me.Controls.Add(Me.TrackingRadioButton)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SelectNewType"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add New Item"
        CType(Me.TrackingRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RequiredItemRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.OkButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancelButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TrackingRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RequiredItemRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents OkButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
End Class
