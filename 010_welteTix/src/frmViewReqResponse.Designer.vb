<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmViewReqResponse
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxRequestsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxResponseGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.btnSave = New Telerik.WinControls.UI.RadButton()
        Me.btnPrint = New Telerik.WinControls.UI.RadButton()
        Me.btnPopupClose = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.TextControl1 = New TXTextControl.TextControl()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.uxClose = New Telerik.WinControls.UI.RadButton()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadTextBox1 = New Telerik.WinControls.UI.RadTextBox()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxRequestsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequestsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxResponseGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxResponseGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPopupClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.uxClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxRequestsGrid)
        Me.RadGroupBox1.HeaderText = "Request"
        Me.RadGroupBox1.Location = New System.Drawing.Point(1, 13)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(807, 215)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Request"
        '
        'uxRequestsGrid
        '
        Me.uxRequestsGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.uxRequestsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxRequestsGrid.Location = New System.Drawing.Point(2, 18)
        '
        '
        '
        Me.uxRequestsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxRequestsGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxRequestsGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxRequestsGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "type"
        GridViewTextBoxColumn1.HeaderText = "Type"
        GridViewTextBoxColumn1.IsVisible = False
        GridViewTextBoxColumn1.Name = "Type"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "rdate"
        GridViewTextBoxColumn2.HeaderText = "Request Date"
        GridViewTextBoxColumn2.Name = "column1"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 716
        GridViewCommandColumn1.HeaderText = "View"
        GridViewCommandColumn1.Image = My.Resources.Resources.xml
        GridViewCommandColumn1.Name = "ViewXML"
        GridViewCommandColumn1.Width = 67
        Me.uxRequestsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewCommandColumn1})
        Me.uxRequestsGrid.MasterTemplate.EnableGrouping = False
        Me.uxRequestsGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxRequestsGrid.Name = "uxRequestsGrid"
        Me.uxRequestsGrid.Size = New System.Drawing.Size(803, 195)
        Me.uxRequestsGrid.TabIndex = 0
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxResponseGrid)
        Me.RadGroupBox2.HeaderText = "Response"
        Me.RadGroupBox2.Location = New System.Drawing.Point(1, 249)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(807, 215)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Response"
        '
        'uxResponseGrid
        '
        Me.uxResponseGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxResponseGrid.Location = New System.Drawing.Point(2, 18)
        '
        '
        '
        Me.uxResponseGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxResponseGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxResponseGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxResponseGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "type"
        GridViewTextBoxColumn3.HeaderText = "Type"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "Type"
        GridViewTextBoxColumn3.Width = 150
        GridViewTextBoxColumn4.FieldName = "rdate"
        GridViewTextBoxColumn4.HeaderText = "Response DateTime"
        GridViewTextBoxColumn4.Name = "column1"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 604
        GridViewCheckBoxColumn1.FieldName = "Active"
        GridViewCheckBoxColumn1.HeaderText = "Active"
        GridViewCheckBoxColumn1.Name = "column2"
        GridViewCheckBoxColumn1.Width = 58
        GridViewCommandColumn2.HeaderText = "View XML"
        GridViewCommandColumn2.Image = My.Resources.Resources.xml
        GridViewCommandColumn2.Name = "ViewXML"
        GridViewCommandColumn2.Width = 122
        Me.uxResponseGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewCheckBoxColumn1, GridViewCommandColumn2})
        Me.uxResponseGrid.MasterTemplate.EnableGrouping = False
        Me.uxResponseGrid.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxResponseGrid.Name = "uxResponseGrid"
        Me.uxResponseGrid.Size = New System.Drawing.Size(803, 195)
        Me.uxResponseGrid.TabIndex = 0
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.AllowDrop = True
        Me.RadPopupContainer1.Location = New System.Drawing.Point(84, 12)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.RadPanel4)
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.RadPanel3)
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.RadPanel2)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(695, 489)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(697, 491)
        Me.RadPopupContainer1.TabIndex = 1
        Me.RadPopupContainer1.Visible = False
        '
        'RadPanel4
        '
        Me.RadPanel4.Controls.Add(Me.btnSave)
        Me.RadPanel4.Controls.Add(Me.btnPrint)
        Me.RadPanel4.Controls.Add(Me.btnPopupClose)
        Me.RadPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel4.Location = New System.Drawing.Point(0, 433)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(695, 54)
        Me.RadPanel4.TabIndex = 3
        '
        'btnSave
        '
        Me.btnSave.Location = New System.Drawing.Point(438, 19)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(110, 24)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "Save"
        '
        'btnPrint
        '
        Me.btnPrint.Location = New System.Drawing.Point(3, 19)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(110, 24)
        Me.btnPrint.TabIndex = 1
        Me.btnPrint.Text = "Print"
        '
        'btnPopupClose
        '
        Me.btnPopupClose.Location = New System.Drawing.Point(554, 20)
        Me.btnPopupClose.Name = "btnPopupClose"
        Me.btnPopupClose.Size = New System.Drawing.Size(110, 24)
        Me.btnPopupClose.TabIndex = 0
        Me.btnPopupClose.Text = "Close"
        '
        'RadPanel3
        '
        Me.RadPanel3.Controls.Add(Me.TextControl1)
        Me.RadPanel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel3.Location = New System.Drawing.Point(0, 24)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(695, 409)
        Me.RadPanel3.TabIndex = 1
        '
        'TextControl1
        '
        Me.TextControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextControl1.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.TextControl1.Location = New System.Drawing.Point(0, 0)
        Me.TextControl1.Name = "TextControl1"
        Me.TextControl1.Size = New System.Drawing.Size(695, 409)
        Me.TextControl1.TabIndex = 0
        Me.TextControl1.Text = "TextControl1"
        Me.TextControl1.UserNames = Nothing
        Me.TextControl1.ViewMode = TXTextControl.ViewMode.PageView
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.uxClose)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel2.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(695, 24)
        Me.RadPanel2.TabIndex = 0
        '
        'uxClose
        '
        Me.uxClose.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxClose.Location = New System.Drawing.Point(676, 0)
        Me.uxClose.Name = "uxClose"
        Me.uxClose.Size = New System.Drawing.Size(19, 24)
        Me.uxClose.TabIndex = 0
        Me.uxClose.Text = "X"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadTextBox1)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(695, 436)
        Me.RadPanel1.TabIndex = 0
        '
        'RadTextBox1
        '
        Me.RadTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadTextBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadTextBox1.Multiline = True
        Me.RadTextBox1.Name = "RadTextBox1"
        Me.RadTextBox1.ReadOnly = True
        Me.RadTextBox1.RootElement.StretchVertically = True
        Me.RadTextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.RadTextBox1.Size = New System.Drawing.Size(695, 436)
        Me.RadTextBox1.TabIndex = 0
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebBrowser1.Location = New System.Drawing.Point(0, 0)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(1025, 660)
        Me.WebBrowser1.TabIndex = 2
        Me.WebBrowser1.Visible = False
        '
        'frmViewReqResponse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(820, 528)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.RadPopupContainer1)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Name = "frmViewReqResponse"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "frmViewReqResponse"
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxRequestsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequestsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        CType(Me.uxResponseGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxResponseGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.btnSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPopupClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.uxClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadTextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxRequestsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxResponseGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPopupContainer1 As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnPrint As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnPopupClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents TextControl1 As TXTextControl.TextControl
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadTextBox1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents WebBrowser1 As WebBrowser
End Class
