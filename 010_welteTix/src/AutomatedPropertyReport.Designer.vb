<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutomatedPropertyReport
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
        Me._textControl = New TXTextControl.TextControl()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 10.0!)
        Me._textControl.Location = New System.Drawing.Point(0, 0)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 50.0R
        Me._textControl.PageMargins.Left = 25.0R
        Me._textControl.PageMargins.Right = 50.0R
        Me._textControl.PageMargins.Top = 100.0R
        Me._textControl.Size = New System.Drawing.Size(1063, 662)
        Me._textControl.TabIndex = 51
        Me._textControl.UserNames = Nothing
        '
        'AutomatedPropertyReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1063, 662)
        Me.Controls.Add(Me._textControl)
        Me.Name = "AutomatedPropertyReport"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "AutomatedPropertyReport"
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents _textControl As TXTextControl.TextControl
End Class
