<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class DocViewer
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.btnSaveAs = New Telerik.WinControls.UI.RadMenuItem()
        Me.btnPrint = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.btnExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.RulerBar2 = New TXTextControl.RulerBar()
        Me.StatusBar1 = New TXTextControl.StatusBar()
        Me.RulerBar1 = New TXTextControl.RulerBar()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadMenu1
        '
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1})
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1272, 26)
        Me.RadMenu1.TabIndex = 6
        '
        'RadMenuItem1
        '
        Me.RadMenuItem1.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.RadMenuItem1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.btnSaveAs, Me.btnPrint, Me.RadMenuSeparatorItem1, Me.btnExit})
        Me.RadMenuItem1.Name = "RadMenuItem1"
        Me.RadMenuItem1.Text = "&File"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Text = "&Save As"
        '
        'btnPrint
        '
        Me.btnPrint.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Text = "&Print"
        '
        'RadMenuSeparatorItem1
        '
        Me.RadMenuSeparatorItem1.Name = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.Text = "RadMenuSeparatorItem1"
        Me.RadMenuSeparatorItem1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Font = New System.Drawing.Font("Segoe UI", 11.25!)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Text = "&Exit"
        '
        'ButtonBar1
        '
        Me.ButtonBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 26)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(1272, 28)
        Me.ButtonBar1.TabIndex = 7
        Me.ButtonBar1.TabStop = False
        Me.ButtonBar1.Text = "ButtonBar1"
        '
        'TextControl1
        '
        Me.TextControl1.AllowDrag = True
        Me.TextControl1.AllowDrop = True
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(25, 79)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.PageMargins.Bottom = 79.03R
        Me.TextControl1.PageMargins.Left = 79.03R
        Me.TextControl1.PageMargins.Right = 79.03R
        Me.TextControl1.PageMargins.Top = 79.03R
        Me.TextControl1.Size = New System.Drawing.Size(1247, 713)
        Me.TextControl1.TabIndex = 10
        Me.TextControl1.UserNames = Nothing
        '
        'RulerBar2
        '
        Me.RulerBar2.Alignment = CType(131072, TXTextControl.RulerBarAlignment)
        Me.RulerBar2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RulerBar2.Location = New System.Drawing.Point(0, 79)
        Me.RulerBar2.Name = "RulerBar2"
        Me.RulerBar2.Size = New System.Drawing.Size(25, 713)
        Me.RulerBar2.TabIndex = 11
        Me.RulerBar2.Text = "RulerBar2"
        '
        'StatusBar1
        '
        Me.StatusBar1.BackColor = System.Drawing.SystemColors.Control
        Me.StatusBar1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar1.Location = New System.Drawing.Point(0, 792)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(1272, 25)
        Me.StatusBar1.TabIndex = 9
        Me.StatusBar1.TabStop = False
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Location = New System.Drawing.Point(0, 54)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(1272, 25)
        Me.RulerBar1.TabIndex = 8
        Me.RulerBar1.TabStop = False
        Me.RulerBar1.Text = "RulerBar1"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'DocViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1272, 817)
        Me.Controls.Add(Me.TextControl1)
        Me.Controls.Add(Me.RulerBar2)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.ButtonBar1)
        Me.Controls.Add(Me.RadMenu1)
        Me.Name = "DocViewer"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "DocViewer"
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents RadMenuItem1 As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btnSaveAs As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents RadMenuSeparatorItem1 As Telerik.WinControls.UI.RadMenuSeparatorItem
    Friend WithEvents btnExit As Telerik.WinControls.UI.RadMenuItem
    Friend WithEvents ButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents RulerBar2 As TXTextControl.RulerBar
    Friend WithEvents StatusBar1 As TXTextControl.StatusBar
    Friend WithEvents RulerBar1 As TXTextControl.RulerBar
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
