<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DarwinReport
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
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxPersonnalInfo = New Telerik.WinControls.UI.RadGridView()
        Me.reportWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.txtName = New Telerik.WinControls.UI.RadTextBox()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.btnClear = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentType = New Telerik.WinControls.UI.RadDropDownList()
        Me.pnlPersonnal = New Telerik.WinControls.UI.RadPanel()
        Me.pnlProperty = New Telerik.WinControls.UI.RadPanel()
        Me.uxPropertyreport = New Telerik.WinControls.UI.RadGridView()
        Me.WaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnpropSearch = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPropertySearch = New Telerik.WinControls.UI.RadTextBox()
        CType(Me.uxPersonnalInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPersonnalInfo.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPersonnalInfo.SuspendLayout()
        CType(Me.reportWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPersonnal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPersonnal.SuspendLayout()
        CType(Me.pnlProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlProperty.SuspendLayout()
        CType(Me.uxPropertyreport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyreport.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPropertyreport.SuspendLayout()
        CType(Me.WaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnpropSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPropertySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxPersonnalInfo
        '
        Me.uxPersonnalInfo.Controls.Add(Me.reportWaitingBar)
        Me.uxPersonnalInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPersonnalInfo.Location = New System.Drawing.Point(7, 61)
        '
        '
        '
        Me.uxPersonnalInfo.MasterTemplate.AllowAddNewRow = False
        Me.uxPersonnalInfo.MasterTemplate.AllowDeleteRow = False
        Me.uxPersonnalInfo.MasterTemplate.AutoGenerateColumns = False
        Me.uxPersonnalInfo.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "personName"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.Name = "personName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 181
        GridViewTextBoxColumn2.FieldName = "personType"
        GridViewTextBoxColumn2.HeaderText = "Type"
        GridViewTextBoxColumn2.Name = "personType"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 94
        GridViewTextBoxColumn3.FieldName = "emailAddress"
        GridViewTextBoxColumn3.HeaderText = "Email"
        GridViewTextBoxColumn3.Name = "emailAddress"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 214
        GridViewTextBoxColumn4.FieldName = "office"
        GridViewTextBoxColumn4.HeaderText = "Office"
        GridViewTextBoxColumn4.Name = "office"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 126
        GridViewTextBoxColumn5.FieldName = "active"
        GridViewTextBoxColumn5.HeaderText = "Active"
        GridViewTextBoxColumn5.Name = "active"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 85
        GridViewCommandColumn1.DefaultText = "Select"
        GridViewCommandColumn1.FieldName = "Select"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Select"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 59
        Me.uxPersonnalInfo.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn1})
        Me.uxPersonnalInfo.MasterTemplate.EnableGrouping = False
        Me.uxPersonnalInfo.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxPersonnalInfo.Name = "uxPersonnalInfo"
        Me.uxPersonnalInfo.Size = New System.Drawing.Size(775, 379)
        Me.uxPersonnalInfo.TabIndex = 0
        '
        'reportWaitingBar
        '
        Me.reportWaitingBar.BackColor = System.Drawing.Color.White
        Me.reportWaitingBar.Location = New System.Drawing.Point(288, 111)
        Me.reportWaitingBar.Name = "reportWaitingBar"
        Me.reportWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.reportWaitingBar.TabIndex = 1
        Me.reportWaitingBar.Text = "RadWaitingBar1"
        Me.reportWaitingBar.Visible = False
        Me.reportWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.reportWaitingBar.WaitingSpeed = 50
        Me.reportWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'txtName
        '
        Me.txtName.AutoSize = False
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtName.Location = New System.Drawing.Point(57, 26)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(216, 27)
        Me.txtName.TabIndex = 0
        '
        'btnSearch
        '
        Me.btnSearch.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnSearch.Location = New System.Drawing.Point(441, 23)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(110, 29)
        Me.btnSearch.TabIndex = 2
        Me.btnSearch.Text = "Search"
        '
        'btnClear
        '
        Me.btnClear.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnClear.Location = New System.Drawing.Point(557, 23)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(110, 29)
        Me.btnClear.TabIndex = 3
        Me.btnClear.Text = "Clear"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(57, 3)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Name:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(295, 5)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel2.TabIndex = 5
        Me.RadLabel2.Text = "Agent Type:"
        '
        'uxAgentType
        '
        Me.uxAgentType.AutoSize = False
        Me.uxAgentType.Location = New System.Drawing.Point(295, 26)
        Me.uxAgentType.Name = "uxAgentType"
        Me.uxAgentType.Size = New System.Drawing.Size(125, 27)
        Me.uxAgentType.TabIndex = 6
        '
        'pnlPersonnal
        '
        Me.pnlPersonnal.Controls.Add(Me.RadLabel1)
        Me.pnlPersonnal.Controls.Add(Me.uxAgentType)
        Me.pnlPersonnal.Controls.Add(Me.uxPersonnalInfo)
        Me.pnlPersonnal.Controls.Add(Me.RadLabel2)
        Me.pnlPersonnal.Controls.Add(Me.txtName)
        Me.pnlPersonnal.Controls.Add(Me.btnSearch)
        Me.pnlPersonnal.Controls.Add(Me.btnClear)
        Me.pnlPersonnal.Location = New System.Drawing.Point(7, 10)
        Me.pnlPersonnal.Name = "pnlPersonnal"
        Me.pnlPersonnal.Size = New System.Drawing.Size(783, 447)
        Me.pnlPersonnal.TabIndex = 2
        '
        'pnlProperty
        '
        Me.pnlProperty.Controls.Add(Me.uxPropertyreport)
        Me.pnlProperty.Controls.Add(Me.btnpropSearch)
        Me.pnlProperty.Controls.Add(Me.RadLabel3)
        Me.pnlProperty.Controls.Add(Me.txtPropertySearch)
        Me.pnlProperty.Location = New System.Drawing.Point(4, 4)
        Me.pnlProperty.Name = "pnlProperty"
        Me.pnlProperty.Size = New System.Drawing.Size(783, 443)
        Me.pnlProperty.TabIndex = 3
        '
        'uxPropertyreport
        '
        Me.uxPropertyreport.Controls.Add(Me.WaitingBar)
        Me.uxPropertyreport.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPropertyreport.Location = New System.Drawing.Point(7, 48)
        '
        '
        '
        Me.uxPropertyreport.MasterTemplate.AllowAddNewRow = False
        Me.uxPropertyreport.MasterTemplate.AllowDeleteRow = False
        Me.uxPropertyreport.MasterTemplate.AutoGenerateColumns = False
        Me.uxPropertyreport.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn6.FieldName = "propertyAddress"
        GridViewTextBoxColumn6.HeaderText = "Address"
        GridViewTextBoxColumn6.Name = "propertyAddress"
        GridViewTextBoxColumn6.Width = 482
        GridViewTextBoxColumn7.FieldName = "companyName"
        GridViewTextBoxColumn7.HeaderText = "Company"
        GridViewTextBoxColumn7.Name = "companyName"
        GridViewTextBoxColumn7.Width = 170
        GridViewCommandColumn2.DefaultText = "Select"
        GridViewCommandColumn2.FieldName = "Select"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Name = "Select"
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 101
        Me.uxPropertyreport.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn2})
        Me.uxPropertyreport.MasterTemplate.EnableGrouping = False
        Me.uxPropertyreport.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxPropertyreport.Name = "uxPropertyreport"
        Me.uxPropertyreport.Size = New System.Drawing.Size(772, 392)
        Me.uxPropertyreport.TabIndex = 3
        '
        'WaitingBar
        '
        Me.WaitingBar.BackColor = System.Drawing.Color.White
        Me.WaitingBar.Location = New System.Drawing.Point(351, 161)
        Me.WaitingBar.Name = "WaitingBar"
        Me.WaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.WaitingBar.TabIndex = 4
        Me.WaitingBar.Text = "RadWaitingBar1"
        Me.WaitingBar.Visible = False
        Me.WaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.WaitingBar.WaitingSpeed = 50
        Me.WaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'btnpropSearch
        '
        Me.btnpropSearch.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnpropSearch.Location = New System.Drawing.Point(366, 15)
        Me.btnpropSearch.Name = "btnpropSearch"
        Me.btnpropSearch.Size = New System.Drawing.Size(110, 24)
        Me.btnpropSearch.TabIndex = 2
        Me.btnpropSearch.Text = "Search"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel3.Location = New System.Drawing.Point(25, 15)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(81, 22)
        Me.RadLabel3.TabIndex = 1
        Me.RadLabel3.Text = "Search Text:"
        '
        'txtPropertySearch
        '
        Me.txtPropertySearch.AutoSize = False
        Me.txtPropertySearch.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtPropertySearch.Location = New System.Drawing.Point(109, 12)
        Me.txtPropertySearch.Name = "txtPropertySearch"
        Me.txtPropertySearch.Size = New System.Drawing.Size(236, 27)
        Me.txtPropertySearch.TabIndex = 0
        '
        'DarwinReport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(790, 456)
        Me.Controls.Add(Me.pnlProperty)
        Me.Controls.Add(Me.pnlPersonnal)
        Me.Name = "DarwinReport"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Darwin Report"
        CType(Me.uxPersonnalInfo.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPersonnalInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPersonnalInfo.ResumeLayout(False)
        Me.uxPersonnalInfo.PerformLayout()
        CType(Me.reportWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPersonnal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPersonnal.ResumeLayout(False)
        Me.pnlPersonnal.PerformLayout()
        CType(Me.pnlProperty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlProperty.ResumeLayout(False)
        Me.pnlProperty.PerformLayout()
        CType(Me.uxPropertyreport.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyreport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPropertyreport.ResumeLayout(False)
        Me.uxPropertyreport.PerformLayout()
        CType(Me.WaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnpropSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPropertySearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents uxPersonnalInfo As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClear As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents reportWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents pnlPersonnal As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlProperty As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnpropSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPropertySearch As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPropertyreport As Telerik.WinControls.UI.RadGridView
    Friend WithEvents WaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
End Class
