<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FundSelector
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
        Me.uxOldRepublic = New Telerik.WinControls.UI.RadButton()
        Me.uxFund = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxOldRepublic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFund, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxOldRepublic
        '
        Me.uxOldRepublic.BackColor = System.Drawing.Color.White
        Me.uxOldRepublic.Image = My.Resources.Resources.old_republic_logo_150
        Me.uxOldRepublic.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxOldRepublic.Location = New System.Drawing.Point(12, 21)
        Me.uxOldRepublic.Name = "uxOldRepublic"
        Me.uxOldRepublic.Size = New System.Drawing.Size(161, 102)
        Me.uxOldRepublic.TabIndex = 0
        '
        'uxFund
        '
        Me.uxFund.BackColor = System.Drawing.Color.White
        Me.uxFund.Image = My.Resources.Resources.the_fund_logo_150
        Me.uxFund.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxFund.Location = New System.Drawing.Point(200, 21)
        Me.uxFund.Name = "uxFund"
        Me.uxFund.Size = New System.Drawing.Size(161, 102)
        Me.uxFund.TabIndex = 1
        '
        'FundSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(375, 146)
        Me.ControlBox = False
        Me.Controls.Add(Me.uxFund)
        Me.Controls.Add(Me.uxOldRepublic)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FundSelector"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Product to Use"
        CType(Me.uxOldRepublic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFund, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxOldRepublic As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxFund As Telerik.WinControls.UI.RadButton
End Class
