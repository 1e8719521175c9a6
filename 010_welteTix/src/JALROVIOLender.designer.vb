<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JALROVIOLender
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
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxMyLenders = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtFax = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.txtEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.txtlendClause = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.txtZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtState = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAttention = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddLine2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddLine1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLendName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnSelect = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFilterName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.btnFilter = New Telerik.WinControls.UI.RadButton()
        Me.btnClear = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxMyLenders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyLenders.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtlendClause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttention, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddLine2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddLine1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLendName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFilterName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxMyLenders
        '
        Me.uxMyLenders.Location = New System.Drawing.Point(13, 36)
        '
        '
        '
        Me.uxMyLenders.MasterTemplate.AllowAddNewRow = False
        Me.uxMyLenders.MasterTemplate.AllowEditRow = False
        Me.uxMyLenders.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "PartyName"
        GridViewTextBoxColumn1.HeaderText = "Lender Name"
        GridViewTextBoxColumn1.Name = "PartyName"
        GridViewTextBoxColumn1.Width = 754
        Me.uxMyLenders.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1})
        Me.uxMyLenders.MasterTemplate.EnableGrouping = False
        Me.uxMyLenders.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxMyLenders.Name = "uxMyLenders"
        Me.uxMyLenders.Size = New System.Drawing.Size(775, 277)
        Me.uxMyLenders.TabIndex = 0
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.txtFax)
        Me.RadGroupBox1.Controls.Add(Me.txtPhone)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox1.Controls.Add(Me.txtEmail)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox1.Controls.Add(Me.txtlendClause)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox1.Controls.Add(Me.txtZip)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox1.Controls.Add(Me.txtState)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox1.Controls.Add(Me.txtCity)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.txtAttention)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.txtAddLine2)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.txtAddLine1)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.txtLendName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Lender Information"
        Me.RadGroupBox1.Location = New System.Drawing.Point(13, 318)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(692, 175)
        Me.RadGroupBox1.TabIndex = 1
        Me.RadGroupBox1.Text = "Lender Information"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFax.Location = New System.Drawing.Point(570, 141)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(115, 23)
        Me.txtFax.TabIndex = 21
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtPhone.Location = New System.Drawing.Point(431, 141)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(121, 23)
        Me.txtPhone.TabIndex = 19
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(429, 118)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel11.TabIndex = 18
        Me.RadLabel11.Text = "Phone"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(570, 118)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(27, 21)
        Me.RadLabel12.TabIndex = 20
        Me.RadLabel12.Text = "Fax"
        '
        'txtEmail
        '
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtEmail.Location = New System.Drawing.Point(429, 89)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(258, 23)
        Me.txtEmail.TabIndex = 17
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(427, 66)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(39, 21)
        Me.RadLabel10.TabIndex = 16
        Me.RadLabel10.Text = "Email"
        '
        'txtlendClause
        '
        Me.txtlendClause.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtlendClause.Location = New System.Drawing.Point(427, 42)
        Me.txtlendClause.Name = "txtlendClause"
        Me.txtlendClause.Size = New System.Drawing.Size(260, 23)
        Me.txtlendClause.TabIndex = 15
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(427, 21)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel8.TabIndex = 14
        Me.RadLabel8.Text = "Lender Clause"
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtZip.Location = New System.Drawing.Point(212, 141)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(91, 23)
        Me.txtZip.TabIndex = 13
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(210, 118)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(26, 21)
        Me.RadLabel7.TabIndex = 12
        Me.RadLabel7.Text = "Zip"
        '
        'txtState
        '
        Me.txtState.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtState.Location = New System.Drawing.Point(111, 141)
        Me.txtState.Name = "txtState"
        Me.txtState.Size = New System.Drawing.Size(91, 23)
        Me.txtState.TabIndex = 11
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(109, 118)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(38, 21)
        Me.RadLabel6.TabIndex = 10
        Me.RadLabel6.Text = "State"
        '
        'txtCity
        '
        Me.txtCity.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCity.Location = New System.Drawing.Point(13, 141)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(91, 23)
        Me.txtCity.TabIndex = 9
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(11, 118)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(30, 21)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "City"
        '
        'txtAttention
        '
        Me.txtAttention.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAttention.Location = New System.Drawing.Point(241, 41)
        Me.txtAttention.Name = "txtAttention"
        Me.txtAttention.Size = New System.Drawing.Size(160, 23)
        Me.txtAttention.TabIndex = 7
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(238, 21)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel4.TabIndex = 6
        Me.RadLabel4.Text = "Attention"
        '
        'txtAddLine2
        '
        Me.txtAddLine2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAddLine2.Location = New System.Drawing.Point(203, 89)
        Me.txtAddLine2.Name = "txtAddLine2"
        Me.txtAddLine2.Size = New System.Drawing.Size(184, 23)
        Me.txtAddLine2.TabIndex = 5
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(201, 66)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Address Line 2"
        '
        'txtAddLine1
        '
        Me.txtAddLine1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAddLine1.Location = New System.Drawing.Point(11, 89)
        Me.txtAddLine1.Name = "txtAddLine1"
        Me.txtAddLine1.Size = New System.Drawing.Size(184, 23)
        Me.txtAddLine1.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(9, 66)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Address Line 1"
        '
        'txtLendName
        '
        Me.txtLendName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLendName.Location = New System.Drawing.Point(9, 42)
        Me.txtLendName.Name = "txtLendName"
        Me.txtLendName.Size = New System.Drawing.Size(227, 23)
        Me.txtLendName.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(6, 22)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(88, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Lender Name"
        '
        'btnSelect
        '
        Me.btnSelect.Location = New System.Drawing.Point(712, 360)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(83, 24)
        Me.btnSelect.TabIndex = 2
        Me.btnSelect.Text = "Select"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(712, 390)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(83, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.RadLabel9.ForeColor = System.Drawing.Color.Red
        Me.RadLabel9.Location = New System.Drawing.Point(15, 499)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(417, 19)
        Me.RadLabel9.TabIndex = 15
        Me.RadLabel9.Text = "If ‘My Lender’ from AgentNet is not selected, the File’s Lender Party is used."
        '
        'txtFilterName
        '
        Me.txtFilterName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtFilterName.Location = New System.Drawing.Point(109, 9)
        Me.txtFilterName.Name = "txtFilterName"
        Me.txtFilterName.Size = New System.Drawing.Size(291, 23)
        Me.txtFilterName.TabIndex = 17
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(15, 9)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(91, 21)
        Me.RadLabel13.TabIndex = 16
        Me.RadLabel13.Text = "Lender Name:"
        '
        'btnFilter
        '
        Me.btnFilter.Location = New System.Drawing.Point(417, 8)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(83, 24)
        Me.btnFilter.TabIndex = 18
        Me.btnFilter.Text = "Filter"
        '
        'btnClear
        '
        Me.btnClear.Location = New System.Drawing.Point(508, 8)
        Me.btnClear.Name = "btnClear"
        Me.btnClear.Size = New System.Drawing.Size(83, 24)
        Me.btnClear.TabIndex = 19
        Me.btnClear.Text = "Clear"
        '
        'JALROVIOLender
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 521)
        Me.Controls.Add(Me.btnClear)
        Me.Controls.Add(Me.btnFilter)
        Me.Controls.Add(Me.txtFilterName)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.RadLabel9)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.uxMyLenders)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JALROVIOLender"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Lender Party"
        CType(Me.uxMyLenders.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMyLenders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtlendClause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttention, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddLine2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddLine1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLendName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFilterName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxMyLenders As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnSelect As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFax As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtPhone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtlendClause As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAttention As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddLine2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddLine1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLendName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFilterName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnFilter As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnClear As Telerik.WinControls.UI.RadButton
End Class
