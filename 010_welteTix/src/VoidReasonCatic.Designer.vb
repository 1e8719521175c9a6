Imports Telerik.WinControls.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VoidReasonCatic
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
        Me.uxAdditionalNotes = New Telerik.WinControls.UI.RadTextBoxControl()
        Me.uxVoidReason = New Telerik.WinControls.UI.RadButton()
        Me.uxCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxVoidReasonsDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        CType(Me.uxAdditionalNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxVoidReasonsDropdown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxAdditionalNotes
        '
        Me.uxAdditionalNotes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAdditionalNotes.Location = New System.Drawing.Point(0, 67)
        Me.uxAdditionalNotes.Multiline = True
        Me.uxAdditionalNotes.Name = "uxAdditionalNotes"
        Me.uxAdditionalNotes.Size = New System.Drawing.Size(343, 93)
        Me.uxAdditionalNotes.TabIndex = 1
        '
        'uxVoidReason
        '
        Me.uxVoidReason.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxVoidReason.Location = New System.Drawing.Point(117, 166)
        Me.uxVoidReason.Name = "uxVoidReason"
        Me.uxVoidReason.Size = New System.Drawing.Size(110, 24)
        Me.uxVoidReason.TabIndex = 2
        Me.uxVoidReason.Text = "Void"
        '
        'uxCancel
        '
        Me.uxCancel.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCancel.Location = New System.Drawing.Point(231, 166)
        Me.uxCancel.Name = "uxCancel"
        Me.uxCancel.Size = New System.Drawing.Size(110, 24)
        Me.uxCancel.TabIndex = 3
        Me.uxCancel.Text = "Cancel"
        '
        'uxVoidReasonsDropdown
        '
        Me.uxVoidReasonsDropdown.AutoScroll = True
        Me.uxVoidReasonsDropdown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxVoidReasonsDropdown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxVoidReasonsDropdown.Location = New System.Drawing.Point(0, 22)
        Me.uxVoidReasonsDropdown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxVoidReasonsDropdown.Name = "uxVoidReasonsDropdown"
        Me.uxVoidReasonsDropdown.Size = New System.Drawing.Size(343, 23)
        Me.uxVoidReasonsDropdown.TabIndex = 0
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(0, 48)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(112, 21)
        Me.RadLabel3.TabIndex = 42
        Me.RadLabel3.Text = "Additional Notes:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(1, 2)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(166, 21)
        Me.RadLabel1.TabIndex = 41
        Me.RadLabel1.Text = "Void Reasons (Select One)"
        '
        'VoidReasonCatic
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 194)
        Me.Controls.Add(Me.uxAdditionalNotes)
        Me.Controls.Add(Me.uxVoidReasonsDropdown)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxCancel)
        Me.Controls.Add(Me.uxVoidReason)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VoidReasonCatic"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Void Reason"
        CType(Me.uxAdditionalNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxVoidReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxVoidReasonsDropdown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents uxAdditionalNotes As RadTextBoxControl
    Friend WithEvents uxVoidReason As RadButton
    Friend WithEvents uxCancel As RadButton
    Friend WithEvents uxVoidReasonsDropdown As RadDropDownList
    Friend WithEvents RadLabel3 As RadLabel
    Friend WithEvents RadLabel1 As RadLabel
End Class
