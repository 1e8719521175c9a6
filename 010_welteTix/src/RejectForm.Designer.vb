<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RejectForm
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
        Me.uxRejectReason = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxReject = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxRejectReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxRejectReason
        '
        Me.uxRejectReason.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRejectReason.Location = New System.Drawing.Point(0, 0)
        Me.uxRejectReason.Multiline = True
        Me.uxRejectReason.Name = "uxRejectReason"
        Me.uxRejectReason.Size = New System.Drawing.Size(343, 129)
        Me.uxRejectReason.TabIndex = 0
        '
        'uxReject
        '
        Me.uxReject.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxReject.Location = New System.Drawing.Point(117, 135)
        Me.uxReject.Name = "uxReject"
        Me.uxReject.Size = New System.Drawing.Size(110, 24)
        Me.uxReject.TabIndex = 1
        Me.uxReject.Text = "Reject"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(231, 135)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 2
        Me.uxCancel.Text = "Cancel"
        '
        'RejectForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 162)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxReject)
        Me.Controls.Add(Me.uxRejectReason)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RejectForm"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Rejection Reason"
        CType(Me.uxRejectReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxRejectReason As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxReject As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
End Class
