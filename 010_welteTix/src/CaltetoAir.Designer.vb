<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CaltetoAir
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
        Me.uxDocsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.ChromiumWebBrowser1 = New CefSharp.WinForms.ChromiumWebBrowser()
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxDocsWaitingBar
        '
        Me.uxDocsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocsWaitingBar.Location = New System.Drawing.Point(714, 442)
        Me.uxDocsWaitingBar.Margin = New System.Windows.Forms.Padding(5)
        Me.uxDocsWaitingBar.Name = "uxDocsWaitingBar"
        Me.uxDocsWaitingBar.Size = New System.Drawing.Size(110, 110)
        Me.uxDocsWaitingBar.TabIndex = 2
        Me.uxDocsWaitingBar.Text = "RadWaitingBar1"
        Me.uxDocsWaitingBar.Visible = False
        Me.uxDocsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxDocsWaitingBar.WaitingIndicatorSize = New System.Drawing.Size(78, 22)
        Me.uxDocsWaitingBar.WaitingSpeed = 50
        Me.uxDocsWaitingBar.WaitingStyle = CType(7, Telerik.WinControls.Enumerations.WaitingBarStyles)
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'RadPanel1
        '
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Margin = New System.Windows.Forms.Padding(5)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1399, 2)
        Me.RadPanel1.TabIndex = 94
        '
        'ChromiumWebBrowser1
        '
        Me.ChromiumWebBrowser1.ActivateBrowserOnCreation = False
        Me.ChromiumWebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ChromiumWebBrowser1.Location = New System.Drawing.Point(0, 2)
        Me.ChromiumWebBrowser1.Name = "ChromiumWebBrowser1"
        Me.ChromiumWebBrowser1.Size = New System.Drawing.Size(1399, 660)
        Me.ChromiumWebBrowser1.TabIndex = 95
        '
        'CaltetoAir
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1399, 662)
        Me.Controls.Add(Me.ChromiumWebBrowser1)
        Me.Controls.Add(Me.RadPanel1)
        Me.Controls.Add(Me.uxDocsWaitingBar)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "CaltetoAir"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Shipping Labels"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxDocsWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ChromiumWebBrowser1 As CefSharp.WinForms.ChromiumWebBrowser
End Class
