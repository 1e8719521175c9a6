<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JALROVIORemittance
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
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JALROVIORemittance))
        Me.uxLoanPolicy = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtLoanEffDateTime = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLoanRemittance = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLoanPremium = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLoanPolicyCoverage = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLoanAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerPolicy = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtOwnerEffDate = New Telerik.WinControls.UI.RadTextBox()
        Me.txtOwnerRemittance = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtOwnerPremium = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.txtOwnerCoverage = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSalesAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.rgEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.btnNext = New Telerik.WinControls.UI.RadButton()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxLoanPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLoanPolicy.SuspendLayout()
        CType(Me.txtLoanEffDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanPremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanPolicyCoverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOwnerPolicy, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOwnerPolicy.SuspendLayout()
        CType(Me.txtOwnerEffDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerPremium, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOwnerCoverage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxLoanPolicy
        '
        Me.uxLoanPolicy.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLoanPolicy.Controls.Add(Me.txtLoanEffDateTime)
        Me.uxLoanPolicy.Controls.Add(Me.txtLoanRemittance)
        Me.uxLoanPolicy.Controls.Add(Me.RadLabel5)
        Me.uxLoanPolicy.Controls.Add(Me.txtLoanPremium)
        Me.uxLoanPolicy.Controls.Add(Me.RadLabel4)
        Me.uxLoanPolicy.Controls.Add(Me.RadLabel3)
        Me.uxLoanPolicy.Controls.Add(Me.txtLoanPolicyCoverage)
        Me.uxLoanPolicy.Controls.Add(Me.RadLabel2)
        Me.uxLoanPolicy.Controls.Add(Me.txtLoanAmount)
        Me.uxLoanPolicy.Controls.Add(Me.RadLabel1)
        Me.uxLoanPolicy.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLoanPolicy.HeaderText = "Loan Policy"
        Me.uxLoanPolicy.Location = New System.Drawing.Point(45, 6)
        Me.uxLoanPolicy.Name = "uxLoanPolicy"
        Me.uxLoanPolicy.Size = New System.Drawing.Size(277, 172)
        Me.uxLoanPolicy.TabIndex = 0
        Me.uxLoanPolicy.Text = "Loan Policy"
        '
        'txtLoanEffDateTime
        '
        Me.txtLoanEffDateTime.Location = New System.Drawing.Point(57, 92)
        Me.txtLoanEffDateTime.Name = "txtLoanEffDateTime"
        Me.txtLoanEffDateTime.ReadOnly = True
        Me.txtLoanEffDateTime.Size = New System.Drawing.Size(164, 20)
        Me.txtLoanEffDateTime.TabIndex = 10
        Me.txtLoanEffDateTime.TabStop = False
        Me.txtLoanEffDateTime.Text = "11/15/2018 11:50:54 AM"
        '
        'txtLoanRemittance
        '
        Me.txtLoanRemittance.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLoanRemittance.Location = New System.Drawing.Point(100, 142)
        Me.txtLoanRemittance.Name = "txtLoanRemittance"
        Me.txtLoanRemittance.ReadOnly = True
        Me.txtLoanRemittance.Size = New System.Drawing.Size(119, 23)
        Me.txtLoanRemittance.TabIndex = 9
        Me.txtLoanRemittance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(21, 142)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(78, 21)
        Me.RadLabel5.TabIndex = 8
        Me.RadLabel5.Text = "Remittance:"
        '
        'txtLoanPremium
        '
        Me.txtLoanPremium.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLoanPremium.Location = New System.Drawing.Point(100, 117)
        Me.txtLoanPremium.Name = "txtLoanPremium"
        Me.txtLoanPremium.ReadOnly = True
        Me.txtLoanPremium.Size = New System.Drawing.Size(119, 23)
        Me.txtLoanPremium.TabIndex = 7
        Me.txtLoanPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(33, 118)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel4.TabIndex = 6
        Me.RadLabel4.Text = "Premium:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(7, 72)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(126, 21)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Effective Date Time:"
        '
        'txtLoanPolicyCoverage
        '
        Me.txtLoanPolicyCoverage.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLoanPolicyCoverage.Location = New System.Drawing.Point(100, 47)
        Me.txtLoanPolicyCoverage.Name = "txtLoanPolicyCoverage"
        Me.txtLoanPolicyCoverage.ReadOnly = True
        Me.txtLoanPolicyCoverage.Size = New System.Drawing.Size(119, 23)
        Me.txtLoanPolicyCoverage.TabIndex = 3
        Me.txtLoanPolicyCoverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(2, 48)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(106, 21)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "Policy Coverage:"
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLoanAmount.Location = New System.Drawing.Point(100, 22)
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.ReadOnly = True
        Me.txtLoanAmount.Size = New System.Drawing.Size(119, 23)
        Me.txtLoanAmount.TabIndex = 1
        Me.txtLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(6, 23)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "Loan Amount:"
        '
        'uxOwnerPolicy
        '
        Me.uxOwnerPolicy.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOwnerPolicy.Controls.Add(Me.txtOwnerEffDate)
        Me.uxOwnerPolicy.Controls.Add(Me.txtOwnerRemittance)
        Me.uxOwnerPolicy.Controls.Add(Me.RadLabel6)
        Me.uxOwnerPolicy.Controls.Add(Me.txtOwnerPremium)
        Me.uxOwnerPolicy.Controls.Add(Me.RadLabel7)
        Me.uxOwnerPolicy.Controls.Add(Me.RadLabel8)
        Me.uxOwnerPolicy.Controls.Add(Me.txtOwnerCoverage)
        Me.uxOwnerPolicy.Controls.Add(Me.RadLabel9)
        Me.uxOwnerPolicy.Controls.Add(Me.txtSalesAmount)
        Me.uxOwnerPolicy.Controls.Add(Me.RadLabel10)
        Me.uxOwnerPolicy.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxOwnerPolicy.HeaderText = "Owners Policy"
        Me.uxOwnerPolicy.Location = New System.Drawing.Point(367, 6)
        Me.uxOwnerPolicy.Name = "uxOwnerPolicy"
        Me.uxOwnerPolicy.Size = New System.Drawing.Size(280, 172)
        Me.uxOwnerPolicy.TabIndex = 1
        Me.uxOwnerPolicy.Text = "Owners Policy"
        '
        'txtOwnerEffDate
        '
        Me.txtOwnerEffDate.Location = New System.Drawing.Point(53, 91)
        Me.txtOwnerEffDate.Name = "txtOwnerEffDate"
        Me.txtOwnerEffDate.ReadOnly = True
        Me.txtOwnerEffDate.Size = New System.Drawing.Size(164, 20)
        Me.txtOwnerEffDate.TabIndex = 10
        Me.txtOwnerEffDate.TabStop = False
        Me.txtOwnerEffDate.Text = "11/15/2018 11:51:51 AM"
        '
        'txtOwnerRemittance
        '
        Me.txtOwnerRemittance.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOwnerRemittance.Location = New System.Drawing.Point(100, 142)
        Me.txtOwnerRemittance.Name = "txtOwnerRemittance"
        Me.txtOwnerRemittance.ReadOnly = True
        Me.txtOwnerRemittance.Size = New System.Drawing.Size(119, 23)
        Me.txtOwnerRemittance.TabIndex = 9
        Me.txtOwnerRemittance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(21, 142)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(78, 21)
        Me.RadLabel6.TabIndex = 8
        Me.RadLabel6.Text = "Remittance:"
        '
        'txtOwnerPremium
        '
        Me.txtOwnerPremium.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOwnerPremium.Location = New System.Drawing.Point(100, 117)
        Me.txtOwnerPremium.Name = "txtOwnerPremium"
        Me.txtOwnerPremium.ReadOnly = True
        Me.txtOwnerPremium.Size = New System.Drawing.Size(119, 23)
        Me.txtOwnerPremium.TabIndex = 7
        Me.txtOwnerPremium.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(35, 118)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(64, 21)
        Me.RadLabel7.TabIndex = 6
        Me.RadLabel7.Text = "Premium:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(7, 72)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(126, 21)
        Me.RadLabel8.TabIndex = 4
        Me.RadLabel8.Text = "Effective Date Time:"
        '
        'txtOwnerCoverage
        '
        Me.txtOwnerCoverage.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOwnerCoverage.Location = New System.Drawing.Point(100, 47)
        Me.txtOwnerCoverage.Name = "txtOwnerCoverage"
        Me.txtOwnerCoverage.ReadOnly = True
        Me.txtOwnerCoverage.Size = New System.Drawing.Size(119, 23)
        Me.txtOwnerCoverage.TabIndex = 3
        Me.txtOwnerCoverage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(2, 47)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(106, 21)
        Me.RadLabel9.TabIndex = 2
        Me.RadLabel9.Text = "Policy Coverage:"
        '
        'txtSalesAmount
        '
        Me.txtSalesAmount.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtSalesAmount.Location = New System.Drawing.Point(100, 22)
        Me.txtSalesAmount.Name = "txtSalesAmount"
        Me.txtSalesAmount.ReadOnly = True
        Me.txtSalesAmount.Size = New System.Drawing.Size(119, 23)
        Me.txtSalesAmount.TabIndex = 1
        Me.txtSalesAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(6, 23)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel10.TabIndex = 0
        Me.RadLabel10.Text = "Sales Amount:"
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.rgEndorsements)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox3.HeaderText = "Endorsements"
        Me.RadGroupBox3.Location = New System.Drawing.Point(5, 188)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(742, 178)
        Me.RadGroupBox3.TabIndex = 2
        Me.RadGroupBox3.Text = "Endorsements"
        '
        'rgEndorsements
        '
        Me.rgEndorsements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rgEndorsements.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgEndorsements.Location = New System.Drawing.Point(2, 18)
        '
        'rgEndorsements
        '
        Me.rgEndorsements.MasterTemplate.AllowAddNewRow = False
        Me.rgEndorsements.MasterTemplate.AllowColumnChooser = False
        Me.rgEndorsements.MasterTemplate.AllowColumnReorder = False
        Me.rgEndorsements.MasterTemplate.AllowDeleteRow = False
        Me.rgEndorsements.MasterTemplate.AutoGenerateColumns = False
        Me.rgEndorsements.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn2.FieldName = "ENDNAME"
        GridViewTextBoxColumn2.HeaderText = "Endorsement Name"
        GridViewTextBoxColumn2.Name = "ENDNAME"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 226
        GridViewTextBoxColumn1.FieldName = "POLICYCD"
        GridViewTextBoxColumn1.HeaderText = "POLICYCD"
        GridViewTextBoxColumn1.Name = "column2"
        GridViewTextBoxColumn1.Width = 58
        GridViewDecimalColumn1.FieldName = "PREMIUMDLR"
        GridViewDecimalColumn1.HeaderText = "Premium"
        GridViewDecimalColumn1.Name = "Premium"
        GridViewDecimalColumn1.ReadOnly = True
        GridViewDecimalColumn1.Width = 125
        GridViewDecimalColumn2.FieldName = "REMITDLR"
        GridViewDecimalColumn2.HeaderText = "Remittance"
        GridViewDecimalColumn2.Name = "REMITDLR"
        GridViewDecimalColumn2.Width = 125
        GridViewDateTimeColumn1.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn1.FieldName = "EffectiveDate"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn1.FormatString = "{0:MM/dd/yyyy hh:mm:ss tt}"
        GridViewDateTimeColumn1.HeaderText = "Effective Date"
        GridViewDateTimeColumn1.Name = "column4"
        GridViewDateTimeColumn1.ReadOnly = True
        GridViewDateTimeColumn1.Width = 187
        Me.rgEndorsements.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn2, GridViewTextBoxColumn1, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDateTimeColumn1})
        Me.rgEndorsements.MasterTemplate.EnableGrouping = False
        Me.rgEndorsements.MasterTemplate.EnableSorting = False
        Me.rgEndorsements.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.rgEndorsements.Name = "rgEndorsements"
        Me.rgEndorsements.ReadOnly = True
        Me.rgEndorsements.Size = New System.Drawing.Size(738, 158)
        Me.rgEndorsements.TabIndex = 0
        '
        'btnNext
        '
        Me.btnNext.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnNext.ImageAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.btnNext.ImageList = Me.ImageList1
        Me.btnNext.Location = New System.Drawing.Point(659, 372)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(76, 24)
        Me.btnNext.TabIndex = 4
        Me.btnNext.Text = "Next"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "cancel.ico")
        Me.ImageList1.Images.SetKeyName(1, "next.ico")
        Me.ImageList1.Images.SetKeyName(2, "submit.png")
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnCancel.ImageList = Me.ImageList1
        Me.btnCancel.Location = New System.Drawing.Point(572, 372)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 24)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = " Cancel"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.RadLabelElement1, Me.CommandBarSeparator2})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 397)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(747, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 62
        '
        'uxUserLabel
        '
        Me.uxUserLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUserLabel.Name = "uxUserLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxUserLabel, False)
        Me.uxUserLabel.Text = "User:"
        Me.uxUserLabel.TextWrap = True
        Me.uxUserLabel.UseCompatibleTextRendering = False
        '
        'uxUser
        '
        Me.uxUser.Name = "uxUser"
        Me.RadStatusStrip1.SetSpring(Me.uxUser, False)
        Me.uxUser.Text = "uxUser"
        Me.uxUser.TextWrap = True
        Me.uxUser.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxDocsInCloudLabel
        '
        Me.uxDocsInCloudLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsInCloudLabel.Name = "uxDocsInCloudLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloudLabel, False)
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxDocsInCloudLabel.TextWrap = True
        Me.uxDocsInCloudLabel.UseCompatibleTextRendering = False
        '
        'uxDocsInCloud
        '
        Me.uxDocsInCloud.Name = "uxDocsInCloud"
        Me.RadStatusStrip1.SetSpring(Me.uxDocsInCloud, False)
        Me.uxDocsInCloud.Text = "uxDocsInCloud"
        Me.uxDocsInCloud.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxDocsInCloud.TextWrap = True
        Me.uxDocsInCloud.UseCompatibleTextRendering = False
        '
        'uxPartnerLoginSep
        '
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = String.Empty
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator2, False)
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'btnSubmit
        '
        Me.btnSubmit.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.btnSubmit.ImageList = Me.ImageList1
        Me.btnSubmit.Location = New System.Drawing.Point(660, 372)
        Me.btnSubmit.Name = "btnSubmit"
        Me.btnSubmit.Size = New System.Drawing.Size(80, 24)
        Me.btnSubmit.TabIndex = 63
        Me.btnSubmit.Text = "Remit"
        Me.btnSubmit.Visible = False
        '
        'JALROVIORemittance
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(747, 426)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.btnSubmit)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.uxOwnerPolicy)
        Me.Controls.Add(Me.uxLoanPolicy)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "JALROVIORemittance"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JALROVIORemittance"
        CType(Me.uxLoanPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLoanPolicy.ResumeLayout(False)
        Me.uxLoanPolicy.PerformLayout()
        CType(Me.txtLoanEffDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanRemittance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanPremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanPolicyCoverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOwnerPolicy, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOwnerPolicy.ResumeLayout(False)
        Me.uxOwnerPolicy.PerformLayout()
        CType(Me.txtOwnerEffDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerRemittance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerPremium, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOwnerCoverage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        CType(Me.rgEndorsements.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgEndorsements, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents uxLoanPolicy As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtLoanRemittance As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLoanPremium As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLoanPolicyCoverage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtLoanAmount As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerPolicy As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtOwnerRemittance As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOwnerPremium As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOwnerCoverage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSalesAmount As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents rgEndorsements As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnNext As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtLoanEffDateTime As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtOwnerEffDate As Telerik.WinControls.UI.RadTextBox
End Class
