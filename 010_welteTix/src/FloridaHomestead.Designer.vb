<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class FloridaHomestead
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
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxRepresentative = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCheckType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelID = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCheckTypeuser = New Telerik.WinControls.UI.RadGridView()
        Me.popupAddRep = New Telerik.WinControls.UI.RadPopupEditor()
        Me.RadPopupContainer1 = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnAddRemoveMarkRep = New Telerik.WinControls.UI.RadButton()
        Me.uxUsers = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxWhoWillPayPanel = New Telerik.WinControls.UI.RadPanel()
        Me.ckWaiveFee = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxWhoWillPayRepAtClosing = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadLabel41 = New Telerik.WinControls.UI.RadLabel()
        Me.uxWhoWillPayRepNow = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxWhoWillPayClient = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxClosingDatePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel36 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel38 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCurrentValuePanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAssessedValue = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMarketValue = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCurrentHomesteadValuePanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel()
        Me.uxHomesteadValuesYes = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxHomesteadValuesNo = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxHomesteadShownPanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAlreadyHomesteadYes = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxAlreadyHomesteadNo = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxPurchaseDatePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxDatePurchased = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlAddlQuestions = New Telerik.WinControls.UI.RadPanel()
        Me.uxSalesPricePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxHomesteadOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxSubmitOrder = New Telerik.WinControls.UI.RadButton()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.uxccemailaddress = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSendReport = New Telerik.WinControls.UI.RadCheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRepresentative, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCheckType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxCheckTypeuser, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCheckTypeuser.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupAddRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPopupContainer1.PanelContainer.SuspendLayout()
        Me.RadPopupContainer1.SuspendLayout()
        CType(Me.btnAddRemoveMarkRep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWhoWillPayPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxWhoWillPayPanel.SuspendLayout()
        CType(Me.ckWaiveFee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWhoWillPayRepAtClosing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWhoWillPayRepNow, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxWhoWillPayClient, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDatePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxClosingDatePanel.SuspendLayout()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCurrentValuePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCurrentValuePanel.SuspendLayout()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssessedValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMarketValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCurrentHomesteadValuePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCurrentHomesteadValuePanel.SuspendLayout()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHomesteadValuesYes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHomesteadValuesNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHomesteadShownPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxHomesteadShownPanel.SuspendLayout()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAlreadyHomesteadYes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAlreadyHomesteadNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPurchaseDatePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxPurchaseDatePanel.SuspendLayout()
        CType(Me.uxDatePurchased, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAddlQuestions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAddlQuestions.SuspendLayout()
        CType(Me.uxSalesPricePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSalesPricePanel.SuspendLayout()
        CType(Me.uxHomesteadOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHomesteadOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxccemailaddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSendReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.florida_homestead_250
        Me.PictureBox1.Location = New System.Drawing.Point(2, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(255, 155)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'uxRepresentative
        '
        Me.uxRepresentative.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxRepresentative.Location = New System.Drawing.Point(373, 14)
        Me.uxRepresentative.Name = "uxRepresentative"
        Me.uxRepresentative.Size = New System.Drawing.Size(241, 20)
        Me.uxRepresentative.TabIndex = 1
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(274, 14)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(100, 21)
        Me.RadLabel1.TabIndex = 2
        Me.RadLabel1.Text = "Representative:"
        '
        'uxCheckType
        '
        Me.uxCheckType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem5.Text = "Seller"
        RadListDataItem6.Text = "Buyer"
        Me.uxCheckType.Items.Add(RadListDataItem5)
        Me.uxCheckType.Items.Add(RadListDataItem6)
        Me.uxCheckType.Location = New System.Drawing.Point(123, 18)
        Me.uxCheckType.Name = "uxCheckType"
        Me.uxCheckType.Size = New System.Drawing.Size(184, 20)
        Me.uxCheckType.TabIndex = 4
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox2.Controls.Add(Me.uxParcelID)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.uxZipTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxStateTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCityTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.uxStreetTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(2, 165)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(267, 140)
        Me.RadGroupBox2.TabIndex = 23
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(7, 113)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel2.TabIndex = 32
        Me.RadLabel2.Text = "Parcel:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxParcelID
        '
        Me.uxParcelID.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxParcelID.Location = New System.Drawing.Point(56, 112)
        Me.uxParcelID.Name = "uxParcelID"
        Me.uxParcelID.ReadOnly = True
        Me.uxParcelID.Size = New System.Drawing.Size(203, 23)
        Me.uxParcelID.TabIndex = 33
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel7.Location = New System.Drawing.Point(23, 89)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(29, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(56, 90)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = True
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxZipTextBox.TabIndex = 31
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(56, 68)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = True
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStateTextBox.TabIndex = 30
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(56, 46)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = True
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCityTextBox.TabIndex = 29
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(11, 68)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel9.Location = New System.Drawing.Point(19, 46)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(33, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(56, 24)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = True
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStreetTextBox.TabIndex = 28
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel10.Location = New System.Drawing.Point(6, 24)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(46, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxCheckTypeuser)
        Me.RadGroupBox1.Controls.Add(Me.uxCheckType)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Check Type"
        Me.RadGroupBox1.Location = New System.Drawing.Point(274, 70)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(512, 229)
        Me.RadGroupBox1.TabIndex = 24
        Me.RadGroupBox1.Text = "Check Type"
        '
        'uxCheckTypeuser
        '
        Me.uxCheckTypeuser.Location = New System.Drawing.Point(10, 46)
        '
        'uxCheckTypeuser.MasterTemplate
        '
        Me.uxCheckTypeuser.MasterTemplate.AllowAddNewRow = False
        Me.uxCheckTypeuser.MasterTemplate.AllowDeleteRow = False
        Me.uxCheckTypeuser.MasterTemplate.AllowEditRow = False
        Me.uxCheckTypeuser.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "BSNAME"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.Name = "BSNAME"
        GridViewTextBoxColumn1.Width = 232
        GridViewTextBoxColumn2.FieldName = "BSEMAIL1"
        GridViewTextBoxColumn2.HeaderText = "E-mail"
        GridViewTextBoxColumn2.Name = "BSEMAIL1"
        GridViewTextBoxColumn2.Width = 231
        Me.uxCheckTypeuser.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2})
        Me.uxCheckTypeuser.MasterTemplate.EnableGrouping = False
        Me.uxCheckTypeuser.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxCheckTypeuser.Name = "uxCheckTypeuser"
        Me.uxCheckTypeuser.Size = New System.Drawing.Size(483, 177)
        Me.uxCheckTypeuser.TabIndex = 5
        '
        'popupAddRep
        '
        Me.popupAddRep.AssociatedControl = Me.RadPopupContainer1
        Me.popupAddRep.Location = New System.Drawing.Point(641, 14)
        Me.popupAddRep.Name = "popupAddRep"
        Me.popupAddRep.ShowTextBox = False
        Me.popupAddRep.Size = New System.Drawing.Size(166, 20)
        Me.popupAddRep.TabIndex = 25
        Me.popupAddRep.Text = "Add/Remove Representative"
        '
        'RadPopupContainer1
        '
        Me.RadPopupContainer1.Location = New System.Drawing.Point(641, 40)
        Me.RadPopupContainer1.Name = "RadPopupContainer1"
        '
        'RadPopupContainer1.PanelContainer
        '
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.btnAddRemoveMarkRep)
        Me.RadPopupContainer1.PanelContainer.Controls.Add(Me.uxUsers)
        Me.RadPopupContainer1.PanelContainer.Size = New System.Drawing.Size(253, 57)
        Me.RadPopupContainer1.Size = New System.Drawing.Size(255, 59)
        Me.RadPopupContainer1.TabIndex = 26
        '
        'btnAddRemoveMarkRep
        '
        Me.btnAddRemoveMarkRep.Location = New System.Drawing.Point(73, 29)
        Me.btnAddRemoveMarkRep.Name = "btnAddRemoveMarkRep"
        Me.btnAddRemoveMarkRep.Size = New System.Drawing.Size(110, 24)
        Me.btnAddRemoveMarkRep.TabIndex = 3
        Me.btnAddRemoveMarkRep.Text = "RadButton1"
        '
        'uxUsers
        '
        Me.uxUsers.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUsers.Location = New System.Drawing.Point(9, 3)
        Me.uxUsers.Name = "uxUsers"
        Me.uxUsers.Size = New System.Drawing.Size(241, 20)
        Me.uxUsers.TabIndex = 2
        '
        'uxWhoWillPayPanel
        '
        Me.uxWhoWillPayPanel.Controls.Add(Me.uxSendReport)
        Me.uxWhoWillPayPanel.Controls.Add(Me.uxWhoWillPayRepAtClosing)
        Me.uxWhoWillPayPanel.Controls.Add(Me.RadLabel41)
        Me.uxWhoWillPayPanel.Controls.Add(Me.uxWhoWillPayRepNow)
        Me.uxWhoWillPayPanel.Controls.Add(Me.uxWhoWillPayClient)
        Me.uxWhoWillPayPanel.Location = New System.Drawing.Point(2, 497)
        Me.uxWhoWillPayPanel.Name = "uxWhoWillPayPanel"
        Me.uxWhoWillPayPanel.Size = New System.Drawing.Size(894, 47)
        Me.uxWhoWillPayPanel.TabIndex = 87
        '
        'ckWaiveFee
        '
        Me.ckWaiveFee.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ckWaiveFee.Location = New System.Drawing.Point(758, 550)
        Me.ckWaiveFee.Name = "ckWaiveFee"
        Me.ckWaiveFee.Size = New System.Drawing.Size(81, 21)
        Me.ckWaiveFee.TabIndex = 95
        Me.ckWaiveFee.Text = "Waive Fee"
        '
        'uxWhoWillPayRepAtClosing
        '
        Me.uxWhoWillPayRepAtClosing.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWhoWillPayRepAtClosing.Location = New System.Drawing.Point(382, 23)
        Me.uxWhoWillPayRepAtClosing.Name = "uxWhoWillPayRepAtClosing"
        Me.uxWhoWillPayRepAtClosing.Size = New System.Drawing.Size(137, 21)
        Me.uxWhoWillPayRepAtClosing.TabIndex = 67
        Me.uxWhoWillPayRepAtClosing.TabStop = False
        Me.uxWhoWillPayRepAtClosing.Text = "REP Paid At Closing"
        Me.uxWhoWillPayRepAtClosing.Visible = False
        '
        'RadLabel41
        '
        Me.RadLabel41.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel41.Location = New System.Drawing.Point(3, 24)
        Me.RadLabel41.Name = "RadLabel41"
        Me.RadLabel41.Size = New System.Drawing.Size(383, 21)
        Me.RadLabel41.TabIndex = 12
        Me.RadLabel41.Text = "Would you like a copy of the report to be sent to the customer?"
        Me.RadLabel41.Visible = False
        '
        'uxWhoWillPayRepNow
        '
        Me.uxWhoWillPayRepNow.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxWhoWillPayRepNow.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWhoWillPayRepNow.Location = New System.Drawing.Point(271, 24)
        Me.uxWhoWillPayRepNow.Name = "uxWhoWillPayRepNow"
        Me.uxWhoWillPayRepNow.Size = New System.Drawing.Size(103, 21)
        Me.uxWhoWillPayRepNow.TabIndex = 65
        Me.uxWhoWillPayRepNow.Text = "REP Paid Now"
        Me.uxWhoWillPayRepNow.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        Me.uxWhoWillPayRepNow.Visible = False
        '
        'uxWhoWillPayClient
        '
        Me.uxWhoWillPayClient.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxWhoWillPayClient.Location = New System.Drawing.Point(520, 23)
        Me.uxWhoWillPayClient.Name = "uxWhoWillPayClient"
        Me.uxWhoWillPayClient.Size = New System.Drawing.Size(55, 21)
        Me.uxWhoWillPayClient.TabIndex = 66
        Me.uxWhoWillPayClient.TabStop = False
        Me.uxWhoWillPayClient.Text = "Client"
        Me.uxWhoWillPayClient.Visible = False
        '
        'uxClosingDatePanel
        '
        Me.uxClosingDatePanel.Controls.Add(Me.uxClosingDate)
        Me.uxClosingDatePanel.Controls.Add(Me.RadLabel36)
        Me.uxClosingDatePanel.Location = New System.Drawing.Point(5, 156)
        Me.uxClosingDatePanel.Name = "uxClosingDatePanel"
        Me.uxClosingDatePanel.Size = New System.Drawing.Size(879, 27)
        Me.uxClosingDatePanel.TabIndex = 84
        '
        'uxClosingDate
        '
        Me.uxClosingDate.CustomFormat = "MM/yyyy"
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 9.55!)
        Me.uxClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDate.Location = New System.Drawing.Point(165, 2)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(85, 22)
        Me.uxClosingDate.TabIndex = 60
        Me.uxClosingDate.TabStop = False
        Me.uxClosingDate.Text = "09/2019"
        Me.uxClosingDate.Value = New Date(2019, 9, 26, 13, 6, 8, 832)
        '
        'RadLabel36
        '
        Me.RadLabel36.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel36.Location = New System.Drawing.Point(3, 2)
        Me.RadLabel36.Name = "RadLabel36"
        Me.RadLabel36.Size = New System.Drawing.Size(155, 21)
        Me.RadLabel36.TabIndex = 12
        Me.RadLabel36.Text = "What is the closing date?"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(165, 2)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.Size = New System.Drawing.Size(126, 23)
        Me.uxSalesPrice.TabIndex = 57
        '
        'RadLabel38
        '
        Me.RadLabel38.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel38.Location = New System.Drawing.Point(3, 2)
        Me.RadLabel38.Name = "RadLabel38"
        Me.RadLabel38.Size = New System.Drawing.Size(144, 21)
        Me.RadLabel38.TabIndex = 12
        Me.RadLabel38.Text = "What is the sales price?"
        '
        'uxCurrentValuePanel
        '
        Me.uxCurrentValuePanel.Controls.Add(Me.RadLabel31)
        Me.uxCurrentValuePanel.Controls.Add(Me.uxAssessedValue)
        Me.uxCurrentValuePanel.Controls.Add(Me.uxMarketValue)
        Me.uxCurrentValuePanel.Controls.Add(Me.RadLabel32)
        Me.uxCurrentValuePanel.Location = New System.Drawing.Point(5, 78)
        Me.uxCurrentValuePanel.Name = "uxCurrentValuePanel"
        Me.uxCurrentValuePanel.Size = New System.Drawing.Size(879, 51)
        Me.uxCurrentValuePanel.TabIndex = 78
        '
        'RadLabel31
        '
        Me.RadLabel31.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel31.Location = New System.Drawing.Point(3, 27)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(229, 21)
        Me.RadLabel31.TabIndex = 18
        Me.RadLabel31.Text = "       Enter current total assessed value"
        '
        'uxAssessedValue
        '
        Me.uxAssessedValue.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxAssessedValue.Location = New System.Drawing.Point(236, 26)
        Me.uxAssessedValue.Name = "uxAssessedValue"
        Me.uxAssessedValue.Size = New System.Drawing.Size(126, 23)
        Me.uxAssessedValue.TabIndex = 44
        '
        'uxMarketValue
        '
        Me.uxMarketValue.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxMarketValue.Location = New System.Drawing.Point(313, 2)
        Me.uxMarketValue.Name = "uxMarketValue"
        Me.uxMarketValue.Size = New System.Drawing.Size(126, 23)
        Me.uxMarketValue.TabIndex = 43
        '
        'RadLabel32
        '
        Me.RadLabel32.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel32.Location = New System.Drawing.Point(2, 2)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(309, 21)
        Me.RadLabel32.TabIndex = 12
        Me.RadLabel32.Text = "       Enter the current total market value (just value)"
        '
        'uxCurrentHomesteadValuePanel
        '
        Me.uxCurrentHomesteadValuePanel.Controls.Add(Me.RadLabel29)
        Me.uxCurrentHomesteadValuePanel.Controls.Add(Me.uxHomesteadValuesYes)
        Me.uxCurrentHomesteadValuePanel.Controls.Add(Me.uxHomesteadValuesNo)
        Me.uxCurrentHomesteadValuePanel.Location = New System.Drawing.Point(5, 55)
        Me.uxCurrentHomesteadValuePanel.Name = "uxCurrentHomesteadValuePanel"
        Me.uxCurrentHomesteadValuePanel.Size = New System.Drawing.Size(879, 23)
        Me.uxCurrentHomesteadValuePanel.TabIndex = 77
        '
        'RadLabel29
        '
        Me.RadLabel29.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel29.Location = New System.Drawing.Point(5, 1)
        Me.RadLabel29.Name = "RadLabel29"
        Me.RadLabel29.Size = New System.Drawing.Size(530, 21)
        Me.RadLabel29.TabIndex = 12
        Me.RadLabel29.Text = "Does the property record card show Market and/or Assessed values for the current " &
    "year?"
        '
        'uxHomesteadValuesYes
        '
        Me.uxHomesteadValuesYes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHomesteadValuesYes.Location = New System.Drawing.Point(541, 1)
        Me.uxHomesteadValuesYes.Name = "uxHomesteadValuesYes"
        Me.uxHomesteadValuesYes.Size = New System.Drawing.Size(42, 21)
        Me.uxHomesteadValuesYes.TabIndex = 40
        Me.uxHomesteadValuesYes.Text = "YES"
        '
        'uxHomesteadValuesNo
        '
        Me.uxHomesteadValuesNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxHomesteadValuesNo.Location = New System.Drawing.Point(589, 1)
        Me.uxHomesteadValuesNo.Name = "uxHomesteadValuesNo"
        Me.uxHomesteadValuesNo.Size = New System.Drawing.Size(41, 21)
        Me.uxHomesteadValuesNo.TabIndex = 41
        Me.uxHomesteadValuesNo.Text = "NO"
        '
        'uxHomesteadShownPanel
        '
        Me.uxHomesteadShownPanel.Controls.Add(Me.RadLabel28)
        Me.uxHomesteadShownPanel.Controls.Add(Me.uxAlreadyHomesteadYes)
        Me.uxHomesteadShownPanel.Controls.Add(Me.uxAlreadyHomesteadNo)
        Me.uxHomesteadShownPanel.Location = New System.Drawing.Point(5, 32)
        Me.uxHomesteadShownPanel.Name = "uxHomesteadShownPanel"
        Me.uxHomesteadShownPanel.Size = New System.Drawing.Size(879, 23)
        Me.uxHomesteadShownPanel.TabIndex = 76
        '
        'RadLabel28
        '
        Me.RadLabel28.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel28.Location = New System.Drawing.Point(3, 1)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(470, 21)
        Me.RadLabel28.TabIndex = 12
        Me.RadLabel28.Text = "Does the property record card show a Homestead Exemption on the property?"
        '
        'uxAlreadyHomesteadYes
        '
        Me.uxAlreadyHomesteadYes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAlreadyHomesteadYes.Location = New System.Drawing.Point(489, 1)
        Me.uxAlreadyHomesteadYes.Name = "uxAlreadyHomesteadYes"
        Me.uxAlreadyHomesteadYes.Size = New System.Drawing.Size(42, 21)
        Me.uxAlreadyHomesteadYes.TabIndex = 37
        Me.uxAlreadyHomesteadYes.Text = "YES"
        '
        'uxAlreadyHomesteadNo
        '
        Me.uxAlreadyHomesteadNo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAlreadyHomesteadNo.Location = New System.Drawing.Point(537, 1)
        Me.uxAlreadyHomesteadNo.Name = "uxAlreadyHomesteadNo"
        Me.uxAlreadyHomesteadNo.Size = New System.Drawing.Size(41, 21)
        Me.uxAlreadyHomesteadNo.TabIndex = 38
        Me.uxAlreadyHomesteadNo.Text = "NO"
        '
        'uxPurchaseDatePanel
        '
        Me.uxPurchaseDatePanel.Controls.Add(Me.uxDatePurchased)
        Me.uxPurchaseDatePanel.Controls.Add(Me.RadLabel12)
        Me.uxPurchaseDatePanel.Location = New System.Drawing.Point(5, 5)
        Me.uxPurchaseDatePanel.Name = "uxPurchaseDatePanel"
        Me.uxPurchaseDatePanel.Size = New System.Drawing.Size(879, 27)
        Me.uxPurchaseDatePanel.TabIndex = 69
        '
        'uxDatePurchased
        '
        Me.uxDatePurchased.CustomFormat = "MM/yyyy"
        Me.uxDatePurchased.Font = New System.Drawing.Font("Segoe UI", 9.5!)
        Me.uxDatePurchased.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxDatePurchased.Location = New System.Drawing.Point(469, 3)
        Me.uxDatePurchased.Name = "uxDatePurchased"
        Me.uxDatePurchased.Size = New System.Drawing.Size(87, 22)
        Me.uxDatePurchased.TabIndex = 46
        Me.uxDatePurchased.TabStop = False
        Me.uxDatePurchased.Text = "09/2019"
        Me.uxDatePurchased.Value = New Date(2019, 9, 26, 13, 7, 0, 999)
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel12.Location = New System.Drawing.Point(3, 2)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(468, 21)
        Me.RadLabel12.TabIndex = 12
        Me.RadLabel12.Text = "What is the month and year your client purchased their Homestead property? "
        '
        'pnlAddlQuestions
        '
        Me.pnlAddlQuestions.Controls.Add(Me.uxPurchaseDatePanel)
        Me.pnlAddlQuestions.Controls.Add(Me.uxHomesteadShownPanel)
        Me.pnlAddlQuestions.Controls.Add(Me.uxCurrentHomesteadValuePanel)
        Me.pnlAddlQuestions.Controls.Add(Me.uxCurrentValuePanel)
        Me.pnlAddlQuestions.Controls.Add(Me.uxClosingDatePanel)
        Me.pnlAddlQuestions.Controls.Add(Me.uxSalesPricePanel)
        Me.pnlAddlQuestions.Location = New System.Drawing.Point(2, 308)
        Me.pnlAddlQuestions.Name = "pnlAddlQuestions"
        Me.pnlAddlQuestions.Size = New System.Drawing.Size(894, 187)
        Me.pnlAddlQuestions.TabIndex = 88
        '
        'uxSalesPricePanel
        '
        Me.uxSalesPricePanel.Controls.Add(Me.uxSalesPrice)
        Me.uxSalesPricePanel.Controls.Add(Me.RadLabel38)
        Me.uxSalesPricePanel.Location = New System.Drawing.Point(5, 129)
        Me.uxSalesPricePanel.Name = "uxSalesPricePanel"
        Me.uxSalesPricePanel.Size = New System.Drawing.Size(879, 27)
        Me.uxSalesPricePanel.TabIndex = 83
        '
        'uxHomesteadOrdersGridView
        '
        Me.uxHomesteadOrdersGridView.AutoSizeRows = True
        Me.uxHomesteadOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxHomesteadOrdersGridView.Location = New System.Drawing.Point(2, 548)
        '
        'uxHomesteadOrdersGridView.MasterTemplate
        '
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AllowEditRow = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn3.FieldName = "OrderID"
        GridViewTextBoxColumn3.HeaderText = "Order ID"
        GridViewTextBoxColumn3.Name = "OrderID"
        GridViewTextBoxColumn3.Width = 120
        GridViewTextBoxColumn4.FieldName = "CheckType"
        GridViewTextBoxColumn4.HeaderText = "Check Type"
        GridViewTextBoxColumn4.Name = "CheckType"
        GridViewTextBoxColumn4.Width = 90
        GridViewTextBoxColumn5.FieldName = "CreatedBy"
        GridViewTextBoxColumn5.HeaderText = "Created By"
        GridViewTextBoxColumn5.Name = "CreatedBy"
        GridViewTextBoxColumn5.Width = 120
        GridViewDateTimeColumn1.CustomFormat = "MM/dd/yyyy hh:mm tt"
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 200
        GridViewTextBoxColumn6.FieldName = "OrderStatus"
        GridViewTextBoxColumn6.HeaderText = "Status"
        GridViewTextBoxColumn6.Name = "OrderStatus"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 120
        GridViewCommandColumn1.DefaultText = "Cancel"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Cancel"
        GridViewCommandColumn1.StretchVertically = False
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 70
        Me.uxHomesteadOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewDateTimeColumn1, GridViewTextBoxColumn6, GridViewCommandColumn1})
        Me.uxHomesteadOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxHomesteadOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxHomesteadOrdersGridView.Name = "uxHomesteadOrdersGridView"
        Me.uxHomesteadOrdersGridView.ReadOnly = True
        Me.uxHomesteadOrdersGridView.ShowGroupPanel = False
        Me.uxHomesteadOrdersGridView.ShowGroupPanelScrollbars = False
        Me.uxHomesteadOrdersGridView.Size = New System.Drawing.Size(722, 124)
        Me.uxHomesteadOrdersGridView.TabIndex = 90
        '
        'uxSubmitOrder
        '
        Me.uxSubmitOrder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSubmitOrder.Location = New System.Drawing.Point(745, 594)
        Me.uxSubmitOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubmitOrder.Name = "uxSubmitOrder"
        Me.uxSubmitOrder.Size = New System.Drawing.Size(116, 34)
        Me.uxSubmitOrder.TabIndex = 89
        Me.uxSubmitOrder.Text = "Submit"
        '
        'btnRefresh
        '
        Me.btnRefresh.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRefresh.Location = New System.Drawing.Point(745, 632)
        Me.btnRefresh.Margin = New System.Windows.Forms.Padding(1)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(116, 34)
        Me.btnRefresh.TabIndex = 91
        Me.btnRefresh.Text = "Refresh"
        '
        'uxccemailaddress
        '
        Me.uxccemailaddress.Location = New System.Drawing.Point(397, 42)
        Me.uxccemailaddress.Name = "uxccemailaddress"
        Me.uxccemailaddress.Size = New System.Drawing.Size(217, 20)
        Me.uxccemailaddress.TabIndex = 93
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(273, 42)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(122, 21)
        Me.RadLabel4.TabIndex = 94
        Me.RadLabel4.Text = "CC E-Mail Address:"
        '
        'uxSendReport
        '
        Me.uxSendReport.CheckAlignment = System.Drawing.ContentAlignment.MiddleRight
        Me.uxSendReport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSendReport.Location = New System.Drawing.Point(8, 4)
        Me.uxSendReport.Name = "uxSendReport"
        Me.uxSendReport.Size = New System.Drawing.Size(397, 21)
        Me.uxSendReport.TabIndex = 96
        Me.uxSendReport.Text = "Would you like a copy of the report to be sent to the customer?"
        '
        'FloridaHomestead
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(898, 675)
        Me.Controls.Add(Me.ckWaiveFee)
        Me.Controls.Add(Me.uxccemailaddress)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.btnRefresh)
        Me.Controls.Add(Me.uxWhoWillPayPanel)
        Me.Controls.Add(Me.uxHomesteadOrdersGridView)
        Me.Controls.Add(Me.uxSubmitOrder)
        Me.Controls.Add(Me.pnlAddlQuestions)
        Me.Controls.Add(Me.RadPopupContainer1)
        Me.Controls.Add(Me.popupAddRep)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.RadLabel1)
        Me.Controls.Add(Me.uxRepresentative)
        Me.Controls.Add(Me.PictureBox1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FloridaHomestead"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Florida Homestead Check"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRepresentative, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCheckType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxCheckTypeuser.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCheckTypeuser, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.popupAddRep, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.PanelContainer.ResumeLayout(False)
        Me.RadPopupContainer1.PanelContainer.PerformLayout()
        CType(Me.RadPopupContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPopupContainer1.ResumeLayout(False)
        CType(Me.btnAddRemoveMarkRep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWhoWillPayPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxWhoWillPayPanel.ResumeLayout(False)
        Me.uxWhoWillPayPanel.PerformLayout()
        CType(Me.ckWaiveFee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWhoWillPayRepAtClosing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWhoWillPayRepNow, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxWhoWillPayClient, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDatePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxClosingDatePanel.ResumeLayout(False)
        Me.uxClosingDatePanel.PerformLayout()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCurrentValuePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCurrentValuePanel.ResumeLayout(False)
        Me.uxCurrentValuePanel.PerformLayout()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssessedValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMarketValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCurrentHomesteadValuePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCurrentHomesteadValuePanel.ResumeLayout(False)
        Me.uxCurrentHomesteadValuePanel.PerformLayout()
        CType(Me.RadLabel29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHomesteadValuesYes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHomesteadValuesNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHomesteadShownPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxHomesteadShownPanel.ResumeLayout(False)
        Me.uxHomesteadShownPanel.PerformLayout()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAlreadyHomesteadYes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAlreadyHomesteadNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPurchaseDatePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxPurchaseDatePanel.ResumeLayout(False)
        Me.uxPurchaseDatePanel.PerformLayout()
        CType(Me.uxDatePurchased, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAddlQuestions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAddlQuestions.ResumeLayout(False)
        CType(Me.uxSalesPricePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSalesPricePanel.ResumeLayout(False)
        Me.uxSalesPricePanel.PerformLayout()
        CType(Me.uxHomesteadOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHomesteadOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxccemailaddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSendReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxRepresentative As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxCheckType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxStateTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCityTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCheckTypeuser As Telerik.WinControls.UI.RadGridView
    Friend WithEvents popupAddRep As Telerik.WinControls.UI.RadPopupEditor
    Friend WithEvents RadPopupContainer1 As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents uxWhoWillPayPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel41 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxWhoWillPayRepNow As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxWhoWillPayClient As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxClosingDatePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel36 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSalesPrice As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel38 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCurrentValuePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssessedValue As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxMarketValue As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCurrentHomesteadValuePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxHomesteadValuesYes As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxHomesteadValuesNo As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxHomesteadShownPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAlreadyHomesteadYes As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxAlreadyHomesteadNo As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxPurchaseDatePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents pnlAddlQuestions As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxHomesteadOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSubmitOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnRefresh As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAddRemoveMarkRep As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUsers As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcelID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxccemailaddress As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxWhoWillPayRepAtClosing As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxDatePurchased As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxSalesPricePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents ckWaiveFee As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSendReport As Telerik.WinControls.UI.RadCheckBox
End Class
