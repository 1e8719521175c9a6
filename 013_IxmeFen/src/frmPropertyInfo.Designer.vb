Partial Class frmPropertyInfo
    Inherits Telerik.WinControls.UI.RadForm

    Public WithEvents fraPlat As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtShortLegal As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtSection As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtDistrict As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLandLot As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtPage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtBook As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtWeek As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtUnit As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtSubCondo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtBlock As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtLot As Telerik.WinControls.UI.RadTextBox
    Public WithEvents lblShortFormLegal As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_0 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_4 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPlatMap_5 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblDistrict As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblSection As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblLandLot As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraProperty As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents optBuyerSellerAddress_1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents optBuyerSellerAddress_0 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents txtTownship As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtParcelID As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cboSubcondo As Telerik.WinControls.UI.RadMultiColumnComboBox
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents cboTaxCategory As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboCounty As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboStates As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboCity As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboProperty As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboPropType As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents lblGovernmentRecording As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblCounty As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_0 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_6 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblSubdivisionCondoIndex As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblPropertyNumberIndex As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_4 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblTaxCategory As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblSubcondoSort As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_7 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPropertyAddress_8 As Telerik.WinControls.UI.RadLabel
    ' Every control is created here and placed in the frame the code fills it from.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.fraPlat = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtShortLegal = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSection = New Telerik.WinControls.UI.RadTextBox()
        Me.txtDistrict = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLandLot = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPage = New Telerik.WinControls.UI.RadTextBox()
        Me.txtBook = New Telerik.WinControls.UI.RadTextBox()
        Me.txtWeek = New Telerik.WinControls.UI.RadTextBox()
        Me.txtUnit = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSubCondo = New Telerik.WinControls.UI.RadTextBox()
        Me.txtBlock = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLot = New Telerik.WinControls.UI.RadTextBox()
        Me.lblShortFormLegal = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_3 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_4 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblDistrict = New Telerik.WinControls.UI.RadLabel()
        Me.lblSection = New Telerik.WinControls.UI.RadLabel()
        Me.lblLandLot = New Telerik.WinControls.UI.RadLabel()
        Me.fraProperty = New Telerik.WinControls.UI.RadGroupBox()
        Me.optBuyerSellerAddress_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me.optBuyerSellerAddress_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtTownship = New Telerik.WinControls.UI.RadTextBox()
        Me.txtParcelID = New Telerik.WinControls.UI.RadTextBox()
        Me.cboSubcondo = New Telerik.WinControls.UI.RadMultiColumnComboBox()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.cboTaxCategory = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboCounty = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboCity = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboProperty = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboPropType = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblGovernmentRecording = New Telerik.WinControls.UI.RadLabel()
        Me.lblCounty = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_3 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_6 = New Telerik.WinControls.UI.RadLabel()
        Me.lblSubdivisionCondoIndex = New Telerik.WinControls.UI.RadLabel()
        Me.lblPropertyNumberIndex = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_4 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblTaxCategory = New Telerik.WinControls.UI.RadLabel()
        Me.lblSubcondoSort = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_7 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPropertyAddress_8 = New Telerik.WinControls.UI.RadLabel()
        Me.grpBottom = New Telerik.WinControls.UI.RadPanel()
        Me.fraTaxes = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtTaxesShown = New Telerik.WinControls.UI.RadTextBox()
        Me.txtTax = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPropertyTaxYear = New Telerik.WinControls.UI.RadDateTimePicker()
        Me._lblTaxes_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblTaxes_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_7 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_6 = New Telerik.WinControls.UI.RadLabel()
        Me.fraAssessments = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtTotal = New NumericControl()
        Me.txtOther = New NumericControl()
        Me.txtImprovements = New NumericControl()
        Me.txtLand = New NumericControl()
        Me.txtOtherInfo = New Telerik.WinControls.UI.RadTextBox()
        Me._lblTaxes_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_8 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_9 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_10 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPlatMap_11 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.lblSpeedOrder = New Telerik.WinControls.UI.RadLabel()
        Me.txtStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyAddress = New Telerik.WinControls.UI.RadAutoCompleteBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.cmdAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdReloadLegal = New Telerik.WinControls.UI.RadButton()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.cmdNext = New Telerik.WinControls.UI.RadButton()
        Me.cmdFinished = New Telerik.WinControls.UI.RadButton()
        Me.cmdPrevious = New Telerik.WinControls.UI.RadButton()
        Me.DefaultTheme1 = New SelnoTor.Themes.DefaultTheme()
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFinished = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsSubCondo = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsPropertyTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuSeparatorItem1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuListsShortFormLegalSequence = New Telerik.WinControls.UI.RadMenuItem()
        Me.rwbWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnDarwin = New Telerik.WinControls.UI.RadButton()
        Me.SuspendLayout()
        Me.txtShortLegal.Multiline = True
        Me.txtTaxesShown.Multiline = True
        Me.txtOtherInfo.Multiline = True
        Me.rwbWaitingBar.Visible = False
        Me.mnuFinished.Text = "Finished"
        Me.RadMenuItem1.Items.Add(Me.mnuFinished)
        Me.RadMenuItem1.Text = "File"
        Me.mnuListsSubCondo.Text = "Subdivisions / Condos"
        Me.RadMenuItem2.Items.Add(Me.mnuListsSubCondo)
        Me.mnuListsPropertyTypes.Text = "Property Types"
        Me.RadMenuItem2.Items.Add(Me.mnuListsPropertyTypes)
        Me.RadMenuItem2.Items.Add(Me.RadMenuSeparatorItem1)
        Me.mnuListsShortFormLegalSequence.Text = "Short Form Legal Sequence"
        Me.RadMenuItem2.Items.Add(Me.mnuListsShortFormLegalSequence)
        Me.RadMenuItem2.Text = "Lists"
        Me.RadMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadMenuItem1, Me.RadMenuItem2})
        Me.RadMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadMenu1.Name = "RadMenu1"
        Me._lblTaxes_0.Location = New System.Drawing.Point(10, 24)
        Me._lblTaxes_0.Name = "_lblTaxes_0"
        Me._lblTaxes_0.AutoSize = False
        Me._lblTaxes_0.Text = "Tax Year"
        Me._lblTaxes_0.Size = New System.Drawing.Size(120, 22)
        Me.fraTaxes.Controls.Add(Me._lblTaxes_0)
        Me.txtPropertyTaxYear.Location = New System.Drawing.Point(136, 24)
        Me.txtPropertyTaxYear.Name = "txtPropertyTaxYear"
        Me.txtPropertyTaxYear.Size = New System.Drawing.Size(150, 22)
        Me.fraTaxes.Controls.Add(Me.txtPropertyTaxYear)
        Me._lblTaxes_2.Location = New System.Drawing.Point(10, 52)
        Me._lblTaxes_2.Name = "_lblTaxes_2"
        Me._lblTaxes_2.AutoSize = False
        Me._lblTaxes_2.Text = "Taxes"
        Me._lblTaxes_2.Size = New System.Drawing.Size(120, 22)
        Me.fraTaxes.Controls.Add(Me._lblTaxes_2)
        Me.txtTax.Location = New System.Drawing.Point(136, 52)
        Me.txtTax.Name = "txtTax"
        Me.txtTax.Size = New System.Drawing.Size(230, 22)
        Me.fraTaxes.Controls.Add(Me.txtTax)
        Me._lblPlatMap_6.Location = New System.Drawing.Point(10, 80)
        Me._lblPlatMap_6.Name = "_lblPlatMap_6"
        Me._lblPlatMap_6.AutoSize = False
        Me._lblPlatMap_6.Text = "Taxes Shown"
        Me._lblPlatMap_6.Size = New System.Drawing.Size(120, 22)
        Me.fraTaxes.Controls.Add(Me._lblPlatMap_6)
        Me.txtTaxesShown.Location = New System.Drawing.Point(136, 80)
        Me.txtTaxesShown.Name = "txtTaxesShown"
        Me.txtTaxesShown.Size = New System.Drawing.Size(300, 44)
        Me.fraTaxes.Controls.Add(Me.txtTaxesShown)
        Me._lblPlatMap_7.Location = New System.Drawing.Point(442, 80)
        Me._lblPlatMap_7.Name = "_lblPlatMap_7"
        Me._lblPlatMap_7.AutoSize = False
        Me._lblPlatMap_7.Text = ""
        Me._lblPlatMap_7.Size = New System.Drawing.Size(10, 22)
        Me.fraTaxes.Controls.Add(Me._lblPlatMap_7)
        Me.fraTaxes.Location = New System.Drawing.Point(0, 0)
        Me.fraTaxes.Name = "fraTaxes"
        Me.fraTaxes.Text = "Taxes"
        Me.fraTaxes.Size = New System.Drawing.Size(485, 150)
        Me.grpBottom.Controls.Add(Me.fraTaxes)
        Me._lblPlatMap_8.Location = New System.Drawing.Point(10, 24)
        Me._lblPlatMap_8.Name = "_lblPlatMap_8"
        Me._lblPlatMap_8.AutoSize = False
        Me._lblPlatMap_8.Text = "Land"
        Me._lblPlatMap_8.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me._lblPlatMap_8)
        Me.txtLand.Location = New System.Drawing.Point(136, 24)
        Me.txtLand.Name = "txtLand"
        Me.txtLand.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me.txtLand)
        Me._lblPlatMap_9.Location = New System.Drawing.Point(10, 52)
        Me._lblPlatMap_9.Name = "_lblPlatMap_9"
        Me._lblPlatMap_9.AutoSize = False
        Me._lblPlatMap_9.Text = "Improvements"
        Me._lblPlatMap_9.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me._lblPlatMap_9)
        Me.txtImprovements.Location = New System.Drawing.Point(136, 52)
        Me.txtImprovements.Name = "txtImprovements"
        Me.txtImprovements.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me.txtImprovements)
        Me._lblPlatMap_10.Location = New System.Drawing.Point(10, 80)
        Me._lblPlatMap_10.Name = "_lblPlatMap_10"
        Me._lblPlatMap_10.AutoSize = False
        Me._lblPlatMap_10.Text = "Other"
        Me._lblPlatMap_10.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me._lblPlatMap_10)
        Me.txtOther.Location = New System.Drawing.Point(136, 80)
        Me.txtOther.Name = "txtOther"
        Me.txtOther.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me.txtOther)
        Me._lblPlatMap_11.Location = New System.Drawing.Point(10, 108)
        Me._lblPlatMap_11.Name = "_lblPlatMap_11"
        Me._lblPlatMap_11.AutoSize = False
        Me._lblPlatMap_11.Text = "Total"
        Me._lblPlatMap_11.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me._lblPlatMap_11)
        Me.txtTotal.Location = New System.Drawing.Point(136, 108)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me.txtTotal)
        Me._lblTaxes_1.Location = New System.Drawing.Point(10, 136)
        Me._lblTaxes_1.Name = "_lblTaxes_1"
        Me._lblTaxes_1.AutoSize = False
        Me._lblTaxes_1.Text = "Other Information"
        Me._lblTaxes_1.Size = New System.Drawing.Size(120, 22)
        Me.fraAssessments.Controls.Add(Me._lblTaxes_1)
        Me.txtOtherInfo.Location = New System.Drawing.Point(136, 136)
        Me.txtOtherInfo.Name = "txtOtherInfo"
        Me.txtOtherInfo.Size = New System.Drawing.Size(300, 44)
        Me.fraAssessments.Controls.Add(Me.txtOtherInfo)
        Me.fraAssessments.Location = New System.Drawing.Point(495, 0)
        Me.fraAssessments.Name = "fraAssessments"
        Me.fraAssessments.Text = "Assessments"
        Me.fraAssessments.Size = New System.Drawing.Size(485, 190)
        Me.grpBottom.Controls.Add(Me.fraAssessments)
        Me.lblPropertyNumberIndex.Location = New System.Drawing.Point(10, 24)
        Me.lblPropertyNumberIndex.Name = "lblPropertyNumberIndex"
        Me.lblPropertyNumberIndex.AutoSize = False
        Me.lblPropertyNumberIndex.Text = "Property"
        Me.lblPropertyNumberIndex.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblPropertyNumberIndex)
        Me.cboProperty.Location = New System.Drawing.Point(136, 24)
        Me.cboProperty.Name = "cboProperty"
        Me.cboProperty.Size = New System.Drawing.Size(150, 22)
        Me.fraProperty.Controls.Add(Me.cboProperty)
        Me.cmdAdd.Location = New System.Drawing.Point(292, 24)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Text = "Add"
        Me.cmdAdd.Size = New System.Drawing.Size(90, 26)
        Me.fraProperty.Controls.Add(Me.cmdAdd)
        Me.cmdDelete.Location = New System.Drawing.Point(388, 24)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Text = "Delete"
        Me.cmdDelete.Size = New System.Drawing.Size(90, 26)
        Me.fraProperty.Controls.Add(Me.cmdDelete)
        Me.lblSpeedOrder.Location = New System.Drawing.Point(10, 56)
        Me.lblSpeedOrder.Name = "lblSpeedOrder"
        Me.lblSpeedOrder.AutoSize = False
        Me.lblSpeedOrder.Text = "Find address"
        Me.lblSpeedOrder.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblSpeedOrder)
        Me.uxPropertyAddress.Location = New System.Drawing.Point(136, 56)
        Me.uxPropertyAddress.Name = "uxPropertyAddress"
        Me.uxPropertyAddress.Size = New System.Drawing.Size(340, 22)
        Me.fraProperty.Controls.Add(Me.uxPropertyAddress)
        AddHandler Me.uxPropertyAddress.KeyDown, AddressOf OnPropertyAddressSelectedKeyDown
        Me._lblPropertyAddress_0.Location = New System.Drawing.Point(10, 84)
        Me._lblPropertyAddress_0.Name = "_lblPropertyAddress_0"
        Me._lblPropertyAddress_0.AutoSize = False
        Me._lblPropertyAddress_0.Text = "Street"
        Me._lblPropertyAddress_0.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_0)
        Me.txtStreet.Location = New System.Drawing.Point(136, 84)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(340, 22)
        Me.fraProperty.Controls.Add(Me.txtStreet)
        Me._lblPropertyAddress_2.Location = New System.Drawing.Point(10, 112)
        Me._lblPropertyAddress_2.Name = "_lblPropertyAddress_2"
        Me._lblPropertyAddress_2.AutoSize = False
        Me._lblPropertyAddress_2.Text = "City"
        Me._lblPropertyAddress_2.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_2)
        Me.cboCity.Location = New System.Drawing.Point(136, 112)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(200, 22)
        Me.fraProperty.Controls.Add(Me.cboCity)
        Me._lblPropertyAddress_3.Location = New System.Drawing.Point(10, 140)
        Me._lblPropertyAddress_3.Name = "_lblPropertyAddress_3"
        Me._lblPropertyAddress_3.AutoSize = False
        Me._lblPropertyAddress_3.Text = "State"
        Me._lblPropertyAddress_3.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_3)
        Me.cboStates.Location = New System.Drawing.Point(136, 140)
        Me.cboStates.Name = "cboStates"
        Me.cboStates.Size = New System.Drawing.Size(150, 22)
        Me.fraProperty.Controls.Add(Me.cboStates)
        Me._lblPropertyAddress_4.Location = New System.Drawing.Point(292, 140)
        Me._lblPropertyAddress_4.Name = "_lblPropertyAddress_4"
        Me._lblPropertyAddress_4.AutoSize = False
        Me._lblPropertyAddress_4.Text = "ZIP"
        Me._lblPropertyAddress_4.Size = New System.Drawing.Size(40, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_4)
        Me.txtZip.Location = New System.Drawing.Point(338, 140)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(100, 22)
        Me.fraProperty.Controls.Add(Me.txtZip)
        Me.lblCounty.Location = New System.Drawing.Point(10, 168)
        Me.lblCounty.Name = "lblCounty"
        Me.lblCounty.AutoSize = False
        Me.lblCounty.Text = "County"
        Me.lblCounty.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblCounty)
        Me.cboCounty.Location = New System.Drawing.Point(136, 168)
        Me.cboCounty.Name = "cboCounty"
        Me.cboCounty.Size = New System.Drawing.Size(200, 22)
        Me.fraProperty.Controls.Add(Me.cboCounty)
        Me._lblPropertyAddress_6.Location = New System.Drawing.Point(10, 196)
        Me._lblPropertyAddress_6.Name = "_lblPropertyAddress_6"
        Me._lblPropertyAddress_6.AutoSize = False
        Me._lblPropertyAddress_6.Text = "Township"
        Me._lblPropertyAddress_6.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_6)
        Me.txtTownship.Location = New System.Drawing.Point(136, 196)
        Me.txtTownship.Name = "txtTownship"
        Me.txtTownship.Size = New System.Drawing.Size(230, 22)
        Me.fraProperty.Controls.Add(Me.txtTownship)
        Me._lblPropertyAddress_7.Location = New System.Drawing.Point(10, 224)
        Me._lblPropertyAddress_7.Name = "_lblPropertyAddress_7"
        Me._lblPropertyAddress_7.AutoSize = False
        Me._lblPropertyAddress_7.Text = "Parcel ID"
        Me._lblPropertyAddress_7.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_7)
        Me.txtParcelID.Location = New System.Drawing.Point(136, 224)
        Me.txtParcelID.Name = "txtParcelID"
        Me.txtParcelID.Size = New System.Drawing.Size(230, 22)
        Me.fraProperty.Controls.Add(Me.txtParcelID)
        Me._lblPropertyAddress_8.Location = New System.Drawing.Point(10, 252)
        Me._lblPropertyAddress_8.Name = "_lblPropertyAddress_8"
        Me._lblPropertyAddress_8.AutoSize = False
        Me._lblPropertyAddress_8.Text = "Property Type"
        Me._lblPropertyAddress_8.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me._lblPropertyAddress_8)
        Me.cboPropType.Location = New System.Drawing.Point(136, 252)
        Me.cboPropType.Name = "cboPropType"
        Me.cboPropType.Size = New System.Drawing.Size(230, 22)
        Me.fraProperty.Controls.Add(Me.cboPropType)
        Me.lblTaxCategory.Location = New System.Drawing.Point(10, 280)
        Me.lblTaxCategory.Name = "lblTaxCategory"
        Me.lblTaxCategory.AutoSize = False
        Me.lblTaxCategory.Text = "Tax Category"
        Me.lblTaxCategory.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblTaxCategory)
        Me.cboTaxCategory.Location = New System.Drawing.Point(136, 280)
        Me.cboTaxCategory.Name = "cboTaxCategory"
        Me.cboTaxCategory.Size = New System.Drawing.Size(230, 22)
        Me.fraProperty.Controls.Add(Me.cboTaxCategory)
        Me.lblSubdivisionCondoIndex.Location = New System.Drawing.Point(10, 308)
        Me.lblSubdivisionCondoIndex.Name = "lblSubdivisionCondoIndex"
        Me.lblSubdivisionCondoIndex.AutoSize = False
        Me.lblSubdivisionCondoIndex.Text = "Subdivision / Condo"
        Me.lblSubdivisionCondoIndex.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblSubdivisionCondoIndex)
        Me.cboSubcondo.Location = New System.Drawing.Point(136, 308)
        Me.cboSubcondo.Name = "cboSubcondo"
        Me.cboSubcondo.Size = New System.Drawing.Size(250, 22)
        Me.fraProperty.Controls.Add(Me.cboSubcondo)
        Me.lblSubcondoSort.Location = New System.Drawing.Point(392, 308)
        Me.lblSubcondoSort.Name = "lblSubcondoSort"
        Me.lblSubcondoSort.AutoSize = False
        Me.lblSubcondoSort.Text = ""
        Me.lblSubcondoSort.Size = New System.Drawing.Size(80, 22)
        Me.fraProperty.Controls.Add(Me.lblSubcondoSort)
        Me.lblGovernmentRecording.Location = New System.Drawing.Point(10, 336)
        Me.lblGovernmentRecording.Name = "lblGovernmentRecording"
        Me.lblGovernmentRecording.AutoSize = False
        Me.lblGovernmentRecording.Text = "Address is the"
        Me.lblGovernmentRecording.Size = New System.Drawing.Size(120, 22)
        Me.fraProperty.Controls.Add(Me.lblGovernmentRecording)
        Me.optBuyerSellerAddress_0.Location = New System.Drawing.Point(136, 336)
        Me.optBuyerSellerAddress_0.Name = "optBuyerSellerAddress_0"
        Me.optBuyerSellerAddress_0.Text = "Buyer's address"
        Me.optBuyerSellerAddress_0.Size = New System.Drawing.Size(120, 20)
        Me.fraProperty.Controls.Add(Me.optBuyerSellerAddress_0)
        Me.optBuyerSellerAddress_1.Location = New System.Drawing.Point(262, 336)
        Me.optBuyerSellerAddress_1.Name = "optBuyerSellerAddress_1"
        Me.optBuyerSellerAddress_1.Text = "Seller's address"
        Me.optBuyerSellerAddress_1.Size = New System.Drawing.Size(120, 20)
        Me.fraProperty.Controls.Add(Me.optBuyerSellerAddress_1)
        Me.btnDarwin.Location = New System.Drawing.Point(10, 364)
        Me.btnDarwin.Name = "btnDarwin"
        Me.btnDarwin.Text = "Darwin"
        Me.btnDarwin.Size = New System.Drawing.Size(90, 26)
        Me.fraProperty.Controls.Add(Me.btnDarwin)
        Me.fraProperty.Location = New System.Drawing.Point(10, 32)
        Me.fraProperty.Name = "fraProperty"
        Me.fraProperty.Text = "Property"
        Me.fraProperty.Size = New System.Drawing.Size(500, 400)
        Me.Controls.Add(Me.fraProperty)
        Me._lblPlatMap_0.Location = New System.Drawing.Point(10, 24)
        Me._lblPlatMap_0.Name = "_lblPlatMap_0"
        Me._lblPlatMap_0.AutoSize = False
        Me._lblPlatMap_0.Text = "Lot"
        Me._lblPlatMap_0.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_0)
        Me.txtLot.Location = New System.Drawing.Point(136, 24)
        Me.txtLot.Name = "txtLot"
        Me.txtLot.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtLot)
        Me._lblPlatMap_1.Location = New System.Drawing.Point(262, 24)
        Me._lblPlatMap_1.Name = "_lblPlatMap_1"
        Me._lblPlatMap_1.AutoSize = False
        Me._lblPlatMap_1.Text = "Block"
        Me._lblPlatMap_1.Size = New System.Drawing.Size(60, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_1)
        Me.txtBlock.Location = New System.Drawing.Point(328, 24)
        Me.txtBlock.Name = "txtBlock"
        Me.txtBlock.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtBlock)
        Me._lblPlatMap_2.Location = New System.Drawing.Point(10, 52)
        Me._lblPlatMap_2.Name = "_lblPlatMap_2"
        Me._lblPlatMap_2.AutoSize = False
        Me._lblPlatMap_2.Text = "Unit"
        Me._lblPlatMap_2.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_2)
        Me.txtUnit.Location = New System.Drawing.Point(136, 52)
        Me.txtUnit.Name = "txtUnit"
        Me.txtUnit.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtUnit)
        Me._lblPlatMap_3.Location = New System.Drawing.Point(262, 52)
        Me._lblPlatMap_3.Name = "_lblPlatMap_3"
        Me._lblPlatMap_3.AutoSize = False
        Me._lblPlatMap_3.Text = "Week"
        Me._lblPlatMap_3.Size = New System.Drawing.Size(60, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_3)
        Me.txtWeek.Location = New System.Drawing.Point(328, 52)
        Me.txtWeek.Name = "txtWeek"
        Me.txtWeek.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtWeek)
        Me._lblPlatMap_4.Location = New System.Drawing.Point(10, 80)
        Me._lblPlatMap_4.Name = "_lblPlatMap_4"
        Me._lblPlatMap_4.AutoSize = False
        Me._lblPlatMap_4.Text = "Book"
        Me._lblPlatMap_4.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_4)
        Me.txtBook.Location = New System.Drawing.Point(136, 80)
        Me.txtBook.Name = "txtBook"
        Me.txtBook.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtBook)
        Me._lblPlatMap_5.Location = New System.Drawing.Point(262, 80)
        Me._lblPlatMap_5.Name = "_lblPlatMap_5"
        Me._lblPlatMap_5.AutoSize = False
        Me._lblPlatMap_5.Text = "Page"
        Me._lblPlatMap_5.Size = New System.Drawing.Size(60, 22)
        Me.fraPlat.Controls.Add(Me._lblPlatMap_5)
        Me.txtPage.Location = New System.Drawing.Point(328, 80)
        Me.txtPage.Name = "txtPage"
        Me.txtPage.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtPage)
        Me.lblSection.Location = New System.Drawing.Point(10, 108)
        Me.lblSection.Name = "lblSection"
        Me.lblSection.AutoSize = False
        Me.lblSection.Text = "Section"
        Me.lblSection.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.lblSection)
        Me.txtSection.Location = New System.Drawing.Point(136, 108)
        Me.txtSection.Name = "txtSection"
        Me.txtSection.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtSection)
        Me.lblDistrict.Location = New System.Drawing.Point(262, 108)
        Me.lblDistrict.Name = "lblDistrict"
        Me.lblDistrict.AutoSize = False
        Me.lblDistrict.Text = "District"
        Me.lblDistrict.Size = New System.Drawing.Size(60, 22)
        Me.fraPlat.Controls.Add(Me.lblDistrict)
        Me.txtDistrict.Location = New System.Drawing.Point(328, 108)
        Me.txtDistrict.Name = "txtDistrict"
        Me.txtDistrict.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtDistrict)
        Me.lblLandLot.Location = New System.Drawing.Point(10, 136)
        Me.lblLandLot.Name = "lblLandLot"
        Me.lblLandLot.AutoSize = False
        Me.lblLandLot.Text = "Land Lot"
        Me.lblLandLot.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.lblLandLot)
        Me.txtLandLot.Location = New System.Drawing.Point(136, 136)
        Me.txtLandLot.Name = "txtLandLot"
        Me.txtLandLot.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.txtLandLot)
        Me.RadLabel1.Location = New System.Drawing.Point(10, 164)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Text = "Subdivision"
        Me.RadLabel1.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.RadLabel1)
        Me.txtSubCondo.Location = New System.Drawing.Point(136, 164)
        Me.txtSubCondo.Name = "txtSubCondo"
        Me.txtSubCondo.Size = New System.Drawing.Size(320, 22)
        Me.fraPlat.Controls.Add(Me.txtSubCondo)
        Me.lblShortFormLegal.Location = New System.Drawing.Point(10, 192)
        Me.lblShortFormLegal.Name = "lblShortFormLegal"
        Me.lblShortFormLegal.AutoSize = False
        Me.lblShortFormLegal.Text = "Short Form Legal"
        Me.lblShortFormLegal.Size = New System.Drawing.Size(120, 22)
        Me.fraPlat.Controls.Add(Me.lblShortFormLegal)
        Me.cmdReloadLegal.Location = New System.Drawing.Point(136, 192)
        Me.cmdReloadLegal.Name = "cmdReloadLegal"
        Me.cmdReloadLegal.Text = "Reload Legal"
        Me.cmdReloadLegal.Size = New System.Drawing.Size(90, 26)
        Me.fraPlat.Controls.Add(Me.cmdReloadLegal)
        Me.txtShortLegal.Location = New System.Drawing.Point(10, 224)
        Me.txtShortLegal.Name = "txtShortLegal"
        Me.txtShortLegal.Size = New System.Drawing.Size(458, 150)
        Me.fraPlat.Controls.Add(Me.txtShortLegal)
        Me.fraPlat.Location = New System.Drawing.Point(520, 32)
        Me.fraPlat.Name = "fraPlat"
        Me.fraPlat.Text = "Legal Description"
        Me.fraPlat.Size = New System.Drawing.Size(480, 400)
        Me.Controls.Add(Me.fraPlat)
        Me.grpBottom.Location = New System.Drawing.Point(10, 440)
        Me.grpBottom.Name = "grpBottom"
        Me.grpBottom.Size = New System.Drawing.Size(985, 195)
        Me.Controls.Add(Me.grpBottom)
        Me.cmdPrevious.Location = New System.Drawing.Point(10, 8)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Text = "Previous"
        Me.cmdPrevious.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.cmdPrevious)
        Me.cmdNext.Location = New System.Drawing.Point(106, 8)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Text = "Next"
        Me.cmdNext.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.cmdNext)
        Me.cmdFinished.Location = New System.Drawing.Point(202, 8)
        Me.cmdFinished.Name = "cmdFinished"
        Me.cmdFinished.Text = "Finished"
        Me.cmdFinished.Size = New System.Drawing.Size(90, 26)
        Me.RadGroupBox1.Controls.Add(Me.cmdFinished)
        Me.rwbWaitingBar.Location = New System.Drawing.Point(308, 8)
        Me.rwbWaitingBar.Name = "rwbWaitingBar"
        Me.rwbWaitingBar.Size = New System.Drawing.Size(60, 26)
        Me.RadGroupBox1.Controls.Add(Me.rwbWaitingBar)
        Me.RadGroupBox1.Location = New System.Drawing.Point(10, 640)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(985, 44)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.RadMenu1)
        Me.ClientSize = New System.Drawing.Size(1010, 700)
        Me.Name = "frmPropertyInfo"
        Me.Text = "Property Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
End Class
