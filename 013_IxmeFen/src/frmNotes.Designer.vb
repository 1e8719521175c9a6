<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmNotes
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
        Me.StatusBar2 = New TXTextControl.StatusBar()
        Me.ButtonBar1 = New TXTextControl.ButtonBar()
        Me.RulerBar1 = New TXTextControl.RulerBar()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.txtMiscNotes = New TXTextControl.TextControl()
        Me.RibbonProofingTab1 = New TXTextControl.Windows.Forms.Ribbon.RibbonProofingTab()
        Me.RibbonInsertTab1 = New TXTextControl.Windows.Forms.Ribbon.RibbonInsertTab()
        Me.RibbonFormattingTab1 = New TXTextControl.Windows.Forms.Ribbon.RibbonFormattingTab()
        Me.Ribbon1 = New TXTextControl.Windows.Forms.Ribbon.Ribbon()
        Me.RibbonTab1 = New TXTextControl.Windows.Forms.Ribbon.RibbonTab()
        Me.RibbonGroup1 = New TXTextControl.Windows.Forms.Ribbon.RibbonGroup()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.btnVariables = New Telerik.WinControls.UI.RadButton()
        Me.btnParagraphs = New Telerik.WinControls.UI.RadButton()
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageView1.SuspendLayout()
        Me.RadPageViewPage3.SuspendLayout()
        Me.RibbonInsertTab1.SuspendLayout()
        Me.Ribbon1.SuspendLayout()
        Me.RibbonTab1.SuspendLayout()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVariables, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnParagraphs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'StatusBar2
        '
        Me.StatusBar2.BackColor = System.Drawing.SystemColors.Control
        Me.StatusBar2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.StatusBar2.Location = New System.Drawing.Point(0, 577)
        Me.StatusBar2.Name = "StatusBar2"
        Me.StatusBar2.Size = New System.Drawing.Size(910, 22)
        Me.StatusBar2.TabIndex = 5
        '
        'ButtonBar1
        '
        Me.ButtonBar1.BackColor = System.Drawing.SystemColors.Control
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 120)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(910, 28)
        Me.ButtonBar1.TabIndex = 8
        Me.ButtonBar1.Text = "ButtonBar1"
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Location = New System.Drawing.Point(0, 148)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(910, 25)
        Me.RulerBar1.TabIndex = 9
        Me.RulerBar1.Text = "RulerBar1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'RadPageView1
        '
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage1)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage2)
        Me.RadPageView1.Controls.Add(Me.RadPageViewPage3)
        Me.RadPageView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadPageView1.Location = New System.Drawing.Point(0, 173)
        Me.RadPageView1.Name = "RadPageView1"
        Me.RadPageView1.SelectedPage = Me.RadPageViewPage3
        Me.RadPageView1.Size = New System.Drawing.Size(910, 404)
        Me.RadPageView1.TabIndex = 12
        Me.RadPageView1.Text = "2. Miscellaneous Notes"
        '
        'RadPageViewPage1
        '
        Me.RadPageViewPage1.ItemSize = New System.Drawing.SizeF(78.0!, 28.0!)
        Me.RadPageViewPage1.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage1.Size = New System.Drawing.Size(863, 340)
        Me.RadPageViewPage1.Text = "1. File Notes"
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(12.0!, 28.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(863, 340)
        '
        'RadPageViewPage3
        '
        Me.RadPageViewPage3.Controls.Add(Me.txtMiscNotes)
        Me.RadPageViewPage3.ItemSize = New System.Drawing.SizeF(131.0!, 28.0!)
        Me.RadPageViewPage3.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage3.Name = "RadPageViewPage3"
        Me.RadPageViewPage3.Size = New System.Drawing.Size(889, 356)
        Me.RadPageViewPage3.Text = "2. Miscellaneous Notes"
        '
        'txtMiscNotes
        '
        Me.txtMiscNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMiscNotes.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtMiscNotes.Location = New System.Drawing.Point(0, 0)
        Me.txtMiscNotes.Name = "txtMiscNotes"
        Me.txtMiscNotes.Ribbon = Me.Ribbon1
        Me.txtMiscNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMiscNotes.Size = New System.Drawing.Size(889, 356)
        Me.txtMiscNotes.TabIndex = 0
        Me.txtMiscNotes.UserNames = Nothing
        Me.txtMiscNotes.ViewMode = CType(2048, TXTextControl.ViewMode)
        '
        'RibbonProofingTab1
        '
        Me.RibbonProofingTab1.Location = New System.Drawing.Point(4, 24)
        Me.RibbonProofingTab1.Name = "RibbonProofingTab1"
        Me.RibbonProofingTab1.Size = New System.Drawing.Size(876, 92)
        Me.RibbonProofingTab1.TabIndex = 4
        '
        'RibbonInsertTab1
        '
        Me.RibbonInsertTab1.Controls.Add(Me.btnParagraphs)
        Me.RibbonInsertTab1.Controls.Add(Me.btnVariables)
        Me.RibbonInsertTab1.Location = New System.Drawing.Point(4, 24)
        Me.RibbonInsertTab1.Name = "RibbonInsertTab1"
        Me.RibbonInsertTab1.Size = New System.Drawing.Size(902, 92)
        Me.RibbonInsertTab1.TabIndex = 3
        '
        'RibbonFormattingTab1
        '
        Me.RibbonFormattingTab1.Location = New System.Drawing.Point(4, 24)
        Me.RibbonFormattingTab1.Name = "RibbonFormattingTab1"
        Me.RibbonFormattingTab1.Size = New System.Drawing.Size(876, 92)
        Me.RibbonFormattingTab1.TabIndex = 2
        '
        'Ribbon1
        '
        Me.Ribbon1.Controls.Add(Me.RibbonFormattingTab1)
        Me.Ribbon1.Controls.Add(Me.RibbonInsertTab1)
        Me.Ribbon1.Controls.Add(Me.RibbonProofingTab1)
        Me.Ribbon1.Controls.Add(Me.RibbonTab1)
        Me.Ribbon1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Ribbon1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.Ribbon1.HotTrack = True
        Me.Ribbon1.Location = New System.Drawing.Point(0, 0)
        Me.Ribbon1.Name = "Ribbon1"
        Me.Ribbon1.ReadOnly = False
        Me.Ribbon1.SelectedIndex = 4
        Me.Ribbon1.Size = New System.Drawing.Size(910, 120)
        Me.Ribbon1.TabIndex = 11
        Me.Ribbon1.Text = "Ribbon1"
        '
        'RibbonTab1
        '
        Me.RibbonTab1.Controls.Add(Me.RadButton1)
        Me.RibbonTab1.KeyTip = ""
        Me.RibbonTab1.Location = New System.Drawing.Point(4, 24)
        Me.RibbonTab1.Name = "RibbonTab1"
        Me.RibbonTab1.Size = New System.Drawing.Size(902, 92)
        Me.RibbonTab1.TabIndex = 5
        Me.RibbonTab1.Text = "&Help"
        '
        'RibbonGroup1
        '
        Me.RibbonGroup1.AutoSize = True
        Me.RibbonGroup1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.RibbonGroup1.BackColor = System.Drawing.Color.Transparent
        Me.RibbonGroup1.DialogBoxLauncher.ContextMenuStrip = Nothing
        Me.RibbonGroup1.DialogBoxLauncher.Enabled = True
        Me.RibbonGroup1.DialogBoxLauncher.Visible = True
        Me.RibbonGroup1.Dock = System.Windows.Forms.DockStyle.Left
        Me.RibbonGroup1.Location = New System.Drawing.Point(0, 0)
        Me.RibbonGroup1.Name = "RibbonGroup1"
        Me.RibbonGroup1.RowCount = 3
        Me.RibbonGroup1.ShowSeperator = True
        Me.RibbonGroup1.Size = New System.Drawing.Size(32, 0)
        Me.RibbonGroup1.TabIndex = 0
        '
        'RadButton1
        '
        Me.RadButton1.Location = New System.Drawing.Point(3, 3)
        Me.RadButton1.Name = "RadButton1"
        Me.RadButton1.Size = New System.Drawing.Size(110, 86)
        Me.RadButton1.TabIndex = 1
        Me.RadButton1.Text = "RadButton1"
        '
        'btnVariables
        '
        Me.btnVariables.BackColor = System.Drawing.SystemColors.Menu
        Me.btnVariables.ForeColor = System.Drawing.Color.Black
        Me.btnVariables.Location = New System.Drawing.Point(770, -1)
        Me.btnVariables.Name = "btnVariables"
        Me.btnVariables.Size = New System.Drawing.Size(57, 94)
        Me.btnVariables.TabIndex = 1
        Me.btnVariables.Text = "Variables"
        CType(Me.btnVariables.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).ForeColor = System.Drawing.SystemColors.ControlLight
        '
        'btnParagraphs
        '
        Me.btnParagraphs.BackColor = System.Drawing.SystemColors.Menu
        Me.btnParagraphs.ForeColor = System.Drawing.Color.Black
        Me.btnParagraphs.Location = New System.Drawing.Point(829, -1)
        Me.btnParagraphs.Name = "btnParagraphs"
        Me.btnParagraphs.Size = New System.Drawing.Size(64, 94)
        Me.btnParagraphs.TabIndex = 2
        Me.btnParagraphs.Text = "Paragraphs"
        CType(Me.btnParagraphs.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = "Paragraphs"
        CType(Me.btnParagraphs.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).ForeColor = System.Drawing.SystemColors.ControlLight
        '
        'frmNotes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(910, 599)
        Me.Controls.Add(Me.RadPageView1)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.ButtonBar1)
        Me.Controls.Add(Me.StatusBar2)
        Me.Controls.Add(Me.Ribbon1)
        Me.Name = "frmNotes"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Notes"
        CType(Me.RadPageView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageView1.ResumeLayout(False)
        Me.RadPageViewPage3.ResumeLayout(False)
        Me.RibbonInsertTab1.ResumeLayout(False)
        Me.RibbonInsertTab1.PerformLayout()
        Me.Ribbon1.ResumeLayout(False)
        Me.RibbonTab1.ResumeLayout(False)
        Me.RibbonTab1.PerformLayout()
        CType(Me.RadButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVariables, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnParagraphs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents StatusBar2 As TXTextControl.StatusBar
    Friend WithEvents ButtonBar1 As TXTextControl.ButtonBar
    Friend WithEvents RulerBar1 As TXTextControl.RulerBar
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents txtMiscNotes As TXTextControl.TextControl
    Friend WithEvents Ribbon1 As TXTextControl.Windows.Forms.Ribbon.Ribbon
    Friend WithEvents RibbonFormattingTab1 As TXTextControl.Windows.Forms.Ribbon.RibbonFormattingTab
    Friend WithEvents RibbonInsertTab1 As TXTextControl.Windows.Forms.Ribbon.RibbonInsertTab
    Friend WithEvents RibbonProofingTab1 As TXTextControl.Windows.Forms.Ribbon.RibbonProofingTab
    Friend WithEvents RibbonTab1 As TXTextControl.Windows.Forms.Ribbon.RibbonTab
    Friend WithEvents RadButton1 As Telerik.WinControls.UI.RadButton
    Friend WithEvents RibbonGroup1 As TXTextControl.Windows.Forms.Ribbon.RibbonGroup
    Friend WithEvents btnVariables As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnParagraphs As Telerik.WinControls.UI.RadButton
End Class
