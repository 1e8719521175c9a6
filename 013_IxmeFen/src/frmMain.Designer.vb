<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim ListViewDetailColumn1 As Telerik.WinControls.UI.ListViewDetailColumn = New Telerik.WinControls.UI.ListViewDetailColumn("Column 0", "File Number")
        Dim ListViewDetailColumn2 As Telerik.WinControls.UI.ListViewDetailColumn = New Telerik.WinControls.UI.ListViewDetailColumn("Column 1", "Tracking Number")
        Dim ListViewDataItem36 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("TP2365")
        Dim ListViewDataItem37 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("PROP TEST 2")
        Dim ListViewDataItem38 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("PROP TEST 1")
        Dim ListViewDataItem39 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("2019-1339")
        Dim ListViewDataItem40 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("TP2364")
        Dim ListViewDataItem41 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("20191184")
        Dim ListViewDataItem42 As Telerik.WinControls.UI.ListViewDataItem = New Telerik.WinControls.UI.ListViewDataItem("2019-1342")
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadSplitContainer2 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.RadListView1 = New Telerik.WinControls.UI.RadListView()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.SplitPanel5 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxNotificationRange = New Telerik.WinControls.UI.RadChat()
        Me.lblHIstoryCount = New Telerik.WinControls.UI.RadLabel()
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement5 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.BrariZaMenu1 = New BrariZaMenu()
        Me.RadCardView1 = New Telerik.WinControls.UI.RadCardView()
        Me.CardViewGroupItem2 = New Telerik.WinControls.UI.CardViewGroupItem()
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer1.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadSplitContainer2.SuspendLayout()
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel4.SuspendLayout()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel5.SuspendLayout()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel3.SuspendLayout()
        CType(Me.uxNotificationRange, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotificationRange.SuspendLayout()
        CType(Me.lblHIstoryCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCardView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCardView1.CardTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadMenu1
        '
        Me.RadMenu1.Location = New System.Drawing.Point(0, 0)
        Me.RadMenu1.Name = "RadMenu1"
        Me.RadMenu1.Size = New System.Drawing.Size(1851, 20)
        Me.RadMenu1.TabIndex = 0
        '
        'RadSplitContainer1
        '
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel1)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel2)
        Me.RadSplitContainer1.Controls.Add(Me.SplitPanel3)
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.Location = New System.Drawing.Point(0, 81)
        Me.RadSplitContainer1.Name = "RadSplitContainer1"
        '
        '
        '
        Me.RadSplitContainer1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer1.Size = New System.Drawing.Size(1851, 840)
        Me.RadSplitContainer1.SplitterWidth = 8
        Me.RadSplitContainer1.TabIndex = 2
        Me.RadSplitContainer1.TabStop = False
        Me.RadSplitContainer1.ThemeName = "FluentDark"
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.RadSplitContainer2)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel1.Size = New System.Drawing.Size(295, 840)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.1725704!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New System.Drawing.Size(-234, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        Me.SplitPanel1.ThemeName = "FluentDark"
        '
        'RadSplitContainer2
        '
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel4)
        Me.RadSplitContainer2.Controls.Add(Me.SplitPanel5)
        Me.RadSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.RadSplitContainer2.Name = "RadSplitContainer2"
        Me.RadSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.RadSplitContainer2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.RadSplitContainer2.Size = New System.Drawing.Size(295, 840)
        Me.RadSplitContainer2.TabIndex = 0
        Me.RadSplitContainer2.TabStop = False
        '
        'SplitPanel4
        '
        Me.SplitPanel4.Controls.Add(Me.RadListView1)
        Me.SplitPanel4.Controls.Add(Me.RadTextBox1)
        Me.SplitPanel4.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel4.Name = "SplitPanel4"
        '
        '
        '
        Me.SplitPanel4.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel4.Size = New System.Drawing.Size(295, 418)
        Me.SplitPanel4.TabIndex = 0
        Me.SplitPanel4.TabStop = False
        Me.SplitPanel4.Text = "SplitPanel4"
        '
        'RadListView1
        '
        ListViewDetailColumn1.HeaderText = "File Number"
        ListViewDetailColumn2.HeaderText = "Tracking Number"
        Me.RadListView1.Columns.AddRange(New Telerik.WinControls.UI.ListViewDetailColumn() {ListViewDetailColumn1, ListViewDetailColumn2})
        Me.RadListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadListView1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadListView1.GroupItemSize = New System.Drawing.Size(200, 28)
        ListViewDataItem36.Text = "TP2365"
        ListViewDataItem37.Text = "PROP TEST 2"
        ListViewDataItem38.Text = "PROP TEST 1"
        ListViewDataItem39.Text = "2019-1339"
        ListViewDataItem40.Text = "TP2364"
        ListViewDataItem41.Text = "20191184"
        ListViewDataItem42.Text = "2019-1342"
        Me.RadListView1.Items.AddRange(New Telerik.WinControls.UI.ListViewDataItem() {ListViewDataItem36, ListViewDataItem37, ListViewDataItem38, ListViewDataItem39, ListViewDataItem40, ListViewDataItem41, ListViewDataItem42})
        Me.RadListView1.ItemSize = New System.Drawing.Size(200, 28)
        Me.RadListView1.Location = New System.Drawing.Point(0, 24)
        Me.RadListView1.Name = "RadListView1"
        Me.RadListView1.Size = New System.Drawing.Size(295, 394)
        Me.RadListView1.TabIndex = 2
        Me.RadListView1.ThemeName = "FluentDark"
        '
        'RadTextBox1
        '
        Me.RadTextBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadTextBox1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.Size = New System.Drawing.Size(295, 24)
        Me.RadTextBox1.TabIndex = 1
        '
        'SplitPanel5
        '
        Me.SplitPanel5.Controls.Add(Me.RadCardView1)
        Me.SplitPanel5.Location = New System.Drawing.Point(0, 422)
        Me.SplitPanel5.Name = "SplitPanel5"
        '
        '
        '
        Me.SplitPanel5.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel5.Size = New System.Drawing.Size(295, 418)
        Me.SplitPanel5.TabIndex = 1
        Me.SplitPanel5.TabStop = False
        Me.SplitPanel5.Text = "SplitPanel5"
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Location = New System.Drawing.Point(303, 0)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel2.Size = New System.Drawing.Size(1052, 840)
        Me.SplitPanel2.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(0.2399637!, 0.0!)
        Me.SplitPanel2.SizeInfo.SplitterCorrection = New System.Drawing.Size(277, 0)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        Me.SplitPanel2.ThemeName = "FluentDark"
        '
        'SplitPanel3
        '
        Me.SplitPanel3.Controls.Add(Me.uxNotificationRange)
        Me.SplitPanel3.Location = New System.Drawing.Point(1363, 0)
        Me.SplitPanel3.Name = "SplitPanel3"
        '
        '
        '
        Me.SplitPanel3.RootElement.MinSize = New System.Drawing.Size(25, 25)
        Me.SplitPanel3.Size = New System.Drawing.Size(488, 840)
        Me.SplitPanel3.SizeInfo.AutoSizeScale = New System.Drawing.SizeF(-0.0673933!, 0.0!)
        Me.SplitPanel3.SizeInfo.SplitterCorrection = New System.Drawing.Size(-43, 0)
        Me.SplitPanel3.TabIndex = 2
        Me.SplitPanel3.TabStop = False
        Me.SplitPanel3.Text = "SplitPanel3"
        Me.SplitPanel3.ThemeName = "FluentDark"
        '
        'uxNotificationRange
        '
        Me.uxNotificationRange.Controls.Add(Me.lblHIstoryCount)
        Me.uxNotificationRange.Controls.Add(Me.RadWaitingBar1)
        Me.uxNotificationRange.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxNotificationRange.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNotificationRange.Location = New System.Drawing.Point(0, 0)
        Me.uxNotificationRange.Name = "uxNotificationRange"
        Me.uxNotificationRange.ShowMessagesOnOneSide = True
        Me.uxNotificationRange.Size = New System.Drawing.Size(488, 840)
        Me.uxNotificationRange.TabIndex = 2
        Me.uxNotificationRange.ThemeName = "FluentDark"
        Me.uxNotificationRange.TimeSeparatorInterval = System.TimeSpan.Parse("-1.00:00:00")
        CType(Me.uxNotificationRange.GetChildAt(0).GetChildAt(0).GetChildAt(4), Telerik.WinControls.UI.ChatInputTextBoxElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'lblHIstoryCount
        '
        Me.lblHIstoryCount.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblHIstoryCount.Location = New System.Drawing.Point(615, 7)
        Me.lblHIstoryCount.Name = "lblHIstoryCount"
        Me.lblHIstoryCount.Size = New System.Drawing.Size(2, 2)
        Me.lblHIstoryCount.TabIndex = 2
        '
        'RadWaitingBar1
        '
        Me.RadWaitingBar1.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.RadWaitingBar1.Location = New System.Drawing.Point(307, 234)
        Me.RadWaitingBar1.Name = "RadWaitingBar1"
        Me.RadWaitingBar1.Size = New System.Drawing.Size(70, 70)
        Me.RadWaitingBar1.TabIndex = 1
        Me.RadWaitingBar1.Text = "RadWaitingBar1"
        Me.RadWaitingBar1.Visible = False
        Me.RadWaitingBar1.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement5)
        Me.RadWaitingBar1.WaitingSpeed = 50
        Me.RadWaitingBar1.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.Custom
        CType(Me.RadWaitingBar1.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.RadWaitingBar1.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.Custom
        CType(Me.RadWaitingBar1.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        '
        'DotsRingWaitingBarIndicatorElement5
        '
        Me.DotsRingWaitingBarIndicatorElement5.BackColor = System.Drawing.Color.Transparent
        Me.DotsRingWaitingBarIndicatorElement5.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.DrawFill = False
        Me.DotsRingWaitingBarIndicatorElement5.Name = "DotsRingWaitingBarIndicatorElement5"
        Me.DotsRingWaitingBarIndicatorElement5.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement5.UseCompatibleTextRendering = False
        '
        'BrariZaMenu1
        '
        Me.BrariZaMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BrariZaMenu1.Location = New System.Drawing.Point(0, 20)
        Me.BrariZaMenu1.Margin = New System.Windows.Forms.Padding(2)
        Me.BrariZaMenu1.Name = "BrariZaMenu1"
        Me.BrariZaMenu1.Size = New System.Drawing.Size(1851, 61)
        Me.BrariZaMenu1.TabIndex = 1
        '
        'RadCardView1
        '
        Me.RadCardView1.CardTemplate.Items.AddRange(New Telerik.WinControls.RadItem() {Me.CardViewGroupItem2})
        Me.RadCardView1.CardTemplate.Location = New System.Drawing.Point(47, 84)
        Me.RadCardView1.CardTemplate.Name = ""
        Me.RadCardView1.CardTemplate.Size = New System.Drawing.Size(200, 250)
        Me.RadCardView1.CardTemplate.TabIndex = 0
        Me.RadCardView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadCardView1.GroupItemSize = New System.Drawing.Size(200, 28)
        Me.RadCardView1.Location = New System.Drawing.Point(0, 0)
        Me.RadCardView1.Name = "RadCardView1"
        Me.RadCardView1.Size = New System.Drawing.Size(295, 418)
        Me.RadCardView1.TabIndex = 0
        Me.RadCardView1.ThemeName = "FluentDark"
        '
        'CardViewGroupItem2
        '
        Me.CardViewGroupItem2.Bounds = New System.Drawing.Rectangle(0, 0, 200, 250)
        Me.CardViewGroupItem2.Name = "CardViewGroupItem2"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1851, 921)
        Me.Controls.Add(Me.RadSplitContainer1)
        Me.Controls.Add(Me.BrariZaMenu1)
        Me.Controls.Add(Me.RadMenu1)
        Me.Name = "frmMain"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmMain"
        Me.ThemeName = "FluentDark"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.RadMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer1.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.RadSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadSplitContainer2.ResumeLayout(False)
        CType(Me.SplitPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel4.ResumeLayout(False)
        Me.SplitPanel4.PerformLayout()
        CType(Me.RadListView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel5.ResumeLayout(False)
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel3.ResumeLayout(False)
        CType(Me.uxNotificationRange, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotificationRange.ResumeLayout(False)
        Me.uxNotificationRange.PerformLayout()
        CType(Me.lblHIstoryCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadWaitingBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCardView1.CardTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCardView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents RadMenu1 As Telerik.WinControls.UI.RadMenu
    Friend WithEvents BrariZaMenu1 As BrariZaMenu
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadSplitContainer2 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents RadListView1 As Telerik.WinControls.UI.RadListView
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents SplitPanel5 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents CardViewGroupItem1 As Telerik.WinControls.UI.CardViewGroupItem
    Friend WithEvents uxNotificationRange As Telerik.WinControls.UI.RadChat
    Friend WithEvents lblHIstoryCount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadWaitingBar1 As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement5 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadCardView1 As Telerik.WinControls.UI.RadCardView
    Friend WithEvents CardViewGroupItem2 As Telerik.WinControls.UI.CardViewGroupItem

End Class
