<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EmailViewer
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
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxPrintEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarDropDownButton1 = New Telerik.WinControls.UI.CommandBarDropDownButton()
        Me.uxEmailForward = New Telerik.WinControls.UI.RadMenuItem()
        Me.uxEmailReply = New Telerik.WinControls.UI.RadMenuItem()
        Me.uxEmailResend = New Telerik.WinControls.UI.RadMenuItem()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.RadCommandBar1.Size = New System.Drawing.Size(878, 55)
        Me.RadCommandBar1.TabIndex = 0
        Me.RadCommandBar1.Text = "RadCommandBar1"
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxPrintEmail, Me.CommandBarSeparator1, Me.CommandBarDropDownButton1})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.StretchHorizontally = True
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxPrintEmail
        '
        Me.uxPrintEmail.DisplayName = "CommandBarButton1"
        Me.uxPrintEmail.Image = My.Resources.Resources.print_button
        Me.uxPrintEmail.Name = "uxPrintEmail"
        Me.uxPrintEmail.Text = "CommandBarButton1"
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'CommandBarDropDownButton1
        '
        Me.CommandBarDropDownButton1.DisplayName = "CommandBarDropDownButton1"
        Me.CommandBarDropDownButton1.Image = My.Resources.Resources.emailicon
        Me.CommandBarDropDownButton1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxEmailForward, Me.uxEmailReply, Me.uxEmailResend})
        Me.CommandBarDropDownButton1.Name = "CommandBarDropDownButton1"
        Me.CommandBarDropDownButton1.Text = "CommandBarDropDownButton1"
        '
        'uxEmailForward
        '
        Me.uxEmailForward.Name = "uxEmailForward"
        Me.uxEmailForward.Text = "Forward"
        '
        'uxEmailReply
        '
        Me.uxEmailReply.Name = "uxEmailReply"
        Me.uxEmailReply.Text = "Reply"
        '
        'uxEmailResend
        '
        Me.uxEmailResend.Name = "uxEmailResend"
        Me.uxEmailResend.Text = "Resend"
        '
        'EmailViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(878, 489)
        Me.Controls.Add(Me.RadCommandBar1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "EmailViewer"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email Viewer"
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxPrintEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarDropDownButton1 As Telerik.WinControls.UI.CommandBarDropDownButton
    Friend WithEvents uxEmailForward As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxEmailReply As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents uxEmailResend As Telerik.WinControls.UI.RadMenuItem
End Class
