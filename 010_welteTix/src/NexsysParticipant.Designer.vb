<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class NexsysParticipant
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
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParticipantType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCity = New Telerik.WinControls.UI.RadTextBox()
        Me.txtStreet2 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtStreet1 = New Telerik.WinControls.UI.RadTextBox()
        Me.btnAdd = New Telerik.WinControls.UI.RadButton()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtMiddleName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.popUpBuyerSeller = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.uxBuyerseller = New Telerik.WinControls.UI.RadGridView()
        Me.btnCancelMain = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxState = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSigName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSSN = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtPin = New Telerik.WinControls.UI.RadMaskedEditBox()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParticipantType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpBuyerSeller, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popUpBuyerSeller.PanelContainer.SuspendLayout()
        Me.popUpBuyerSeller.SuspendLayout()
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerseller, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerseller.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCancelMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(26, 13)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(105, 21)
        Me.RadLabel1.TabIndex = 20
        Me.RadLabel1.Text = "Participant Type:"
        '
        'uxParticipantType
        '
        Me.uxParticipantType.AutoSize = False
        Me.uxParticipantType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxParticipantType.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxParticipantType.Location = New System.Drawing.Point(131, 14)
        Me.uxParticipantType.Name = "uxParticipantType"
        Me.uxParticipantType.Size = New System.Drawing.Size(293, 26)
        Me.uxParticipantType.TabIndex = 0
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(27, 44)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(73, 21)
        Me.RadLabel2.TabIndex = 21
        Me.RadLabel2.Text = "First Name:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(12, 71)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(90, 21)
        Me.RadLabel3.TabIndex = 31
        Me.RadLabel3.Text = "Middle Name:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(28, 98)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(72, 21)
        Me.RadLabel4.TabIndex = 41
        Me.RadLabel4.Text = "Last Name:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(52, 153)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel5.TabIndex = 51
        Me.RadLabel5.Text = "e-Mail:"
        '
        'txtCity
        '
        Me.txtCity.AutoSize = False
        Me.txtCity.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCity.Location = New System.Drawing.Point(37, 75)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(119, 26)
        Me.txtCity.TabIndex = 10
        '
        'txtStreet2
        '
        Me.txtStreet2.AutoSize = False
        Me.txtStreet2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStreet2.Location = New System.Drawing.Point(61, 47)
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.Size = New System.Drawing.Size(382, 26)
        Me.txtStreet2.TabIndex = 9
        '
        'txtStreet1
        '
        Me.txtStreet1.AutoSize = False
        Me.txtStreet1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStreet1.Location = New System.Drawing.Point(62, 18)
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.Size = New System.Drawing.Size(381, 26)
        Me.txtStreet1.TabIndex = 8
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnAdd.Location = New System.Drawing.Point(308, 378)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(110, 24)
        Me.btnAdd.TabIndex = 13
        Me.btnAdd.Text = "Add"
        '
        'txtFirstName
        '
        Me.txtFirstName.AutoSize = False
        Me.txtFirstName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFirstName.Location = New System.Drawing.Point(104, 43)
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(244, 26)
        Me.txtFirstName.TabIndex = 1
        '
        'txtMiddleName
        '
        Me.txtMiddleName.AutoSize = False
        Me.txtMiddleName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtMiddleName.Location = New System.Drawing.Point(104, 70)
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(244, 26)
        Me.txtMiddleName.TabIndex = 2
        '
        'txtLastName
        '
        Me.txtLastName.AutoSize = False
        Me.txtLastName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtLastName.Location = New System.Drawing.Point(104, 97)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(244, 26)
        Me.txtLastName.TabIndex = 3
        '
        'txtEmail
        '
        Me.txtEmail.AutoSize = False
        Me.txtEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtEmail.Location = New System.Drawing.Point(104, 153)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(244, 26)
        Me.txtEmail.TabIndex = 5
        '
        'popUpBuyerSeller
        '
        Me.popUpBuyerSeller.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.popUpBuyerSeller.Location = New System.Drawing.Point(103, 41)
        Me.popUpBuyerSeller.Name = "popUpBuyerSeller"
        '
        'popUpBuyerSeller.PanelContainer
        '
        Me.popUpBuyerSeller.PanelContainer.Controls.Add(Me.btnCancel)
        Me.popUpBuyerSeller.PanelContainer.Controls.Add(Me.uxBuyerseller)
        Me.popUpBuyerSeller.PanelContainer.Size = New System.Drawing.Size(345, 205)
        Me.popUpBuyerSeller.Size = New System.Drawing.Size(347, 207)
        Me.popUpBuyerSeller.TabIndex = 15
        '
        'btnCancel
        '
        Me.btnCancel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCancel.Location = New System.Drawing.Point(198, 171)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(110, 24)
        Me.btnCancel.TabIndex = 15
        Me.btnCancel.Text = "Cancel"
        '
        'uxBuyerseller
        '
        Me.uxBuyerseller.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerseller.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerseller.Location = New System.Drawing.Point(0, 0)
        '
        'uxBuyerseller.MasterTemplate
        '
        Me.uxBuyerseller.MasterTemplate.AllowAddNewRow = False
        Me.uxBuyerseller.MasterTemplate.AllowDeleteRow = False
        Me.uxBuyerseller.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.FieldName = "BSNAME"
        GridViewTextBoxColumn1.HeaderText = "Name"
        GridViewTextBoxColumn1.Name = "BSNAME"
        GridViewTextBoxColumn1.Width = 264
        GridViewCommandColumn1.DefaultText = "Select"
        GridViewCommandColumn1.FieldName = "Select"
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Name = "Select"
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 61
        Me.uxBuyerseller.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewCommandColumn1})
        Me.uxBuyerseller.MasterTemplate.EnableGrouping = False
        Me.uxBuyerseller.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxBuyerseller.Name = "uxBuyerseller"
        Me.uxBuyerseller.Size = New System.Drawing.Size(345, 165)
        Me.uxBuyerseller.TabIndex = 0
        '
        'btnCancelMain
        '
        Me.btnCancelMain.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnCancelMain.Location = New System.Drawing.Point(192, 378)
        Me.btnCancelMain.Name = "btnCancelMain"
        Me.btnCancelMain.Size = New System.Drawing.Size(110, 24)
        Me.btnCancelMain.TabIndex = 14
        Me.btnCancelMain.Text = "Cancel"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel12.Location = New System.Drawing.Point(52, 156)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel12.TabIndex = 51
        Me.RadLabel12.Text = "e-Mail:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel13.Location = New System.Drawing.Point(68, 206)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(31, 21)
        Me.RadLabel13.TabIndex = 61
        Me.RadLabel13.Text = "PIN:"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.txtZip)
        Me.RadGroupBox2.Controls.Add(Me.uxState)
        Me.RadGroupBox2.Controls.Add(Me.txtCity)
        Me.RadGroupBox2.Controls.Add(Me.txtStreet2)
        Me.RadGroupBox2.Controls.Add(Me.txtStreet1)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadGroupBox2.HeaderText = "Address:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(12, 236)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(448, 127)
        Me.RadGroupBox2.TabIndex = 71
        Me.RadGroupBox2.Text = "Address:"
        '
        'txtZip
        '
        Me.txtZip.AutoSize = False
        Me.txtZip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtZip.Location = New System.Drawing.Point(368, 79)
        Me.txtZip.Mask = "#####"
        Me.txtZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(75, 26)
        Me.txtZip.TabIndex = 12
        Me.txtZip.TabStop = False
        Me.txtZip.Text = "_____"
        '
        'uxState
        '
        Me.uxState.AutoSize = False
        Me.uxState.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxState.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxState.Location = New System.Drawing.Point(200, 77)
        Me.uxState.Name = "uxState"
        Me.uxState.Size = New System.Drawing.Size(137, 26)
        Me.uxState.TabIndex = 11
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel14.Location = New System.Drawing.Point(343, 79)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel14.TabIndex = 81
        Me.RadLabel14.Text = "Zip:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel15.Location = New System.Drawing.Point(162, 77)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel15.TabIndex = 71
        Me.RadLabel15.Text = "State:"
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel16.Location = New System.Drawing.Point(6, 77)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel16.TabIndex = 61
        Me.RadLabel16.Text = "City:"
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel17.Location = New System.Drawing.Point(5, 47)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(55, 21)
        Me.RadLabel17.TabIndex = 51
        Me.RadLabel17.Text = "Street 2:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel18.Location = New System.Drawing.Point(16, 21)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel18.TabIndex = 41
        Me.RadLabel18.Text = "Street:"
        '
        'txtSigName
        '
        Me.txtSigName.AutoSize = False
        Me.txtSigName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtSigName.Location = New System.Drawing.Point(104, 125)
        Me.txtSigName.Name = "txtSigName"
        Me.txtSigName.Size = New System.Drawing.Size(244, 26)
        Me.txtSigName.TabIndex = 4
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel19.Location = New System.Drawing.Point(0, 127)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(105, 21)
        Me.RadLabel19.TabIndex = 161
        Me.RadLabel19.Text = "Signature Name:"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(67, 179)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(34, 21)
        Me.RadLabel6.TabIndex = 171
        Me.RadLabel6.Text = "SSN:"
        '
        'txtSSN
        '
        Me.txtSSN.AutoSize = False
        Me.txtSSN.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtSSN.Location = New System.Drawing.Point(104, 181)
        Me.txtSSN.Mask = "####"
        Me.txtSSN.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtSSN.Name = "txtSSN"
        Me.txtSSN.Size = New System.Drawing.Size(245, 26)
        Me.txtSSN.TabIndex = 6
        Me.txtSSN.TabStop = False
        Me.txtSSN.Text = "____"
        '
        'txtPin
        '
        Me.txtPin.AutoSize = False
        Me.txtPin.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtPin.Location = New System.Drawing.Point(103, 210)
        Me.txtPin.Mask = "####"
        Me.txtPin.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtPin.Name = "txtPin"
        Me.txtPin.Size = New System.Drawing.Size(245, 26)
        Me.txtPin.TabIndex = 7
        Me.txtPin.TabStop = False
        Me.txtPin.Text = "____"
        '
        'NexsysParticipant
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(473, 407)
        Me.Controls.Add(Me.popUpBuyerSeller)
        Me.Controls.Add(Me.txtPin)
        Me.Controls.Add(Me.txtSSN)
        Me.Controls.Add(Me.RadLabel6)
        Me.Controls.Add(Me.txtSigName)
        Me.Controls.Add(Me.RadLabel19)
        Me.Controls.Add(Me.btnCancelMain)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtMiddleName)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.RadLabel13)
        Me.Controls.Add(Me.RadLabel12)
        Me.Controls.Add(Me.RadLabel5)
        Me.Controls.Add(Me.RadLabel4)
        Me.Controls.Add(Me.RadLabel3)
        Me.Controls.Add(Me.RadLabel2)
        Me.Controls.Add(Me.uxParticipantType)
        Me.Controls.Add(Me.RadLabel1)
        Me.Name = "NexsysParticipant"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NexsysParticipant"
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParticipantType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpBuyerSeller.PanelContainer.ResumeLayout(False)
        CType(Me.popUpBuyerSeller, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popUpBuyerSeller.ResumeLayout(False)
        CType(Me.btnCancel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerseller.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerseller, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCancelMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSigName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSSN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParticipantType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtStreet2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtStreet1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnAdd As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtMiddleName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents popUpBuyerSeller As Telerik.WinControls.UI.RadPopupContainer
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBuyerseller As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnCancelMain As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSigName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxState As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSSN As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents txtPin As Telerik.WinControls.UI.RadMaskedEditBox
End Class
