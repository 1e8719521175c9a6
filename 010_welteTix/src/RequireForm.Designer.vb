<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RequireForm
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
        Me.uxGuidGrid = New Telerik.WinControls.UI.RadListControl()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxSelect = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxGuidGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxGuidGrid
        '
        Me.uxGuidGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxGuidGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGuidGrid.Location = New System.Drawing.Point(0, 0)
        Me.uxGuidGrid.Name = "uxGuidGrid"
        Me.uxGuidGrid.Size = New System.Drawing.Size(254, 343)
        Me.uxGuidGrid.TabIndex = 0
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxSelect)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel1.Location = New System.Drawing.Point(0, 315)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(254, 28)
        Me.RadPanel1.TabIndex = 0
        '
        'uxSelect
        '
        Me.uxSelect.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSelect.Location = New System.Drawing.Point(75, 2)
        Me.uxSelect.Name = "uxSelect"
        Me.uxSelect.Size = New System.Drawing.Size(110, 24)
        Me.uxSelect.TabIndex = 1
        Me.uxSelect.Text = "Select"
        '
        'RequireForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(254, 343)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.uxGuidGrid)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "RequireForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select County to Submit Order"
        CType(Me.uxGuidGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        CType(Me.uxSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxGuidGrid As Telerik.WinControls.UI.RadListControl
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSelect As Telerik.WinControls.UI.RadButton
End Class
