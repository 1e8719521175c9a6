<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JALROVIOSecondParty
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
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn2 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewCheckBoxColumn3 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRole = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLicensestate = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.btnSearch = New Telerik.WinControls.UI.RadButton()
        Me.uxOffName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOffzip = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOffCounty = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOffCity = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOffState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSecondPartyOffice = New Telerik.WinControls.UI.RadGridView()
        Me.btnClose = New Telerik.WinControls.UI.RadButton()
        Me.pnlSecondParty = New Telerik.WinControls.UI.RadPanel()
        Me.pnlAttorney = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.btnAttySearch = New Telerik.WinControls.UI.RadButton()
        Me.uxAttyName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAttyCity = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAttyState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAttorneys = New Telerik.WinControls.UI.RadGridView()
        Me.pnlClosingAttorney = New Telerik.WinControls.UI.RadPanel()
        Me.btnCancelAddContact = New Telerik.WinControls.UI.RadButton()
        Me.btnAddContact = New Telerik.WinControls.UI.RadButton()
        Me.rgContactPoint = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFax = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.rgAddressInfo = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtZip = New Telerik.WinControls.UI.RadTextBox()
        Me.txtCity = New Telerik.WinControls.UI.RadTextBox()
        Me.rdState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAdd2 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAdd1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.txtMiddleName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPartyName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.rbLegalEntity = New Telerik.WinControls.UI.RadRadioButton()
        Me.rbIndividual = New Telerik.WinControls.UI.RadRadioButton()
        Me.pnlFidelityAttorney = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnFidelityClearFilter = New Telerik.WinControls.UI.RadButton()
        Me.txtFidelityCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFidelityUWCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFidelityState = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnFidelityAttySearch = New Telerik.WinControls.UI.RadButton()
        Me.txtFidelityDBA = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFidelityName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFidelityApprovedAttorney = New Telerik.WinControls.UI.RadGridView()
        Me.pnlFidelityFormFields = New Telerik.WinControls.UI.RadPanel()
        Me.ddlFidelityFormFieldsLendClause = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.btnFidelityFormFieldsCancel = New Telerik.WinControls.UI.RadButton()
        Me.btnFidelityFormFieldsSubmit = New Telerik.WinControls.UI.RadButton()
        Me.rgFidelityFormFields = New Telerik.WinControls.UI.RadGridView()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRole, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLicensestate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffzip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffCounty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSecondPartyOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSecondPartyOffice.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSecondParty, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSecondParty.SuspendLayout()
        CType(Me.pnlAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAttorney.SuspendLayout()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.btnAttySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttyCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttorneys, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttorneys.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlClosingAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlClosingAttorney.SuspendLayout()
        CType(Me.btnCancelAddContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgContactPoint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgContactPoint.SuspendLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgAddressInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgAddressInfo.SuspendLayout()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rdState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbLegalEntity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbIndividual, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFidelityAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFidelityAttorney.SuspendLayout()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.btnFidelityClearFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFidelityCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFidelityUWCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFidelityState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFidelityAttySearch, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFidelityDBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFidelityName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFidelityApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFidelityApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFidelityFormFields, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFidelityFormFields.SuspendLayout()
        CType(Me.ddlFidelityFormFieldsLendClause, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFidelityFormFieldsCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFidelityFormFieldsSubmit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgFidelityFormFields, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgFidelityFormFields.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(22, 13)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(39, 20)
        Me.RadLabel1.TabIndex = 0
        Me.RadLabel1.Text = "<html>Role:<color=Red>*</html>"
        '
        'uxRole
        '
        Me.uxRole.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxRole.Location = New System.Drawing.Point(68, 16)
        Me.uxRole.Name = "uxRole"
        Me.uxRole.Size = New System.Drawing.Size(125, 20)
        Me.uxRole.TabIndex = 1
        '
        'uxLicensestate
        '
        Me.uxLicensestate.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLicensestate.Location = New System.Drawing.Point(317, 16)
        Me.uxLicensestate.Name = "uxLicensestate"
        Me.uxLicensestate.Size = New System.Drawing.Size(125, 20)
        Me.uxLicensestate.TabIndex = 3
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(222, 16)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(89, 21)
        Me.RadLabel2.TabIndex = 2
        Me.RadLabel2.Text = "License State:"
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.btnSearch)
        Me.RadPanel1.Controls.Add(Me.uxOffName)
        Me.RadPanel1.Controls.Add(Me.uxOffzip)
        Me.RadPanel1.Controls.Add(Me.uxOffCounty)
        Me.RadPanel1.Controls.Add(Me.uxOffCity)
        Me.RadPanel1.Controls.Add(Me.uxOffState)
        Me.RadPanel1.Controls.Add(Me.RadLabel8)
        Me.RadPanel1.Controls.Add(Me.RadLabel7)
        Me.RadPanel1.Controls.Add(Me.RadLabel6)
        Me.RadPanel1.Controls.Add(Me.RadLabel5)
        Me.RadPanel1.Controls.Add(Me.RadLabel4)
        Me.RadPanel1.Controls.Add(Me.RadLabel3)
        Me.RadPanel1.Controls.Add(Me.uxRole)
        Me.RadPanel1.Controls.Add(Me.uxLicensestate)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Location = New System.Drawing.Point(3, 3)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(669, 170)
        Me.RadPanel1.TabIndex = 4
        '
        'btnSearch
        '
        Me.btnSearch.Location = New System.Drawing.Point(55, 139)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(110, 24)
        Me.btnSearch.TabIndex = 15
        Me.btnSearch.Text = "Search"
        '
        'uxOffName
        '
        Me.uxOffName.Location = New System.Drawing.Point(68, 80)
        Me.uxOffName.Name = "uxOffName"
        Me.uxOffName.Size = New System.Drawing.Size(321, 20)
        Me.uxOffName.TabIndex = 14
        '
        'uxOffzip
        '
        Me.uxOffzip.Location = New System.Drawing.Point(531, 108)
        Me.uxOffzip.Name = "uxOffzip"
        Me.uxOffzip.Size = New System.Drawing.Size(73, 20)
        Me.uxOffzip.TabIndex = 13
        '
        'uxOffCounty
        '
        Me.uxOffCounty.Location = New System.Drawing.Point(365, 111)
        Me.uxOffCounty.Name = "uxOffCounty"
        Me.uxOffCounty.Size = New System.Drawing.Size(125, 20)
        Me.uxOffCounty.TabIndex = 12
        '
        'uxOffCity
        '
        Me.uxOffCity.Location = New System.Drawing.Point(68, 110)
        Me.uxOffCity.Name = "uxOffCity"
        Me.uxOffCity.Size = New System.Drawing.Size(125, 20)
        Me.uxOffCity.TabIndex = 11
        '
        'uxOffState
        '
        Me.uxOffState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOffState.Location = New System.Drawing.Point(236, 112)
        Me.uxOffState.Name = "uxOffState"
        Me.uxOffState.Size = New System.Drawing.Size(66, 20)
        Me.uxOffState.TabIndex = 10
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(496, 110)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel8.TabIndex = 9
        Me.RadLabel8.Text = "Zip:"
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(313, 110)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(53, 21)
        Me.RadLabel7.TabIndex = 8
        Me.RadLabel7.Text = "County:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(197, 110)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel6.TabIndex = 7
        Me.RadLabel6.Text = "State:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(34, 110)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel5.TabIndex = 6
        Me.RadLabel5.Text = "City:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(22, 80)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel4.TabIndex = 5
        Me.RadLabel4.Text = "Name:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel3.Location = New System.Drawing.Point(22, 50)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(152, 25)
        Me.RadLabel3.TabIndex = 4
        Me.RadLabel3.Text = "Office Information"
        '
        'uxSecondPartyOffice
        '
        Me.uxSecondPartyOffice.Location = New System.Drawing.Point(3, 179)
        '
        'uxSecondPartyOffice
        '
        Me.uxSecondPartyOffice.MasterTemplate.AllowAddNewRow = False
        Me.uxSecondPartyOffice.MasterTemplate.AllowDeleteRow = False
        Me.uxSecondPartyOffice.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn1.HeaderText = ""
        GridViewCheckBoxColumn1.Name = "column1"
        GridViewCheckBoxColumn1.Width = 27
        GridViewTextBoxColumn1.FieldName = "PartyName"
        GridViewTextBoxColumn1.HeaderText = "Office Name"
        GridViewTextBoxColumn1.Name = "PartyName"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "AddressLineText"
        GridViewTextBoxColumn2.HeaderText = "Address"
        GridViewTextBoxColumn2.Name = "AddressLineText"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn2.Width = 127
        GridViewTextBoxColumn3.FieldName = "CountyName"
        GridViewTextBoxColumn3.HeaderText = "County"
        GridViewTextBoxColumn3.Name = "CountyName"
        GridViewTextBoxColumn3.ReadOnly = True
        GridViewTextBoxColumn3.Width = 71
        GridViewTextBoxColumn4.FieldName = "CityName"
        GridViewTextBoxColumn4.HeaderText = "City"
        GridViewTextBoxColumn4.Name = "CityName"
        GridViewTextBoxColumn4.ReadOnly = True
        GridViewTextBoxColumn4.Width = 82
        GridViewTextBoxColumn5.FieldName = "StateCode"
        GridViewTextBoxColumn5.HeaderText = "Office State"
        GridViewTextBoxColumn5.Name = "StateCode"
        GridViewTextBoxColumn5.ReadOnly = True
        GridViewTextBoxColumn5.Width = 71
        GridViewTextBoxColumn6.FieldName = "LicenseState"
        GridViewTextBoxColumn6.HeaderText = "License State"
        GridViewTextBoxColumn6.Name = "LicenseState"
        GridViewTextBoxColumn6.ReadOnly = True
        GridViewTextBoxColumn6.Width = 74
        GridViewTextBoxColumn7.FieldName = "PostalCode"
        GridViewTextBoxColumn7.HeaderText = "Zip"
        GridViewTextBoxColumn7.Name = "PostalCode"
        GridViewTextBoxColumn7.ReadOnly = True
        GridViewTextBoxColumn7.Width = 53
        Me.uxSecondPartyOffice.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7})
        Me.uxSecondPartyOffice.MasterTemplate.EnableGrouping = False
        Me.uxSecondPartyOffice.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxSecondPartyOffice.Name = "uxSecondPartyOffice"
        Me.uxSecondPartyOffice.Size = New System.Drawing.Size(669, 283)
        Me.uxSecondPartyOffice.TabIndex = 5
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(563, 488)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(110, 24)
        Me.btnClose.TabIndex = 16
        Me.btnClose.Text = "Close"
        '
        'pnlSecondParty
        '
        Me.pnlSecondParty.Controls.Add(Me.RadPanel1)
        Me.pnlSecondParty.Controls.Add(Me.uxSecondPartyOffice)
        Me.pnlSecondParty.Location = New System.Drawing.Point(1, 12)
        Me.pnlSecondParty.Name = "pnlSecondParty"
        Me.pnlSecondParty.Size = New System.Drawing.Size(674, 470)
        Me.pnlSecondParty.TabIndex = 1
        '
        'pnlAttorney
        '
        Me.pnlAttorney.Controls.Add(Me.RadPanel3)
        Me.pnlAttorney.Controls.Add(Me.uxAttorneys)
        Me.pnlAttorney.Location = New System.Drawing.Point(4, 5)
        Me.pnlAttorney.Name = "pnlAttorney"
        Me.pnlAttorney.Size = New System.Drawing.Size(674, 474)
        Me.pnlAttorney.TabIndex = 6
        '
        'RadPanel3
        '
        Me.RadPanel3.Controls.Add(Me.btnAttySearch)
        Me.RadPanel3.Controls.Add(Me.uxAttyName)
        Me.RadPanel3.Controls.Add(Me.uxAttyCity)
        Me.RadPanel3.Controls.Add(Me.uxAttyState)
        Me.RadPanel3.Controls.Add(Me.RadLabel11)
        Me.RadPanel3.Controls.Add(Me.RadLabel12)
        Me.RadPanel3.Controls.Add(Me.RadLabel13)
        Me.RadPanel3.Location = New System.Drawing.Point(-2, 4)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(669, 170)
        Me.RadPanel3.TabIndex = 4
        '
        'btnAttySearch
        '
        Me.btnAttySearch.Location = New System.Drawing.Point(193, 116)
        Me.btnAttySearch.Name = "btnAttySearch"
        Me.btnAttySearch.Size = New System.Drawing.Size(110, 24)
        Me.btnAttySearch.TabIndex = 15
        Me.btnAttySearch.Text = "Search"
        '
        'uxAttyName
        '
        Me.uxAttyName.Location = New System.Drawing.Point(157, 15)
        Me.uxAttyName.Name = "uxAttyName"
        Me.uxAttyName.Size = New System.Drawing.Size(321, 20)
        Me.uxAttyName.TabIndex = 14
        '
        'uxAttyCity
        '
        Me.uxAttyCity.Location = New System.Drawing.Point(158, 46)
        Me.uxAttyCity.Name = "uxAttyCity"
        Me.uxAttyCity.Size = New System.Drawing.Size(125, 20)
        Me.uxAttyCity.TabIndex = 11
        '
        'uxAttyState
        '
        Me.uxAttyState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxAttyState.Location = New System.Drawing.Point(159, 75)
        Me.uxAttyState.Name = "uxAttyState"
        Me.uxAttyState.Size = New System.Drawing.Size(66, 20)
        Me.uxAttyState.TabIndex = 10
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(61, 74)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(97, 21)
        Me.RadLabel11.TabIndex = 7
        Me.RadLabel11.Text = "Attorney State:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel12.Location = New System.Drawing.Point(68, 46)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(89, 21)
        Me.RadLabel12.TabIndex = 6
        Me.RadLabel12.Text = "Attorney City:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(51, 14)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(103, 21)
        Me.RadLabel13.TabIndex = 5
        Me.RadLabel13.Text = "Attorney Name:"
        '
        'uxAttorneys
        '
        Me.uxAttorneys.Location = New System.Drawing.Point(-1, 179)
        '
        'uxAttorneys
        '
        Me.uxAttorneys.MasterTemplate.AllowAddNewRow = False
        Me.uxAttorneys.MasterTemplate.AllowDeleteRow = False
        Me.uxAttorneys.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn2.HeaderText = ""
        GridViewCheckBoxColumn2.Name = "column1"
        GridViewCheckBoxColumn2.Width = 35
        GridViewTextBoxColumn8.FieldName = "PartyName"
        GridViewTextBoxColumn8.HeaderText = "Party Name"
        GridViewTextBoxColumn8.Name = "PartyName"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 192
        GridViewTextBoxColumn9.FieldName = "AddressLineText"
        GridViewTextBoxColumn9.HeaderText = "Address"
        GridViewTextBoxColumn9.Name = "AddressLineText"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 163
        GridViewTextBoxColumn10.FieldName = "CityName"
        GridViewTextBoxColumn10.HeaderText = "City"
        GridViewTextBoxColumn10.Name = "CityName"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 105
        GridViewTextBoxColumn11.FieldName = "StateCode"
        GridViewTextBoxColumn11.HeaderText = "State"
        GridViewTextBoxColumn11.Name = "StateCode"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 91
        GridViewTextBoxColumn12.FieldName = "PostalCode"
        GridViewTextBoxColumn12.HeaderText = "Zip"
        GridViewTextBoxColumn12.Name = "PostalCode"
        GridViewTextBoxColumn12.ReadOnly = True
        GridViewTextBoxColumn12.Width = 67
        Me.uxAttorneys.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn2, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12})
        Me.uxAttorneys.MasterTemplate.EnableGrouping = False
        Me.uxAttorneys.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttorneys.Name = "uxAttorneys"
        Me.uxAttorneys.Size = New System.Drawing.Size(669, 283)
        Me.uxAttorneys.TabIndex = 5
        '
        'pnlClosingAttorney
        '
        Me.pnlClosingAttorney.Controls.Add(Me.btnCancelAddContact)
        Me.pnlClosingAttorney.Controls.Add(Me.btnAddContact)
        Me.pnlClosingAttorney.Controls.Add(Me.rgContactPoint)
        Me.pnlClosingAttorney.Controls.Add(Me.rgAddressInfo)
        Me.pnlClosingAttorney.Controls.Add(Me.RadGroupBox1)
        Me.pnlClosingAttorney.Location = New System.Drawing.Point(4, 1)
        Me.pnlClosingAttorney.Name = "pnlClosingAttorney"
        Me.pnlClosingAttorney.Size = New System.Drawing.Size(576, 384)
        Me.pnlClosingAttorney.TabIndex = 17
        '
        'btnCancelAddContact
        '
        Me.btnCancelAddContact.Location = New System.Drawing.Point(496, 340)
        Me.btnCancelAddContact.Name = "btnCancelAddContact"
        Me.btnCancelAddContact.Size = New System.Drawing.Size(70, 24)
        Me.btnCancelAddContact.TabIndex = 36
        Me.btnCancelAddContact.Text = "Cancel"
        '
        'btnAddContact
        '
        Me.btnAddContact.Location = New System.Drawing.Point(420, 340)
        Me.btnAddContact.Name = "btnAddContact"
        Me.btnAddContact.Size = New System.Drawing.Size(70, 24)
        Me.btnAddContact.TabIndex = 35
        Me.btnAddContact.Text = "Add"
        '
        'rgContactPoint
        '
        Me.rgContactPoint.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgContactPoint.Controls.Add(Me.txtEmail)
        Me.rgContactPoint.Controls.Add(Me.RadLabel29)
        Me.rgContactPoint.Controls.Add(Me.txtFax)
        Me.rgContactPoint.Controls.Add(Me.RadLabel30)
        Me.rgContactPoint.Controls.Add(Me.txtPhone)
        Me.rgContactPoint.Controls.Add(Me.RadLabel31)
        Me.rgContactPoint.HeaderText = "Contact Point Info"
        Me.rgContactPoint.Location = New System.Drawing.Point(8, 240)
        Me.rgContactPoint.Name = "rgContactPoint"
        Me.rgContactPoint.Size = New System.Drawing.Size(558, 94)
        Me.rgContactPoint.TabIndex = 34
        Me.rgContactPoint.Text = "Contact Point Info"
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(55, 54)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(175, 20)
        Me.txtEmail.TabIndex = 39
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel29.Location = New System.Drawing.Point(14, 54)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(42, 21)
        Me.RadLabel29.TabIndex = 35
        Me.RadLabel29.Text = "Email:"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(227, 23)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(129, 20)
        Me.txtFax.TabIndex = 34
        '
        'RadLabel30
        '
        Me.RadLabel30.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel30.Location = New System.Drawing.Point(194, 22)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(30, 21)
        Me.RadLabel30.TabIndex = 33
        Me.RadLabel30.Text = "Fax:"
        '
        'txtPhone
        '
        Me.txtPhone.Location = New System.Drawing.Point(60, 22)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.Size = New System.Drawing.Size(113, 20)
        Me.txtPhone.TabIndex = 32
        '
        'RadLabel31
        '
        Me.RadLabel31.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel31.Location = New System.Drawing.Point(12, 21)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(48, 21)
        Me.RadLabel31.TabIndex = 31
        Me.RadLabel31.Text = "Phone:"
        '
        'rgAddressInfo
        '
        Me.rgAddressInfo.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgAddressInfo.Controls.Add(Me.txtZip)
        Me.rgAddressInfo.Controls.Add(Me.txtCity)
        Me.rgAddressInfo.Controls.Add(Me.rdState)
        Me.rgAddressInfo.Controls.Add(Me.RadLabel24)
        Me.rgAddressInfo.Controls.Add(Me.RadLabel25)
        Me.rgAddressInfo.Controls.Add(Me.RadLabel26)
        Me.rgAddressInfo.Controls.Add(Me.txtAdd2)
        Me.rgAddressInfo.Controls.Add(Me.RadLabel23)
        Me.rgAddressInfo.Controls.Add(Me.txtAdd1)
        Me.rgAddressInfo.Controls.Add(Me.RadLabel22)
        Me.rgAddressInfo.HeaderText = "Address Info"
        Me.rgAddressInfo.Location = New System.Drawing.Point(8, 129)
        Me.rgAddressInfo.Name = "rgAddressInfo"
        Me.rgAddressInfo.Size = New System.Drawing.Size(558, 97)
        Me.rgAddressInfo.TabIndex = 33
        Me.rgAddressInfo.Text = "Address Info"
        '
        'txtZip
        '
        Me.txtZip.Location = New System.Drawing.Point(340, 60)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(73, 20)
        Me.txtZip.TabIndex = 40
        '
        'txtCity
        '
        Me.txtCity.Location = New System.Drawing.Point(48, 58)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(125, 20)
        Me.txtCity.TabIndex = 39
        '
        'rdState
        '
        Me.rdState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.rdState.Location = New System.Drawing.Point(216, 60)
        Me.rdState.Name = "rdState"
        Me.rdState.Size = New System.Drawing.Size(66, 20)
        Me.rdState.TabIndex = 38
        '
        'RadLabel24
        '
        Me.RadLabel24.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel24.Location = New System.Drawing.Point(305, 60)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel24.TabIndex = 37
        Me.RadLabel24.Text = "Zip:"
        '
        'RadLabel25
        '
        Me.RadLabel25.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel25.Location = New System.Drawing.Point(177, 58)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel25.TabIndex = 36
        Me.RadLabel25.Text = "State:"
        '
        'RadLabel26
        '
        Me.RadLabel26.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel26.Location = New System.Drawing.Point(14, 58)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel26.TabIndex = 35
        Me.RadLabel26.Text = "City:"
        '
        'txtAdd2
        '
        Me.txtAdd2.Location = New System.Drawing.Point(424, 25)
        Me.txtAdd2.Name = "txtAdd2"
        Me.txtAdd2.Size = New System.Drawing.Size(129, 20)
        Me.txtAdd2.TabIndex = 34
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel23.Location = New System.Drawing.Point(325, 23)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(98, 21)
        Me.RadLabel23.TabIndex = 33
        Me.RadLabel23.Text = "Address Line 2:"
        '
        'txtAdd1
        '
        Me.txtAdd1.Location = New System.Drawing.Point(111, 23)
        Me.txtAdd1.Name = "txtAdd1"
        Me.txtAdd1.Size = New System.Drawing.Size(208, 20)
        Me.txtAdd1.TabIndex = 32
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel22.Location = New System.Drawing.Point(12, 21)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(98, 21)
        Me.RadLabel22.TabIndex = 31
        Me.RadLabel22.Text = "Address Line 1:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.txtLastName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox1.Controls.Add(Me.txtMiddleName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox1.Controls.Add(Me.txtFirstName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox1.Controls.Add(Me.txtPartyName)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox1.Controls.Add(Me.rbLegalEntity)
        Me.RadGroupBox1.Controls.Add(Me.rbIndividual)
        Me.RadGroupBox1.HeaderText = "Contact Point Name"
        Me.RadGroupBox1.Location = New System.Drawing.Point(8, 10)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(558, 108)
        Me.RadGroupBox1.TabIndex = 32
        Me.RadGroupBox1.Text = "Contact Point Name"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(452, 58)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(99, 20)
        Me.txtLastName.TabIndex = 38
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel21.Location = New System.Drawing.Point(374, 57)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(74, 21)
        Me.RadLabel21.TabIndex = 37
        Me.RadLabel21.Text = "Last Name:"
        '
        'txtMiddleName
        '
        Me.txtMiddleName.Location = New System.Drawing.Point(279, 58)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(89, 20)
        Me.txtMiddleName.TabIndex = 36
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel20.Location = New System.Drawing.Point(191, 57)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(92, 21)
        Me.RadLabel20.TabIndex = 35
        Me.RadLabel20.Text = "Middle Name:"
        '
        'txtFirstName
        '
        Me.txtFirstName.Location = New System.Drawing.Point(86, 58)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(99, 20)
        Me.txtFirstName.TabIndex = 34
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel19.Location = New System.Drawing.Point(8, 57)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(75, 21)
        Me.RadLabel19.TabIndex = 33
        Me.RadLabel19.Text = "First Name:"
        '
        'txtPartyName
        '
        Me.txtPartyName.Location = New System.Drawing.Point(274, 19)
        Me.txtPartyName.Name = "txtPartyName"
        Me.txtPartyName.Size = New System.Drawing.Size(244, 20)
        Me.txtPartyName.TabIndex = 32
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel18.Location = New System.Drawing.Point(193, 18)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(81, 21)
        Me.RadLabel18.TabIndex = 31
        Me.RadLabel18.Text = "Party Name:"
        '
        'rbLegalEntity
        '
        Me.rbLegalEntity.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbLegalEntity.Location = New System.Drawing.Point(92, 18)
        Me.rbLegalEntity.Name = "rbLegalEntity"
        Me.rbLegalEntity.Size = New System.Drawing.Size(91, 21)
        Me.rbLegalEntity.TabIndex = 1
        Me.rbLegalEntity.Text = "Legal Entity"
        '
        'rbIndividual
        '
        Me.rbIndividual.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rbIndividual.Location = New System.Drawing.Point(12, 18)
        Me.rbIndividual.Name = "rbIndividual"
        Me.rbIndividual.Size = New System.Drawing.Size(80, 21)
        Me.rbIndividual.TabIndex = 0
        Me.rbIndividual.Text = "Individual"
        '
        'pnlFidelityAttorney
        '
        Me.pnlFidelityAttorney.Controls.Add(Me.RadGroupBox2)
        Me.pnlFidelityAttorney.Controls.Add(Me.uxFidelityApprovedAttorney)
        Me.pnlFidelityAttorney.Location = New System.Drawing.Point(4, 8)
        Me.pnlFidelityAttorney.Name = "pnlFidelityAttorney"
        Me.pnlFidelityAttorney.Size = New System.Drawing.Size(677, 477)
        Me.pnlFidelityAttorney.TabIndex = 1
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.btnFidelityClearFilter)
        Me.RadGroupBox2.Controls.Add(Me.txtFidelityCity)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox2.Controls.Add(Me.txtFidelityUWCode)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxFidelityState)
        Me.RadGroupBox2.Controls.Add(Me.btnFidelityAttySearch)
        Me.RadGroupBox2.Controls.Add(Me.txtFidelityDBA)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.txtFidelityName)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.HeaderText = "Filter Options"
        Me.RadGroupBox2.Location = New System.Drawing.Point(9, 15)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(636, 117)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Filter Options"
        '
        'btnFidelityClearFilter
        '
        Me.btnFidelityClearFilter.Location = New System.Drawing.Point(358, 88)
        Me.btnFidelityClearFilter.Name = "btnFidelityClearFilter"
        Me.btnFidelityClearFilter.Size = New System.Drawing.Size(89, 24)
        Me.btnFidelityClearFilter.TabIndex = 22
        Me.btnFidelityClearFilter.Text = "Clear Filters"
        '
        'txtFidelityCity
        '
        Me.txtFidelityCity.Location = New System.Drawing.Point(358, 19)
        Me.txtFidelityCity.Name = "txtFidelityCity"
        Me.txtFidelityCity.Size = New System.Drawing.Size(162, 20)
        Me.txtFidelityCity.TabIndex = 21
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel16.Location = New System.Drawing.Point(264, 17)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(88, 21)
        Me.RadLabel16.TabIndex = 20
        Me.RadLabel16.Text = "Location City:"
        '
        'txtFidelityUWCode
        '
        Me.txtFidelityUWCode.Location = New System.Drawing.Point(122, 75)
        Me.txtFidelityUWCode.Name = "txtFidelityUWCode"
        Me.txtFidelityUWCode.Size = New System.Drawing.Size(107, 20)
        Me.txtFidelityUWCode.TabIndex = 19
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(259, 46)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(96, 21)
        Me.RadLabel14.TabIndex = 19
        Me.RadLabel14.Text = "Location State:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel15.Location = New System.Drawing.Point(6, 75)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(117, 21)
        Me.RadLabel15.TabIndex = 18
        Me.RadLabel15.Text = "Underwriter Code:"
        '
        'uxFidelityState
        '
        Me.uxFidelityState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxFidelityState.Location = New System.Drawing.Point(358, 46)
        Me.uxFidelityState.Name = "uxFidelityState"
        Me.uxFidelityState.Size = New System.Drawing.Size(64, 20)
        Me.uxFidelityState.TabIndex = 18
        '
        'btnFidelityAttySearch
        '
        Me.btnFidelityAttySearch.Location = New System.Drawing.Point(273, 88)
        Me.btnFidelityAttySearch.Name = "btnFidelityAttySearch"
        Me.btnFidelityAttySearch.Size = New System.Drawing.Size(77, 24)
        Me.btnFidelityAttySearch.TabIndex = 17
        Me.btnFidelityAttySearch.Text = "Search"
        '
        'txtFidelityDBA
        '
        Me.txtFidelityDBA.Location = New System.Drawing.Point(65, 51)
        Me.txtFidelityDBA.Name = "txtFidelityDBA"
        Me.txtFidelityDBA.Size = New System.Drawing.Size(164, 20)
        Me.txtFidelityDBA.TabIndex = 3
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(25, 53)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(36, 21)
        Me.RadLabel10.TabIndex = 2
        Me.RadLabel10.Text = "DBA:"
        '
        'txtFidelityName
        '
        Me.txtFidelityName.Location = New System.Drawing.Point(67, 25)
        Me.txtFidelityName.Name = "txtFidelityName"
        Me.txtFidelityName.Size = New System.Drawing.Size(162, 20)
        Me.txtFidelityName.TabIndex = 1
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(17, 25)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel9.TabIndex = 0
        Me.RadLabel9.Text = "Name:"
        '
        'uxFidelityApprovedAttorney
        '
        Me.uxFidelityApprovedAttorney.Location = New System.Drawing.Point(2, 141)
        '
        'uxFidelityApprovedAttorney
        '
        Me.uxFidelityApprovedAttorney.MasterTemplate.AllowAddNewRow = False
        Me.uxFidelityApprovedAttorney.MasterTemplate.AllowDeleteRow = False
        Me.uxFidelityApprovedAttorney.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewCheckBoxColumn3.HeaderText = ""
        GridViewCheckBoxColumn3.Name = "column1"
        GridViewCheckBoxColumn3.Width = 31
        GridViewTextBoxColumn13.FieldName = "customerBusinessName"
        GridViewTextBoxColumn13.HeaderText = "Name"
        GridViewTextBoxColumn13.Name = "customerBusinessName"
        GridViewTextBoxColumn13.Width = 178
        GridViewTextBoxColumn14.FieldName = "dbaName"
        GridViewTextBoxColumn14.HeaderText = "DBA Name"
        GridViewTextBoxColumn14.Name = "dbaName"
        GridViewTextBoxColumn14.Width = 177
        GridViewTextBoxColumn15.FieldName = "underwriterCode"
        GridViewTextBoxColumn15.HeaderText = "UW Code"
        GridViewTextBoxColumn15.Name = "underwriterCode"
        GridViewTextBoxColumn15.Width = 61
        GridViewTextBoxColumn16.HeaderText = "City"
        GridViewTextBoxColumn16.Name = "locationCity"
        GridViewTextBoxColumn16.Width = 84
        GridViewTextBoxColumn17.FieldName = "locationStateCode"
        GridViewTextBoxColumn17.HeaderText = "State"
        GridViewTextBoxColumn17.Name = "locationStateCode"
        GridViewTextBoxColumn17.Width = 45
        GridViewTextBoxColumn18.FieldName = "customerStatus"
        GridViewTextBoxColumn18.HeaderText = "Status"
        GridViewTextBoxColumn18.Name = "customerStatus"
        GridViewTextBoxColumn18.Width = 72
        Me.uxFidelityApprovedAttorney.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn3, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewTextBoxColumn15, GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18})
        Me.uxFidelityApprovedAttorney.MasterTemplate.EnableFiltering = True
        Me.uxFidelityApprovedAttorney.MasterTemplate.EnableGrouping = False
        Me.uxFidelityApprovedAttorney.MasterTemplate.ShowFilteringRow = False
        Me.uxFidelityApprovedAttorney.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxFidelityApprovedAttorney.Name = "uxFidelityApprovedAttorney"
        Me.uxFidelityApprovedAttorney.Size = New System.Drawing.Size(663, 333)
        Me.uxFidelityApprovedAttorney.TabIndex = 0
        '
        'pnlFidelityFormFields
        '
        Me.pnlFidelityFormFields.Controls.Add(Me.ddlFidelityFormFieldsLendClause)
        Me.pnlFidelityFormFields.Controls.Add(Me.RadLabel17)
        Me.pnlFidelityFormFields.Controls.Add(Me.btnFidelityFormFieldsCancel)
        Me.pnlFidelityFormFields.Controls.Add(Me.btnFidelityFormFieldsSubmit)
        Me.pnlFidelityFormFields.Controls.Add(Me.rgFidelityFormFields)
        Me.pnlFidelityFormFields.Location = New System.Drawing.Point(1, 4)
        Me.pnlFidelityFormFields.Name = "pnlFidelityFormFields"
        Me.pnlFidelityFormFields.Size = New System.Drawing.Size(682, 508)
        Me.pnlFidelityFormFields.TabIndex = 23
        '
        'ddlFidelityFormFieldsLendClause
        '
        Me.ddlFidelityFormFieldsLendClause.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.ddlFidelityFormFieldsLendClause.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ddlFidelityFormFieldsLendClause.Location = New System.Drawing.Point(109, 22)
        Me.ddlFidelityFormFieldsLendClause.Name = "ddlFidelityFormFieldsLendClause"
        Me.ddlFidelityFormFieldsLendClause.Size = New System.Drawing.Size(556, 21)
        Me.ddlFidelityFormFieldsLendClause.TabIndex = 5
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(17, 20)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(95, 21)
        Me.RadLabel17.TabIndex = 4
        Me.RadLabel17.Text = "Lender Clause:"
        '
        'btnFidelityFormFieldsCancel
        '
        Me.btnFidelityFormFieldsCancel.Location = New System.Drawing.Point(583, 469)
        Me.btnFidelityFormFieldsCancel.Name = "btnFidelityFormFieldsCancel"
        Me.btnFidelityFormFieldsCancel.Size = New System.Drawing.Size(82, 24)
        Me.btnFidelityFormFieldsCancel.TabIndex = 3
        Me.btnFidelityFormFieldsCancel.Text = "Cancel"
        '
        'btnFidelityFormFieldsSubmit
        '
        Me.btnFidelityFormFieldsSubmit.Location = New System.Drawing.Point(497, 469)
        Me.btnFidelityFormFieldsSubmit.Name = "btnFidelityFormFieldsSubmit"
        Me.btnFidelityFormFieldsSubmit.Size = New System.Drawing.Size(82, 24)
        Me.btnFidelityFormFieldsSubmit.TabIndex = 2
        Me.btnFidelityFormFieldsSubmit.Text = "Submit"
        '
        'rgFidelityFormFields
        '
        Me.rgFidelityFormFields.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.rgFidelityFormFields.Location = New System.Drawing.Point(6, 54)
        '
        'rgFidelityFormFields
        '
        Me.rgFidelityFormFields.MasterTemplate.AllowAddNewRow = False
        Me.rgFidelityFormFields.MasterTemplate.AllowDeleteRow = False
        Me.rgFidelityFormFields.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn19.DisableHTMLRendering = False
        GridViewTextBoxColumn19.FieldName = "requiredstr"
        GridViewTextBoxColumn19.HeaderText = "Required"
        GridViewTextBoxColumn19.Name = "column1"
        GridViewTextBoxColumn19.ReadOnly = True
        GridViewTextBoxColumn19.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn19.Width = 64
        GridViewTextBoxColumn20.FieldName = "MergeFieldName"
        GridViewTextBoxColumn20.HeaderText = "Name"
        GridViewTextBoxColumn20.Name = "MergeFieldName"
        GridViewTextBoxColumn20.ReadOnly = True
        GridViewTextBoxColumn20.Width = 384
        GridViewTextBoxColumn21.FieldName = "DefaultValue"
        GridViewTextBoxColumn21.HeaderText = "Value"
        GridViewTextBoxColumn21.Name = "DefaultValue"
        GridViewTextBoxColumn21.Width = 143
        GridViewCommandColumn1.DefaultText = "Edit"
        GridViewCommandColumn1.FieldName = "Edit"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "Edit"
        GridViewCommandColumn1.UseDefaultText = True
        Me.rgFidelityFormFields.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewCommandColumn1})
        Me.rgFidelityFormFields.MasterTemplate.EnableGrouping = False
        Me.rgFidelityFormFields.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.rgFidelityFormFields.Name = "rgFidelityFormFields"
        Me.rgFidelityFormFields.Size = New System.Drawing.Size(659, 406)
        Me.rgFidelityFormFields.TabIndex = 1
        '
        'JALROVIOSecondParty
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(685, 522)
        Me.Controls.Add(Me.pnlAttorney)
        Me.Controls.Add(Me.pnlSecondParty)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.pnlClosingAttorney)
        Me.Controls.Add(Me.pnlFidelityFormFields)
        Me.Controls.Add(Me.pnlFidelityAttorney)
        Me.Name = "JALROVIOSecondParty"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JALROVIOSecondParty"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRole, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLicensestate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.btnSearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffzip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffCounty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSecondPartyOffice.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSecondPartyOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSecondParty, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSecondParty.ResumeLayout(False)
        CType(Me.pnlAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAttorney.ResumeLayout(False)
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        Me.RadPanel3.PerformLayout()
        CType(Me.btnAttySearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttyCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttorneys.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttorneys, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlClosingAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlClosingAttorney.ResumeLayout(False)
        CType(Me.btnCancelAddContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgContactPoint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgContactPoint.ResumeLayout(False)
        Me.rgContactPoint.PerformLayout()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgAddressInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgAddressInfo.ResumeLayout(False)
        Me.rgAddressInfo.PerformLayout()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rdState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPartyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbLegalEntity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbIndividual, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFidelityAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFidelityAttorney.ResumeLayout(False)
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.btnFidelityClearFilter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFidelityCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFidelityUWCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFidelityState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFidelityAttySearch, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFidelityDBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFidelityName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFidelityApprovedAttorney.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFidelityApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFidelityFormFields, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFidelityFormFields.ResumeLayout(False)
        Me.pnlFidelityFormFields.PerformLayout()
        CType(Me.ddlFidelityFormFieldsLendClause, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFidelityFormFieldsCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFidelityFormFieldsSubmit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgFidelityFormFields.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgFidelityFormFields, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRole As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLicensestate As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOffName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOffzip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOffCounty As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOffCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOffState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSecondPartyOffice As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttorneys As Telerik.WinControls.UI.RadGridView
    Friend WithEvents pnlSecondParty As Telerik.WinControls.UI.RadPanel
    Friend WithEvents pnlAttorney As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnAttySearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttyName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAttyCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAttyState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents pnlClosingAttorney As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnCancelAddContact As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAddContact As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgContactPoint As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFax As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPhone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rgAddressInfo As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents rdState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAdd2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAdd1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtMiddleName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtPartyName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rbLegalEntity As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rbIndividual As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents pnlFidelityAttorney As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnFidelityAttySearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFidelityDBA As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFidelityName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFidelityApprovedAttorney As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtFidelityCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtFidelityUWCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFidelityState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnFidelityClearFilter As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlFidelityFormFields As Telerik.WinControls.UI.RadPanel
    Friend WithEvents btnFidelityFormFieldsCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnFidelityFormFieldsSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgFidelityFormFields As Telerik.WinControls.UI.RadGridView
    Friend WithEvents ddlFidelityFormFieldsLendClause As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
End Class
