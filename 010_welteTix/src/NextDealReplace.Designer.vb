<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NextDealReplace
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
        Me.lblText = New Telerik.WinControls.UI.RadLabel()
        Me.uxOptions = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnContinue = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me.lblText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnContinue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.lblText.Location = New System.Drawing.Point(41, 26)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(539, 22)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Buyer name from PreDocs does not match any on the file. What would you like to do" &
    "?"
        '
        'uxOptions
        '
        Me.uxOptions.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOptions.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxOptions.Location = New System.Drawing.Point(197, 68)
        Me.uxOptions.Name = "uxOptions"
        Me.uxOptions.Size = New System.Drawing.Size(199, 24)
        Me.uxOptions.TabIndex = 1
        '
        'btnContinue
        '
        Me.btnContinue.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnContinue.Location = New System.Drawing.Point(452, 120)
        Me.btnContinue.Name = "btnContinue"
        Me.btnContinue.Size = New System.Drawing.Size(100, 30)
        Me.btnContinue.TabIndex = 2
        Me.btnContinue.Text = "Continue"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxCancel.Location = New System.Drawing.Point(346, 120)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(100, 30)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Cancel"
        '
        'NextDealReplace
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(592, 166)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.btnContinue)
        Me.Controls.Add(Me.uxOptions)
        Me.Controls.Add(Me.lblText)
        Me.Name = "NextDealReplace"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "PreDocs Options"
        CType(Me.lblText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnContinue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblText As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOptions As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnContinue As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
End Class
