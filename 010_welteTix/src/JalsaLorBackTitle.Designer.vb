<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalsaLorBackTitle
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
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxTab = New Telerik.WinControls.UI.RadPageView()
        Me.uxTabBackTitle = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxBackTitle = New Telerik.WinControls.UI.RadGridView()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxtrd = New Telerik.WinControls.UI.RadGridView()
        Me._textControl = New TXTextControl.TextControl()
        CType(Me.uxTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTab.SuspendLayout()
        Me.uxTabBackTitle.SuspendLayout()
        CType(Me.uxBackTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBackTitle.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPageViewPage2.SuspendLayout()
        CType(Me.uxtrd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxtrd.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxTab
        '
        Me.uxTab.Controls.Add(Me.uxTabBackTitle)
        Me.uxTab.Controls.Add(Me.RadPageViewPage2)
        Me.uxTab.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTab.Location = New System.Drawing.Point(0, 0)
        Me.uxTab.Name = "uxTab"
        Me.uxTab.SelectedPage = Me.uxTabBackTitle
        Me.uxTab.Size = New System.Drawing.Size(896, 465)
        Me.uxTab.TabIndex = 0
        '
        'uxTabBackTitle
        '
        Me.uxTabBackTitle.Controls.Add(Me.uxBackTitle)
        Me.uxTabBackTitle.ItemSize = New System.Drawing.SizeF(73.0!, 28.0!)
        Me.uxTabBackTitle.Location = New System.Drawing.Point(10, 37)
        Me.uxTabBackTitle.Name = "uxTabBackTitle"
        Me.uxTabBackTitle.Size = New System.Drawing.Size(875, 417)
        Me.uxTabBackTitle.Text = "BACK TITLE"
        '
        'uxBackTitle
        '
        Me.uxBackTitle.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxBackTitle.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxBackTitle.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxBackTitle.MasterTemplate.AllowAddNewRow = False
        Me.uxBackTitle.MasterTemplate.AllowEditRow = False
        Me.uxBackTitle.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "LoanNumber"
        GridViewTextBoxColumn1.HeaderText = "Loan #"
        GridViewTextBoxColumn1.Name = "LoanNumber"
        GridViewTextBoxColumn1.Width = 102
        GridViewTextBoxColumn2.FieldName = "OwnerNumber"
        GridViewTextBoxColumn2.HeaderText = "Owner #"
        GridViewTextBoxColumn2.Name = "OwnerNumber"
        GridViewTextBoxColumn2.Width = 102
        GridViewTextBoxColumn3.FieldName = "Owners"
        GridViewTextBoxColumn3.HeaderText = "Owners"
        GridViewTextBoxColumn3.Name = "Owners"
        GridViewTextBoxColumn3.Width = 126
        GridViewTextBoxColumn4.FieldName = "Address"
        GridViewTextBoxColumn4.HeaderText = "Address"
        GridViewTextBoxColumn4.Name = "Address"
        GridViewTextBoxColumn4.Width = 126
        GridViewTextBoxColumn5.FieldName = "UnitLot"
        GridViewTextBoxColumn5.HeaderText = "Unit/Lot"
        GridViewTextBoxColumn5.Name = "UnitLot"
        GridViewTextBoxColumn5.Width = 102
        GridViewTextBoxColumn6.FieldName = "CondoSub"
        GridViewTextBoxColumn6.HeaderText = "Condo/Sub Condo"
        GridViewTextBoxColumn6.Name = "CondoSub"
        GridViewTextBoxColumn6.Width = 102
        GridViewDateTimeColumn1.FieldName = "Date"
        GridViewDateTimeColumn1.HeaderText = "Date"
        GridViewDateTimeColumn1.Name = "Date"
        GridViewDateTimeColumn1.Width = 102
        GridViewCommandColumn1.DefaultText = "VIEW"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "VIEW"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 53
        GridViewCommandColumn2.DefaultText = "SAVE"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "SAVE"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 47
        Me.uxBackTitle.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewDateTimeColumn1, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxBackTitle.MasterTemplate.EnableFiltering = True
        Me.uxBackTitle.MasterTemplate.EnableGrouping = False
        Me.uxBackTitle.MasterTemplate.EnablePaging = True
        Me.uxBackTitle.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxBackTitle.Name = "uxBackTitle"
        Me.uxBackTitle.Size = New System.Drawing.Size(875, 417)
        Me.uxBackTitle.TabIndex = 0
        '
        'RadPageViewPage2
        '
        Me.RadPageViewPage2.Controls.Add(Me.uxtrd)
        Me.RadPageViewPage2.ItemSize = New System.Drawing.SizeF(37.0!, 28.0!)
        Me.RadPageViewPage2.Location = New System.Drawing.Point(10, 37)
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage2.Size = New System.Drawing.Size(875, 402)
        Me.RadPageViewPage2.Text = "TRD"
        '
        'uxtrd
        '
        Me.uxtrd.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxtrd.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxtrd.MasterTemplate.AllowAddNewRow = False
        Me.uxtrd.MasterTemplate.AllowEditRow = False
        Me.uxtrd.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn7.FieldName = "Type"
        GridViewTextBoxColumn7.HeaderText = "Type"
        GridViewTextBoxColumn7.Name = "Type"
        GridViewTextBoxColumn7.Width = 55
        GridViewTextBoxColumn8.FieldName = "FastOrderNo"
        GridViewTextBoxColumn8.HeaderText = "Fast #"
        GridViewTextBoxColumn8.Name = "FastOrderNo"
        GridViewTextBoxColumn8.Width = 179
        GridViewTextBoxColumn9.FieldName = "OrderDate"
        GridViewTextBoxColumn9.HeaderText = "Date"
        GridViewTextBoxColumn9.Name = "OrderDate"
        GridViewTextBoxColumn9.Width = 135
        GridViewTextBoxColumn10.FieldName = "Address"
        GridViewTextBoxColumn10.HeaderText = "Address"
        GridViewTextBoxColumn10.Name = "Address"
        GridViewTextBoxColumn10.Width = 217
        GridViewTextBoxColumn11.FieldName = "County"
        GridViewTextBoxColumn11.HeaderText = "County"
        GridViewTextBoxColumn11.Name = "County"
        GridViewTextBoxColumn11.Width = 135
        GridViewCommandColumn3.DefaultText = "VIEW"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "VIEW"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 70
        GridViewCommandColumn4.DefaultText = "SAVE"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "SAVE"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 69
        Me.uxtrd.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxtrd.MasterTemplate.EnableFiltering = True
        Me.uxtrd.MasterTemplate.EnableGrouping = False
        Me.uxtrd.MasterTemplate.EnablePaging = True
        Me.uxtrd.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxtrd.Name = "uxtrd"
        Me.uxtrd.Size = New System.Drawing.Size(875, 402)
        Me.uxtrd.TabIndex = 0
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(468, 51)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(213, 162)
        Me._textControl.TabIndex = 40
        Me._textControl.UserNames = Nothing
        '
        'JalsaLorBackTitle
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 465)
        Me.Controls.Add(Me.uxTab)
        Me.Controls.Add(Me._textControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.Name = "JalsaLorBackTitle"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JalsaLorBackTitle"
        CType(Me.uxTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTab.ResumeLayout(False)
        Me.uxTabBackTitle.ResumeLayout(False)
        CType(Me.uxBackTitle.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBackTitle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPageViewPage2.ResumeLayout(False)
        CType(Me.uxtrd.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxtrd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents uxTab As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxTabBackTitle As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxBackTitle As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxtrd As Telerik.WinControls.UI.RadGridView
    Private WithEvents _textControl As TXTextControl.TextControl
End Class
