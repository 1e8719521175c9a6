Partial Class FidelityJackets
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents panelFidelity As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCPLOtherFees As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblnetAmt As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ckFlatRemit As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFormSelection As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEffectiveDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ckProForma As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnSubmit As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddOtherFees As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOtherFees As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnAddEndorsements As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxEndorsements As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents rgEndorsements As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rgFormFields As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rgPaymentInfo As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtCheckNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPriorLiabilityAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uxLiabilityAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uxNetAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents uxGrossPremium As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents txtCheckAmount As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents panelOldRepublic As Telerik.WinControls.UI.RadPanel
    Friend WithEvents rgORGetJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgORCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgOldRepublicwaitingbar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxAvailableChecks As Telerik.WinControls.UI.RadCheckedDropDownList
    Friend WithEvents rgORLenderGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox9 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents rgORLoanTaxesAndFees As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox11 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents rgORLoanEndorsements As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rgOROwnergroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox10 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents rgOROwnerEndorsements As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rgOROwnerTaxesAndFees As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxLoanAddTaxesandfees As Telerik.WinControls.UI.RadButton

    ''' <summary>
    ''' Builds the two panels the Load switches between: Fidelity's jacket form (form, amounts,
    ''' endorsements, other fees, form fields, payment) and Old Republic's loan and owner
    ''' endorsements and taxes. Grids take their columns from the lists bound to them.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.panelFidelity = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFormSelection = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEffectiveDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLiabilityAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPriorLiabilityAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxGrossPremium = New Telerik.WinControls.UI.RadSpinEditor()
        Me.lblnetAmt = New Telerik.WinControls.UI.RadLabel()
        Me.uxNetAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.ckFlatRemit = New Telerik.WinControls.UI.RadCheckBox()
        Me.ckProForma = New Telerik.WinControls.UI.RadCheckBox()
        Me.rgPaymentInfo = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCheckNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCheckAmount = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAvailableChecks = New Telerik.WinControls.UI.RadCheckedDropDownList()
        Me.lblPaymentInfo = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEndorsements = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnAddEndorsements = New Telerik.WinControls.UI.RadButton()
        Me.rgEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOtherFees = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnAddOtherFees = New Telerik.WinControls.UI.RadButton()
        Me.uxCPLOtherFees = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.rgFormFields = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnSubmit = New Telerik.WinControls.UI.RadButton()
        Me.btnCancel = New Telerik.WinControls.UI.RadButton()
        Me.panelOldRepublic = New Telerik.WinControls.UI.RadPanel()
        Me.rgORLenderGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox11 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLoanEndorsements = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLoanAddEndo = New Telerik.WinControls.UI.RadButton()
        Me.rgORLoanEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLoanTaxesandfees = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLoanAddTaxesandfees = New Telerik.WinControls.UI.RadButton()
        Me.rgORLoanTaxesAndFees = New Telerik.WinControls.UI.RadGridView()
        Me.rgOROwnergroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadGroupBox10 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOwnerEndorsements = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOwnerAddEndo = New Telerik.WinControls.UI.RadButton()
        Me.rgOROwnerEndorsements = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOwnerTaxesAndFees = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOwnerAddTaxesandFees = New Telerik.WinControls.UI.RadButton()
        Me.rgOROwnerTaxesAndFees = New Telerik.WinControls.UI.RadGridView()
        Me.rgOldRepublicwaitingbar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.rgORGetJacket = New Telerik.WinControls.UI.RadButton()
        Me.rgORCancel = New Telerik.WinControls.UI.RadButton()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panelFidelity
        '
        Me.panelFidelity.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelFidelity.Name = "panelFidelity"
        Me.panelFidelity.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadGroupBox1, Me.rgPaymentInfo, Me.RadGroupBox4, Me.RadGroupBox2, Me.RadGroupBox3, Me.RadGroupBox6})
        Box(Me.RadGroupBox1, "Jacket", 6, 6, 480, 205)
        Me.RadGroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadLabel8, Me.uxFormSelection, Me.RadLabel9, Me.uxEffectiveDate, Me.RadLabel10, Me.uxLiabilityAmount, Me.RadLabel11, Me.uxPriorLiabilityAmount, Me.RadLabel12, Me.uxGrossPremium, Me.lblnetAmt, Me.uxNetAmount, Me.ckFlatRemit, Me.ckProForma})
        Place(Me.RadLabel8, "Jacket Form:", 10, 25, 115, 20)
        Place(Me.uxFormSelection, "", 130, 22, 340, 24)
        Place(Me.RadLabel9, "Effective Date:", 10, 55, 115, 20)
        Place(Me.uxEffectiveDate, "", 130, 52, 160, 24)
        Place(Me.RadLabel10, "Liability Amount:", 10, 85, 115, 20)
        Place(Me.uxLiabilityAmount, "", 130, 82, 160, 24)
        Place(Me.RadLabel11, "Prior Liability:", 10, 115, 115, 20)
        Place(Me.uxPriorLiabilityAmount, "", 130, 112, 160, 24)
        Place(Me.RadLabel12, "Gross Premium:", 10, 145, 115, 20)
        Place(Me.uxGrossPremium, "", 130, 142, 160, 24)
        Place(Me.lblnetAmt, "Net Amount:", 10, 175, 115, 20)
        Place(Me.uxNetAmount, "", 130, 172, 160, 24)
        Place(Me.ckFlatRemit, "Flat Remit", 310, 84, 150, 20)
        Place(Me.ckProForma, "Pro Forma", 310, 114, 150, 20)
        Box(Me.rgPaymentInfo, "Payment", 492, 6, 500, 205)
        Me.rgPaymentInfo.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadLabel3, Me.txtCheckNumber, Me.RadLabel4, Me.txtCheckAmount, Me.RadLabel5, Me.uxAvailableChecks, Me.lblPaymentInfo})
        Place(Me.RadLabel3, "Check Number:", 10, 25, 115, 20)
        Place(Me.txtCheckNumber, "", 130, 22, 160, 24)
        Place(Me.RadLabel4, "Check Amount:", 10, 55, 115, 20)
        Place(Me.txtCheckAmount, "", 130, 52, 160, 24)
        Place(Me.RadLabel5, "Available Checks:", 10, 85, 115, 20)
        Place(Me.uxAvailableChecks, "", 130, 82, 355, 24)
        Place(Me.lblPaymentInfo, "", 10, 120, 475, 60)
        Box(Me.RadGroupBox4, "Endorsements", 6, 217, 480, 250)
        Me.RadGroupBox4.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadLabel1, Me.uxEndorsements, Me.btnAddEndorsements, Me.rgEndorsements})
        Place(Me.RadLabel1, "Endorsement:", 10, 25, 85, 20)
        Place(Me.uxEndorsements, "", 100, 22, 290, 24)
        Place(Me.btnAddEndorsements, "Add", 400, 21, 70, 26)
        Place(Me.rgEndorsements, "", 10, 55, 460, 185)
        Me.rgEndorsements.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn With {.FieldName = "endorsementCode", .Name = "endorsementCode", .HeaderText = "Code", .ReadOnly = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn With {.FieldName = "description", .Name = "description", .HeaderText = "Endorsement", .ReadOnly = True},
            New Telerik.WinControls.UI.GridViewDecimalColumn With {.FieldName = "value", .Name = "value", .HeaderText = "Premium"},
            New Telerik.WinControls.UI.GridViewDecimalColumn With {.FieldName = "flatFee", .Name = "flatFee", .HeaderText = "Flat Fee"},
            New Telerik.WinControls.UI.GridViewCommandColumn With {.Name = "Remove", .HeaderText = String.Empty, .DefaultText = "Remove", .UseDefaultText = True}})
        Box(Me.RadGroupBox2, "Other Fees", 492, 217, 500, 250)
        Me.RadGroupBox2.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadLabel2, Me.uxOtherFees, Me.btnAddOtherFees, Me.uxCPLOtherFees})
        Place(Me.RadLabel2, "Other Fee:", 10, 25, 85, 20)
        Place(Me.uxOtherFees, "", 100, 22, 310, 24)
        Place(Me.btnAddOtherFees, "Add", 420, 21, 70, 26)
        Place(Me.uxCPLOtherFees, "", 10, 55, 480, 185)
        Box(Me.RadGroupBox3, "Form Fields", 6, 473, 986, 190)
        Me.RadGroupBox3.Controls.Add(Me.rgFormFields)
        Place(Me.rgFormFields, "", 10, 22, 966, 160)
        Box(Me.RadGroupBox6, "", 6, 669, 986, 50)
        Me.RadGroupBox6.Controls.AddRange(New System.Windows.Forms.Control() {Me.btnSubmit, Me.btnCancel})
        Place(Me.btnSubmit, "Submit", 780, 14, 95, 28)
        Place(Me.btnCancel, "Cancel", 882, 14, 95, 28)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        '
        'panelOldRepublic
        '
        Me.panelOldRepublic.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panelOldRepublic.Name = "panelOldRepublic"
        Me.panelOldRepublic.Visible = False
        Me.panelOldRepublic.Controls.AddRange(New System.Windows.Forms.Control() {Me.rgORLenderGroupBox, Me.rgOROwnergroupBox, Me.rgOldRepublicwaitingbar, Me.rgORGetJacket, Me.rgORCancel})
        Box(Me.rgORLenderGroupBox, "Loan Policy", 6, 6, 490, 650)
        Me.rgORLenderGroupBox.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadGroupBox11, Me.RadGroupBox9})
        Box(Me.RadGroupBox11, "Endorsements", 8, 22, 474, 305)
        Me.RadGroupBox11.Controls.AddRange(New System.Windows.Forms.Control() {Me.uxLoanEndorsements, Me.uxLoanAddEndo, Me.rgORLoanEndorsements})
        Box(Me.RadGroupBox9, "Taxes and Fees", 8, 335, 474, 305)
        Me.RadGroupBox9.Controls.AddRange(New System.Windows.Forms.Control() {Me.uxLoanTaxesandfees, Me.uxLoanAddTaxesandfees, Me.rgORLoanTaxesAndFees})
        Box(Me.rgOROwnergroupBox, "Owner Policy", 502, 6, 490, 650)
        Me.rgOROwnergroupBox.Controls.AddRange(New System.Windows.Forms.Control() {Me.RadGroupBox10, Me.RadGroupBox7})
        Box(Me.RadGroupBox10, "Endorsements", 8, 22, 474, 305)
        Me.RadGroupBox10.Controls.AddRange(New System.Windows.Forms.Control() {Me.uxOwnerEndorsements, Me.uxOwnerAddEndo, Me.rgOROwnerEndorsements})
        Box(Me.RadGroupBox7, "Taxes and Fees", 8, 335, 474, 305)
        Me.RadGroupBox7.Controls.AddRange(New System.Windows.Forms.Control() {Me.uxOwnerTaxesAndFees, Me.uxOwnerAddTaxesandFees, Me.rgOROwnerTaxesAndFees})
        For Each pick In New Telerik.WinControls.UI.RadDropDownList() {Me.uxLoanEndorsements, Me.uxLoanTaxesandfees, Me.uxOwnerEndorsements, Me.uxOwnerTaxesAndFees}
            Place(pick, "", 8, 22, 370, 24)
        Next
        For Each endorsements In New Telerik.WinControls.UI.RadDropDownList() {Me.uxLoanEndorsements, Me.uxOwnerEndorsements}
            endorsements.DisplayMember = "agentDescription"
            endorsements.ValueMember = "endorsementCode"
        Next
        For Each fees In New Telerik.WinControls.UI.RadDropDownList() {Me.uxLoanTaxesandfees, Me.uxOwnerTaxesAndFees}
            fees.DisplayMember = "FeeName"
            fees.ValueMember = "FeeID"
        Next
        For Each add In New Telerik.WinControls.UI.RadButton() {Me.uxLoanAddEndo, Me.uxLoanAddTaxesandfees, Me.uxOwnerAddEndo, Me.uxOwnerAddTaxesandFees}
            Place(add, "Add", 386, 21, 80, 26)
        Next
        For Each grid In New Telerik.WinControls.UI.RadGridView() {Me.rgORLoanEndorsements, Me.rgORLoanTaxesAndFees, Me.rgOROwnerEndorsements, Me.rgOROwnerTaxesAndFees}
            Place(grid, "", 8, 54, 458, 243)
        Next
        Place(Me.rgOldRepublicwaitingbar, "", 6, 664, 60, 50)
        Me.rgOldRepublicwaitingbar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.rgOldRepublicwaitingbar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        Me.rgOldRepublicwaitingbar.Visible = False
        Place(Me.rgORGetJacket, "Get Jacket", 780, 676, 95, 28)
        Place(Me.rgORCancel, "Cancel", 882, 676, 95, 28)
        Me.rgORCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        For Each spin In New Telerik.WinControls.UI.RadSpinEditor() {Me.uxLiabilityAmount, Me.uxPriorLiabilityAmount, Me.uxGrossPremium, Me.uxNetAmount, Me.txtCheckAmount}
            spin.DecimalPlaces = 2
            spin.Maximum = 99999999999.99D
            spin.ThousandsSeparator = True
        Next
        '
        'FidelityJackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 724)
        Me.Controls.Add(Me.panelOldRepublic)
        Me.Controls.Add(Me.panelFidelity)
        Me.Name = "FidelityJackets"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
    End Sub

    Private Shared Sub Box(box As Telerik.WinControls.UI.RadGroupBox, header As String, x As Integer, y As Integer, width As Integer, height As Integer)
        box.HeaderText = header
        box.SetBounds(x, y, width, height)
    End Sub

    Private Shared Sub Place(control As System.Windows.Forms.Control, text As String, x As Integer, y As Integer, width As Integer, height As Integer)
        If text <> String.Empty Then control.Text = text
        control.SetBounds(x, y, width, height)
    End Sub
End Class
