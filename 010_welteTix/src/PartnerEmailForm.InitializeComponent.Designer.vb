Partial Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem3 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem4 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem5 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem6 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem7 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem8 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem9 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim GridViewCheckBoxColumn1 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.uxClosingDateDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxClosingDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDogs = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtAdditionalEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxGate = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.uxQuoteOnly = New Telerik.WinControls.UI.RadCheckBox()
        Me.ux48HourRush = New Telerik.WinControls.UI.RadCheckBox()
        Me.ux24HourRush = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxAgentCityStateZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPhoneNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAgentStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxEmailTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxContactTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSurveyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxMortgageTypeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxMortgageTypeLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNotesTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLienCodeSearchCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxOpenPermitSearchCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxAssociationEstoppelRequest = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxSubmitLienSearchButton = New Telerik.WinControls.UI.RadButton()
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNeedByDate = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.rwbRefresh = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.uxTargetSurveyEmail = New Telerik.WinControls.UI.RadButton()
        Me.uxStartSurveyDatePicker = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxStartSurveyLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxElevationCertificate = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLongLegalGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLongLegalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxOtherSurveyCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLakeRidgePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxSurveyTypeLakeRidgeDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBoundarySurveyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxNotFloodZone = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxBoundarySurveyCheckBox = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLienSearchPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxEliteSurveyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxLongSurveyDisclaimer = New Telerik.WinControls.UI.RadLabel()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.uxNotifyEmail = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxNotifyEmailLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderTypePanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxOrderTypesDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.uxControlPanel = New Telerik.WinControls.UI.RadPanel()
        Me.RadPanel4 = New Telerik.WinControls.UI.RadPanel()
        Me.uxAttachDocumentsGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSalesPriceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmountLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderwriterNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderNameTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.RadPanel3 = New Telerik.WinControls.UI.RadPanel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerInfoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxAccessCode = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLegalTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelIdTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSubcondoTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxZipTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCountyTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxStateTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCityTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxStreetTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAllOptionsPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxNotifyEmailPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxDatesPanel = New Telerik.WinControls.UI.RadPanel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxDogs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionalEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxQuoteOnly, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ux48HourRush, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ux24HourRush, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSurveyPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSurveyPanel.SuspendLayout()
        CType(Me.uxMortgageTypeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMortgageTypeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienCodeSearchCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOpenPermitSearchCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssociationEstoppelRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLienSearchDocumentsGridView.SuspendLayout()
        CType(Me.rwbRefresh, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTargetSurveyEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartSurveyDatePicker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStartSurveyLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxElevationCertificate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLongLegalGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLongLegalGroupBox.SuspendLayout()
        CType(Me.uxLongLegalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOtherSurveyCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLakeRidgePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLakeRidgePanel.SuspendLayout()
        CType(Me.uxSurveyTypeLakeRidgeDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBoundarySurveyPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxBoundarySurveyPanel.SuspendLayout()
        CType(Me.uxNotFloodZone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBoundarySurveyCheckBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxLienSearchPanel.SuspendLayout()
        CType(Me.uxEliteSurveyPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxEliteSurveyPanel.SuspendLayout()
        CType(Me.uxLongSurveyDisclaimer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotifyEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotifyEmailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderTypePanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrderTypePanel.SuspendLayout()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxControlPanel.SuspendLayout()
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel4.SuspendLayout()
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAttachDocumentsGroupBox.SuspendLayout()
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSalesPriceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmountLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriterNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel3.SuspendLayout()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAllOptionsPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAllOptionsPanel.SuspendLayout()
        CType(Me.uxNotifyEmailPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotifyEmailPanel.SuspendLayout()
        CType(Me.uxDatesPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDatesPanel.SuspendLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(1, 1)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(250, 150)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'uxClosingDateDatePicker
        '
        Me.uxClosingDateDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxClosingDateDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxClosingDateDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxClosingDateDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDateDatePicker.Location = New System.Drawing.Point(125, 7)
        Me.uxClosingDateDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxClosingDateDatePicker.Name = "uxClosingDateDatePicker"
        Me.uxClosingDateDatePicker.Size = New System.Drawing.Size(100, 23)
        Me.uxClosingDateDatePicker.TabIndex = 16
        Me.uxClosingDateDatePicker.TabStop = False
        Me.uxClosingDateDatePicker.Value = New Date(2020, 1, 24, 0, 0, 0, 0)
        '
        'uxClosingDateLabel
        '
        Me.uxClosingDateLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxClosingDateLabel.Location = New System.Drawing.Point(36, 8)
        Me.uxClosingDateLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxClosingDateLabel.Name = "uxClosingDateLabel"
        Me.uxClosingDateLabel.Size = New System.Drawing.Size(85, 21)
        Me.uxClosingDateLabel.TabIndex = 15
        Me.uxClosingDateLabel.Text = "Closing Date:"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxDogs)
        Me.RadGroupBox1.Controls.Add(Me.txtAdditionalEmail)
        Me.RadGroupBox1.Controls.Add(Me.uxGate)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox1.Controls.Add(Me.uxQuoteOnly)
        Me.RadGroupBox1.Controls.Add(Me.ux48HourRush)
        Me.RadGroupBox1.Controls.Add(Me.ux24HourRush)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentCityStateZipTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxPhoneNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxFileNumberTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxAgentStreetTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox1.Controls.Add(Me.uxEmailTextBox)
        Me.RadGroupBox1.Controls.Add(Me.uxContactTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.PictureBox1)
        Me.RadGroupBox1.Controls.Add(Me.uxNameTextBox)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox1.HeaderText = "                                                                     Client Information:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox1.Size = New System.Drawing.Size(998, 152)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "                                                                     Client Information:"
        '
        'uxDogs
        '
        Me.uxDogs.BackColor = System.Drawing.Color.Transparent
        Me.uxDogs.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDogs.Location = New System.Drawing.Point(860, 69)
        Me.uxDogs.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDogs.Name = "uxDogs"
        Me.uxDogs.Size = New System.Drawing.Size(52, 21)
        Me.uxDogs.TabIndex = 65
        Me.uxDogs.TabStop = False
        Me.uxDogs.Text = "Dogs"
        '
        'txtAdditionalEmail
        '
        Me.txtAdditionalEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtAdditionalEmail.Location = New System.Drawing.Point(653, 53)
        Me.txtAdditionalEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.txtAdditionalEmail.Name = "txtAdditionalEmail"
        Me.txtAdditionalEmail.Size = New System.Drawing.Size(185, 23)
        Me.txtAdditionalEmail.TabIndex = 11
        '
        'uxGate
        '
        Me.uxGate.BackColor = System.Drawing.Color.Transparent
        Me.uxGate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxGate.Location = New System.Drawing.Point(860, 90)
        Me.uxGate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxGate.Name = "uxGate"
        Me.uxGate.Size = New System.Drawing.Size(48, 21)
        Me.uxGate.TabIndex = 66
        Me.uxGate.TabStop = False
        Me.uxGate.Text = "Gate"
        '
        'RadLabel22
        '
        Me.RadLabel22.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel22.Location = New System.Drawing.Point(543, 54)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(106, 21)
        Me.RadLabel22.TabIndex = 73
        Me.RadLabel22.Text = "Additional Email:"
        Me.RadLabel22.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxQuoteOnly
        '
        Me.uxQuoteOnly.BackColor = System.Drawing.Color.Transparent
        Me.uxQuoteOnly.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxQuoteOnly.Location = New System.Drawing.Point(860, 111)
        Me.uxQuoteOnly.Margin = New System.Windows.Forms.Padding(1)
        Me.uxQuoteOnly.Name = "uxQuoteOnly"
        Me.uxQuoteOnly.Size = New System.Drawing.Size(117, 21)
        Me.uxQuoteOnly.TabIndex = 28
        Me.uxQuoteOnly.TabStop = False
        Me.uxQuoteOnly.Text = "For Quote Only"
        '
        'ux48HourRush
        '
        Me.ux48HourRush.BackColor = System.Drawing.Color.Transparent
        Me.ux48HourRush.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ux48HourRush.Location = New System.Drawing.Point(860, 48)
        Me.ux48HourRush.Margin = New System.Windows.Forms.Padding(1)
        Me.ux48HourRush.Name = "ux48HourRush"
        Me.ux48HourRush.Size = New System.Drawing.Size(101, 21)
        Me.ux48HourRush.TabIndex = 16
        Me.ux48HourRush.TabStop = False
        Me.ux48HourRush.Text = "48 Hour Rush"
        '
        'ux24HourRush
        '
        Me.ux24HourRush.BackColor = System.Drawing.Color.Transparent
        Me.ux24HourRush.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ux24HourRush.Location = New System.Drawing.Point(860, 27)
        Me.ux24HourRush.Margin = New System.Windows.Forms.Padding(1)
        Me.ux24HourRush.Name = "ux24HourRush"
        Me.ux24HourRush.Size = New System.Drawing.Size(101, 21)
        Me.ux24HourRush.TabIndex = 15
        Me.ux24HourRush.TabStop = False
        Me.ux24HourRush.Text = "24 Hour Rush"
        '
        'uxAgentCityStateZipTextBox
        '
        Me.uxAgentCityStateZipTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAgentCityStateZipTextBox.Location = New System.Drawing.Point(351, 80)
        Me.uxAgentCityStateZipTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAgentCityStateZipTextBox.Name = "uxAgentCityStateZipTextBox"
        Me.uxAgentCityStateZipTextBox.ReadOnly = True
        Me.uxAgentCityStateZipTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxAgentCityStateZipTextBox.TabIndex = 6
        '
        'uxPhoneNumberTextBox
        '
        Me.uxPhoneNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxPhoneNumberTextBox.Location = New System.Drawing.Point(653, 80)
        Me.uxPhoneNumberTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPhoneNumberTextBox.Name = "uxPhoneNumberTextBox"
        Me.uxPhoneNumberTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxPhoneNumberTextBox.TabIndex = 12
        '
        'uxFileNumberTextBox
        '
        Me.uxFileNumberTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxFileNumberTextBox.Location = New System.Drawing.Point(653, 107)
        Me.uxFileNumberTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFileNumberTextBox.Name = "uxFileNumberTextBox"
        Me.uxFileNumberTextBox.ReadOnly = True
        Me.uxFileNumberTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxFileNumberTextBox.TabIndex = 14
        '
        'uxAgentStreetTextBox
        '
        Me.uxAgentStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAgentStreetTextBox.Location = New System.Drawing.Point(351, 53)
        Me.uxAgentStreetTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAgentStreetTextBox.Name = "uxAgentStreetTextBox"
        Me.uxAgentStreetTextBox.ReadOnly = True
        Me.uxAgentStreetTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxAgentStreetTextBox.TabIndex = 4
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel14.Location = New System.Drawing.Point(302, 53)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel14.TabIndex = 3
        Me.RadLabel14.Text = "Street:"
        '
        'uxEmailTextBox
        '
        Me.uxEmailTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEmailTextBox.Location = New System.Drawing.Point(653, 25)
        Me.uxEmailTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEmailTextBox.Name = "uxEmailTextBox"
        Me.uxEmailTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxEmailTextBox.TabIndex = 10
        '
        'uxContactTextBox
        '
        Me.uxContactTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxContactTextBox.Location = New System.Drawing.Point(351, 107)
        Me.uxContactTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxContactTextBox.Name = "uxContactTextBox"
        Me.uxContactTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxContactTextBox.TabIndex = 8
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel5.Location = New System.Drawing.Point(594, 108)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(54, 21)
        Me.RadLabel5.TabIndex = 13
        Me.RadLabel5.Text = "File No.:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel4.Location = New System.Drawing.Point(602, 81)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(47, 21)
        Me.RadLabel4.TabIndex = 11
        Me.RadLabel4.Text = "Phone:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel3.Location = New System.Drawing.Point(608, 27)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel3.TabIndex = 9
        Me.RadLabel3.Text = "Email:"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel2.Location = New System.Drawing.Point(291, 108)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(56, 21)
        Me.RadLabel2.TabIndex = 7
        Me.RadLabel2.Text = "Contact:"
        '
        'uxNameTextBox
        '
        Me.uxNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNameTextBox.Location = New System.Drawing.Point(351, 26)
        Me.uxNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNameTextBox.Name = "uxNameTextBox"
        Me.uxNameTextBox.ReadOnly = True
        Me.uxNameTextBox.Size = New System.Drawing.Size(185, 23)
        Me.uxNameTextBox.TabIndex = 2
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel1.Location = New System.Drawing.Point(302, 27)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "Name:"
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel13.Location = New System.Drawing.Point(253, 81)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(94, 21)
        Me.RadLabel13.TabIndex = 5
        Me.RadLabel13.Text = "City, State, Zip:"
        '
        'uxSurveyPanel
        '
        Me.uxSurveyPanel.Controls.Add(Me.uxMortgageTypeDropDown)
        Me.uxSurveyPanel.Controls.Add(Me.uxMortgageTypeLabel)
        Me.uxSurveyPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSurveyPanel.Location = New System.Drawing.Point(252, 0)
        Me.uxSurveyPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSurveyPanel.Name = "uxSurveyPanel"
        Me.uxSurveyPanel.Size = New System.Drawing.Size(746, 31)
        Me.uxSurveyPanel.TabIndex = 74
        Me.uxSurveyPanel.Visible = False
        '
        'uxMortgageTypeDropDown
        '
        Me.uxMortgageTypeDropDown.DropDownAnimationEnabled = True
        Me.uxMortgageTypeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxMortgageTypeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxMortgageTypeDropDown.Location = New System.Drawing.Point(282, 3)
        Me.uxMortgageTypeDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMortgageTypeDropDown.Name = "uxMortgageTypeDropDown"
        Me.uxMortgageTypeDropDown.Size = New System.Drawing.Size(200, 23)
        Me.uxMortgageTypeDropDown.TabIndex = 27
        '
        'uxMortgageTypeLabel
        '
        Me.uxMortgageTypeLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxMortgageTypeLabel.Location = New System.Drawing.Point(176, 4)
        Me.uxMortgageTypeLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMortgageTypeLabel.Name = "uxMortgageTypeLabel"
        Me.uxMortgageTypeLabel.Size = New System.Drawing.Size(100, 21)
        Me.uxMortgageTypeLabel.TabIndex = 52
        Me.uxMortgageTypeLabel.Text = "Mortgage Type:"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxNotesTextBox)
        Me.RadGroupBox5.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 12.0!)
        Me.RadGroupBox5.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox5.HeaderText = "Notes:"
        Me.RadGroupBox5.Location = New System.Drawing.Point(0, 220)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(329, 62)
        Me.RadGroupBox5.TabIndex = 43
        Me.RadGroupBox5.Text = "Notes:"
        '
        'uxNotesTextBox
        '
        Me.uxNotesTextBox.AutoSize = False
        Me.uxNotesTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNotesTextBox.Location = New System.Drawing.Point(5, 19)
        Me.uxNotesTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotesTextBox.Multiline = True
        Me.uxNotesTextBox.Name = "uxNotesTextBox"
        Me.uxNotesTextBox.Size = New System.Drawing.Size(318, 39)
        Me.uxNotesTextBox.TabIndex = 44
        '
        'uxLienCodeSearchCheckBox
        '
        Me.uxLienCodeSearchCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxLienCodeSearchCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLienCodeSearchCheckBox.Location = New System.Drawing.Point(124, 3)
        Me.uxLienCodeSearchCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLienCodeSearchCheckBox.Name = "uxLienCodeSearchCheckBox"
        Me.uxLienCodeSearchCheckBox.Size = New System.Drawing.Size(110, 21)
        Me.uxLienCodeSearchCheckBox.TabIndex = 19
        Me.uxLienCodeSearchCheckBox.Text = "Lien/Code Srch"
        '
        'uxOpenPermitSearchCheckBox
        '
        Me.uxOpenPermitSearchCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxOpenPermitSearchCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOpenPermitSearchCheckBox.Location = New System.Drawing.Point(255, 3)
        Me.uxOpenPermitSearchCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOpenPermitSearchCheckBox.Name = "uxOpenPermitSearchCheckBox"
        Me.uxOpenPermitSearchCheckBox.Size = New System.Drawing.Size(125, 21)
        Me.uxOpenPermitSearchCheckBox.TabIndex = 20
        Me.uxOpenPermitSearchCheckBox.Text = "Open Permit Srch"
        '
        'uxAssociationEstoppelRequest
        '
        Me.uxAssociationEstoppelRequest.BackColor = System.Drawing.Color.Transparent
        Me.uxAssociationEstoppelRequest.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAssociationEstoppelRequest.Location = New System.Drawing.Point(397, 3)
        Me.uxAssociationEstoppelRequest.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAssociationEstoppelRequest.Name = "uxAssociationEstoppelRequest"
        Me.uxAssociationEstoppelRequest.Size = New System.Drawing.Size(161, 21)
        Me.uxAssociationEstoppelRequest.TabIndex = 21
        Me.uxAssociationEstoppelRequest.Text = "Assoc Estoppel Request"
        '
        'uxSubmitLienSearchButton
        '
        Me.uxSubmitLienSearchButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSubmitLienSearchButton.Location = New System.Drawing.Point(863, 59)
        Me.uxSubmitLienSearchButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubmitLienSearchButton.Name = "uxSubmitLienSearchButton"
        Me.uxSubmitLienSearchButton.Size = New System.Drawing.Size(126, 34)
        Me.uxSubmitLienSearchButton.TabIndex = 49
        Me.uxSubmitLienSearchButton.Text = "Submit Order"
        '
        'uxNeedByDatePicker
        '
        Me.uxNeedByDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxNeedByDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxNeedByDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNeedByDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxNeedByDatePicker.Location = New System.Drawing.Point(125, 32)
        Me.uxNeedByDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDatePicker.Name = "uxNeedByDatePicker"
        Me.uxNeedByDatePicker.Size = New System.Drawing.Size(100, 23)
        Me.uxNeedByDatePicker.TabIndex = 18
        Me.uxNeedByDatePicker.TabStop = False
        Me.uxNeedByDatePicker.Value = New Date(2020, 1, 24, 0, 0, 0, 0)
        '
        'uxNeedByDate
        '
        Me.uxNeedByDate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNeedByDate.Location = New System.Drawing.Point(30, 33)
        Me.uxNeedByDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNeedByDate.Name = "uxNeedByDate"
        Me.uxNeedByDate.Size = New System.Drawing.Size(91, 21)
        Me.uxNeedByDate.TabIndex = 17
        Me.uxNeedByDate.Text = "Need By Date:"
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.RadGroupBox6.Controls.Add(Me.btnCredentials)
        Me.RadGroupBox6.Controls.Add(Me.uxSubmitLienSearchButton)
        Me.RadGroupBox6.Controls.Add(Me.uxTargetSurveyEmail)
        Me.RadGroupBox6.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox6.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox6.HeaderText = "Current Orders"
        Me.RadGroupBox6.Location = New System.Drawing.Point(0, 240)
        Me.RadGroupBox6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox6.Size = New System.Drawing.Size(998, 97)
        Me.RadGroupBox6.TabIndex = 47
        Me.RadGroupBox6.Text = "Current Orders"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Controls.Add(Me.rwbRefresh)
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(5, 21)
        '
        '
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderID"
        GridViewTextBoxColumn1.HeaderText = "Order ID"
        GridViewTextBoxColumn1.Name = "OrderID"
        GridViewTextBoxColumn1.Width = 80
        GridViewTextBoxColumn2.FieldName = "DocumentType"
        GridViewTextBoxColumn2.HeaderText = "Document Type"
        GridViewTextBoxColumn2.IsVisible = False
        GridViewTextBoxColumn2.Name = "DocumentType"
        GridViewTextBoxColumn2.Width = 200
        GridViewTextBoxColumn2.WrapText = True
        GridViewTextBoxColumn3.FieldName = "Partner"
        GridViewTextBoxColumn3.HeaderText = "Lien Search Partner"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "Partner"
        GridViewTextBoxColumn3.Width = 120
        GridViewDateTimeColumn1.FieldName = "CreateDatetime"
        GridViewDateTimeColumn1.HeaderText = "Created Date"
        GridViewDateTimeColumn1.Name = "CreateDatetime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 200
        GridViewTextBoxColumn4.FieldName = "OrderStatus"
        GridViewTextBoxColumn4.HeaderText = "Package Status"
        GridViewTextBoxColumn4.Name = "OrderStatus"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 120
        GridViewTextBoxColumn5.FieldName = "propertyAddress"
        GridViewTextBoxColumn5.HeaderText = "Property"
        GridViewTextBoxColumn5.Name = "propertyAddress"
        GridViewTextBoxColumn5.Width = 115
        GridViewCommandColumn1.HeaderText = String.Empty
        GridViewCommandColumn1.Image = My.Resources.Resources.DownloadIcon32
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 60
        GridViewTextBoxColumn6.FieldName = "Documentname"
        GridViewTextBoxColumn6.HeaderText = "Document Name"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.MinWidth = 0
        GridViewTextBoxColumn6.Name = "Documentname"
        GridViewTextBoxColumn6.VisibleInColumnChooser = False
        GridViewTextBoxColumn7.FieldName = "CloudStorageId"
        GridViewTextBoxColumn7.HeaderText = "Document Id"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "DocumentId"
        GridViewCommandColumn2.DefaultText = "Cancel"
        GridViewCommandColumn2.HeaderText = String.Empty
        GridViewCommandColumn2.Name = "Cancel"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 60
        GridViewCommandColumn3.DefaultText = "Update"
        GridViewCommandColumn3.HeaderText = String.Empty
        GridViewCommandColumn3.Name = "Update"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 60
        GridViewCommandColumn4.DefaultText = "Refresh"
        GridViewCommandColumn4.HeaderText = String.Empty
        GridViewCommandColumn4.Name = "Refresh"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 60
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewDateTimeColumn1, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn1, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn2, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(805, 72)
        Me.uxLienSearchDocumentsGridView.TabIndex = 48
        Me.uxLienSearchDocumentsGridView.TabStop = False
        '
        'rwbRefresh
        '
        Me.rwbRefresh.BackColor = System.Drawing.Color.White
        Me.rwbRefresh.Location = New System.Drawing.Point(352, 26)
        Me.rwbRefresh.Name = "rwbRefresh"
        Me.rwbRefresh.Size = New System.Drawing.Size(45, 45)
        Me.rwbRefresh.TabIndex = 40
        Me.rwbRefresh.Text = "RadWaitingBar1"
        Me.rwbRefresh.Visible = False
        Me.rwbRefresh.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.rwbRefresh.WaitingIndicatorSize = New System.Drawing.Size(100, 14)
        Me.rwbRefresh.WaitingSpeed = 50
        Me.rwbRefresh.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'btnCredentials
        '
        Me.btnCredentials.BackColor = System.Drawing.Color.Transparent
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = My.Resources.Resources.credentials32
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(822, 59)
        Me.btnCredentials.Margin = New System.Windows.Forms.Padding(1)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 89
        Me.btnCredentials.TabStop = False
        '
        'uxTargetSurveyEmail
        '
        Me.uxTargetSurveyEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxTargetSurveyEmail.Location = New System.Drawing.Point(863, 21)
        Me.uxTargetSurveyEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxTargetSurveyEmail.Name = "uxTargetSurveyEmail"
        Me.uxTargetSurveyEmail.Size = New System.Drawing.Size(126, 34)
        Me.uxTargetSurveyEmail.TabIndex = 82
        Me.uxTargetSurveyEmail.Text = "Email Order"
        Me.uxTargetSurveyEmail.Visible = False
        '
        'uxStartSurveyDatePicker
        '
        Me.uxStartSurveyDatePicker.CalendarSize = New System.Drawing.Size(290, 320)
        Me.uxStartSurveyDatePicker.CustomFormat = "MM/dd/yyyy"
        Me.uxStartSurveyDatePicker.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxStartSurveyDatePicker.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxStartSurveyDatePicker.Location = New System.Drawing.Point(125, 57)
        Me.uxStartSurveyDatePicker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStartSurveyDatePicker.Name = "uxStartSurveyDatePicker"
        Me.uxStartSurveyDatePicker.Size = New System.Drawing.Size(100, 23)
        Me.uxStartSurveyDatePicker.TabIndex = 54
        Me.uxStartSurveyDatePicker.TabStop = False
        Me.uxStartSurveyDatePicker.Value = New Date(2020, 1, 24, 0, 0, 0, 0)
        Me.uxStartSurveyDatePicker.Visible = False
        '
        'uxStartSurveyLabel
        '
        Me.uxStartSurveyLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStartSurveyLabel.Location = New System.Drawing.Point(8, 58)
        Me.uxStartSurveyLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStartSurveyLabel.Name = "uxStartSurveyLabel"
        Me.uxStartSurveyLabel.Size = New System.Drawing.Size(113, 21)
        Me.uxStartSurveyLabel.TabIndex = 53
        Me.uxStartSurveyLabel.Text = "Start Survey After:"
        Me.uxStartSurveyLabel.Visible = False
        '
        'uxElevationCertificate
        '
        Me.uxElevationCertificate.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxElevationCertificate.Location = New System.Drawing.Point(225, 3)
        Me.uxElevationCertificate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxElevationCertificate.Name = "uxElevationCertificate"
        Me.uxElevationCertificate.Size = New System.Drawing.Size(138, 21)
        Me.uxElevationCertificate.TabIndex = 22
        Me.uxElevationCertificate.Text = "Elevation Certificate"
        '
        'uxLongLegalGroupBox
        '
        Me.uxLongLegalGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLongLegalGroupBox.Controls.Add(Me.uxLongLegalTextBox)
        Me.uxLongLegalGroupBox.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxLongLegalGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLongLegalGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxLongLegalGroupBox.HeaderText = "Long Legal Description:"
        Me.uxLongLegalGroupBox.Location = New System.Drawing.Point(404, 0)
        Me.uxLongLegalGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLongLegalGroupBox.Name = "uxLongLegalGroupBox"
        Me.uxLongLegalGroupBox.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.uxLongLegalGroupBox.Size = New System.Drawing.Size(594, 106)
        Me.uxLongLegalGroupBox.TabIndex = 45
        Me.uxLongLegalGroupBox.Text = "Long Legal Description:"
        '
        'uxLongLegalTextBox
        '
        Me.uxLongLegalTextBox.AutoSize = False
        Me.uxLongLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLongLegalTextBox.Location = New System.Drawing.Point(6, 19)
        Me.uxLongLegalTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLongLegalTextBox.Multiline = True
        Me.uxLongLegalTextBox.Name = "uxLongLegalTextBox"
        Me.uxLongLegalTextBox.Size = New System.Drawing.Size(574, 84)
        Me.uxLongLegalTextBox.TabIndex = 46
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'uxOtherSurveyCheckBox
        '
        Me.uxOtherSurveyCheckBox.BackColor = System.Drawing.Color.Transparent
        Me.uxOtherSurveyCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOtherSurveyCheckBox.Location = New System.Drawing.Point(284, 3)
        Me.uxOtherSurveyCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOtherSurveyCheckBox.Name = "uxOtherSurveyCheckBox"
        Me.uxOtherSurveyCheckBox.Size = New System.Drawing.Size(98, 21)
        Me.uxOtherSurveyCheckBox.TabIndex = 67
        Me.uxOtherSurveyCheckBox.Text = "Other Survey"
        Me.uxOtherSurveyCheckBox.Visible = False
        '
        'uxLakeRidgePanel
        '
        Me.uxLakeRidgePanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLakeRidgePanel.Controls.Add(Me.uxSurveyTypeLakeRidgeDropDown)
        Me.uxLakeRidgePanel.Controls.Add(Me.RadLabel21)
        Me.uxLakeRidgePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxLakeRidgePanel.Location = New System.Drawing.Point(252, 135)
        Me.uxLakeRidgePanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLakeRidgePanel.Name = "uxLakeRidgePanel"
        Me.uxLakeRidgePanel.Size = New System.Drawing.Size(746, 31)
        Me.uxLakeRidgePanel.TabIndex = 69
        Me.uxLakeRidgePanel.Visible = False
        '
        'uxSurveyTypeLakeRidgeDropDown
        '
        Me.uxSurveyTypeLakeRidgeDropDown.DropDownAnimationEnabled = True
        Me.uxSurveyTypeLakeRidgeDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxSurveyTypeLakeRidgeDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSurveyTypeLakeRidgeDropDown.Location = New System.Drawing.Point(282, 2)
        Me.uxSurveyTypeLakeRidgeDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSurveyTypeLakeRidgeDropDown.Name = "uxSurveyTypeLakeRidgeDropDown"
        Me.uxSurveyTypeLakeRidgeDropDown.Size = New System.Drawing.Size(200, 23)
        Me.uxSurveyTypeLakeRidgeDropDown.TabIndex = 49
        '
        'RadLabel21
        '
        Me.RadLabel21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel21.Location = New System.Drawing.Point(196, 4)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(81, 21)
        Me.RadLabel21.TabIndex = 50
        Me.RadLabel21.Text = "Survey Type:"
        '
        'uxBoundarySurveyPanel
        '
        Me.uxBoundarySurveyPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxBoundarySurveyPanel.Controls.Add(Me.uxNotFloodZone)
        Me.uxBoundarySurveyPanel.Controls.Add(Me.uxElevationCertificate)
        Me.uxBoundarySurveyPanel.Controls.Add(Me.uxBoundarySurveyCheckBox)
        Me.uxBoundarySurveyPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBoundarySurveyPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBoundarySurveyPanel.Location = New System.Drawing.Point(252, 87)
        Me.uxBoundarySurveyPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBoundarySurveyPanel.Name = "uxBoundarySurveyPanel"
        Me.uxBoundarySurveyPanel.Size = New System.Drawing.Size(746, 24)
        Me.uxBoundarySurveyPanel.TabIndex = 70
        Me.uxBoundarySurveyPanel.Visible = False
        '
        'uxNotFloodZone
        '
        Me.uxNotFloodZone.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNotFloodZone.Location = New System.Drawing.Point(375, 3)
        Me.uxNotFloodZone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotFloodZone.Name = "uxNotFloodZone"
        Me.uxNotFloodZone.Size = New System.Drawing.Size(128, 21)
        Me.uxNotFloodZone.TabIndex = 63
        Me.uxNotFloodZone.Text = "Not in Flood Zone"
        '
        'uxBoundarySurveyCheckBox
        '
        Me.uxBoundarySurveyCheckBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBoundarySurveyCheckBox.Location = New System.Drawing.Point(93, 3)
        Me.uxBoundarySurveyCheckBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBoundarySurveyCheckBox.Name = "uxBoundarySurveyCheckBox"
        Me.uxBoundarySurveyCheckBox.Size = New System.Drawing.Size(120, 21)
        Me.uxBoundarySurveyCheckBox.TabIndex = 64
        Me.uxBoundarySurveyCheckBox.Text = "Boundary Survey"
        '
        'uxLienSearchPanel
        '
        Me.uxLienSearchPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxLienSearchPanel.Controls.Add(Me.uxAssociationEstoppelRequest)
        Me.uxLienSearchPanel.Controls.Add(Me.uxOpenPermitSearchCheckBox)
        Me.uxLienSearchPanel.Controls.Add(Me.uxLienCodeSearchCheckBox)
        Me.uxLienSearchPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxLienSearchPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLienSearchPanel.Location = New System.Drawing.Point(252, 31)
        Me.uxLienSearchPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLienSearchPanel.Name = "uxLienSearchPanel"
        Me.uxLienSearchPanel.Size = New System.Drawing.Size(746, 25)
        Me.uxLienSearchPanel.TabIndex = 71
        Me.uxLienSearchPanel.Visible = False
        '
        'uxEliteSurveyPanel
        '
        Me.uxEliteSurveyPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxEliteSurveyPanel.Controls.Add(Me.uxOtherSurveyCheckBox)
        Me.uxEliteSurveyPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxEliteSurveyPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxEliteSurveyPanel.Location = New System.Drawing.Point(252, 111)
        Me.uxEliteSurveyPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxEliteSurveyPanel.Name = "uxEliteSurveyPanel"
        Me.uxEliteSurveyPanel.Size = New System.Drawing.Size(746, 24)
        Me.uxEliteSurveyPanel.TabIndex = 73
        Me.uxEliteSurveyPanel.Visible = False
        '
        'uxLongSurveyDisclaimer
        '
        Me.uxLongSurveyDisclaimer.AutoSize = False
        Me.uxLongSurveyDisclaimer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.uxLongSurveyDisclaimer.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxLongSurveyDisclaimer.Location = New System.Drawing.Point(0, 723)
        Me.uxLongSurveyDisclaimer.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLongSurveyDisclaimer.Name = "uxLongSurveyDisclaimer"
        Me.uxLongSurveyDisclaimer.Size = New System.Drawing.Size(998, 22)
        Me.uxLongSurveyDisclaimer.TabIndex = 73
        Me.uxLongSurveyDisclaimer.Text = "Long Surveying Disclaimer"
        Me.uxLongSurveyDisclaimer.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxLongSurveyDisclaimer.Visible = False
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 745)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(998, 29)
        Me.RadStatusStrip1.TabIndex = 75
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
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        '
        'uxNotifyEmail
        '
        Me.uxNotifyEmail.DropDownAnimationEnabled = True
        Me.uxNotifyEmail.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxNotifyEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        RadListDataItem1.Text = "info@titleoffice.example"
        RadListDataItem2.Text = "anna@titleoffice.example"
        RadListDataItem3.Text = "beth@titleoffice.example"
        RadListDataItem4.Text = "carol@titleoffice.example"
        RadListDataItem5.Text = "diana@titleoffice.example"
        RadListDataItem6.Text = "shortsale@titleoffice.example"
        RadListDataItem7.Text = "policies@titleoffice.example"
        RadListDataItem8.Text = "processor1@titleoffice.example"
        RadListDataItem9.Text = "processor2@titleoffice.example"
        Me.uxNotifyEmail.Items.Add(RadListDataItem1)
        Me.uxNotifyEmail.Items.Add(RadListDataItem2)
        Me.uxNotifyEmail.Items.Add(RadListDataItem3)
        Me.uxNotifyEmail.Items.Add(RadListDataItem4)
        Me.uxNotifyEmail.Items.Add(RadListDataItem5)
        Me.uxNotifyEmail.Items.Add(RadListDataItem6)
        Me.uxNotifyEmail.Items.Add(RadListDataItem7)
        Me.uxNotifyEmail.Items.Add(RadListDataItem8)
        Me.uxNotifyEmail.Items.Add(RadListDataItem9)
        Me.uxNotifyEmail.Location = New System.Drawing.Point(282, 2)
        Me.uxNotifyEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotifyEmail.Name = "uxNotifyEmail"
        Me.uxNotifyEmail.Size = New System.Drawing.Size(200, 23)
        Me.uxNotifyEmail.TabIndex = 77
        '
        'uxNotifyEmailLabel
        '
        Me.uxNotifyEmailLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNotifyEmailLabel.Location = New System.Drawing.Point(124, 5)
        Me.uxNotifyEmailLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotifyEmailLabel.Name = "uxNotifyEmailLabel"
        Me.uxNotifyEmailLabel.Size = New System.Drawing.Size(155, 21)
        Me.uxNotifyEmailLabel.TabIndex = 78
        Me.uxNotifyEmailLabel.Text = "Additional Contact Email:"
        '
        'uxOrderTypePanel
        '
        Me.uxOrderTypePanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOrderTypePanel.Controls.Add(Me.uxOrderTypesDropDown)
        Me.uxOrderTypePanel.Controls.Add(Me.RadLabel23)
        Me.uxOrderTypePanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxOrderTypePanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxOrderTypePanel.Location = New System.Drawing.Point(252, 56)
        Me.uxOrderTypePanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypePanel.Name = "uxOrderTypePanel"
        Me.uxOrderTypePanel.Size = New System.Drawing.Size(746, 31)
        Me.uxOrderTypePanel.TabIndex = 81
        Me.uxOrderTypePanel.Visible = False
        '
        'uxOrderTypesDropDown
        '
        Me.uxOrderTypesDropDown.AutoScroll = True
        Me.uxOrderTypesDropDown.DropDownAnimationEnabled = True
        Me.uxOrderTypesDropDown.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOrderTypesDropDown.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrderTypesDropDown.Location = New System.Drawing.Point(193, 4)
        Me.uxOrderTypesDropDown.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderTypesDropDown.Name = "uxOrderTypesDropDown"
        Me.uxOrderTypesDropDown.Size = New System.Drawing.Size(314, 23)
        Me.uxOrderTypesDropDown.TabIndex = 1
        '
        'RadLabel23
        '
        Me.RadLabel23.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel23.Location = New System.Drawing.Point(111, 5)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(78, 21)
        Me.RadLabel23.TabIndex = 49
        Me.RadLabel23.Text = "OrderTypes:"
        '
        'uxControlPanel
        '
        Me.uxControlPanel.Controls.Add(Me.RadPanel4)
        Me.uxControlPanel.Controls.Add(Me.RadPanel2)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox6)
        Me.uxControlPanel.Controls.Add(Me.uxAllOptionsPanel)
        Me.uxControlPanel.Controls.Add(Me.RadGroupBox1)
        Me.uxControlPanel.Controls.Add(Me.uxLongSurveyDisclaimer)
        Me.uxControlPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxControlPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxControlPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxControlPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxControlPanel.Name = "uxControlPanel"
        Me.uxControlPanel.Size = New System.Drawing.Size(998, 745)
        Me.uxControlPanel.TabIndex = 83
        '
        'RadPanel4
        '
        Me.RadPanel4.Controls.Add(Me.uxLongLegalGroupBox)
        Me.RadPanel4.Controls.Add(Me.uxAttachDocumentsGroupBox)
        Me.RadPanel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel4.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadPanel4.Location = New System.Drawing.Point(0, 618)
        Me.RadPanel4.Name = "RadPanel4"
        Me.RadPanel4.Size = New System.Drawing.Size(998, 106)
        Me.RadPanel4.TabIndex = 84
        '
        'uxAttachDocumentsGroupBox
        '
        Me.uxAttachDocumentsGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxUploadDocumentsButton)
        Me.uxAttachDocumentsGroupBox.Controls.Add(Me.uxAttachDocumentsGridView)
        Me.uxAttachDocumentsGroupBox.Dock = System.Windows.Forms.DockStyle.Left
        Me.uxAttachDocumentsGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAttachDocumentsGroupBox.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.HeaderText = "Attach Documents:"
        Me.uxAttachDocumentsGroupBox.HeaderTextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxAttachDocumentsGroupBox.Location = New System.Drawing.Point(0, 0)
        Me.uxAttachDocumentsGroupBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAttachDocumentsGroupBox.Name = "uxAttachDocumentsGroupBox"
        Me.uxAttachDocumentsGroupBox.Padding = New System.Windows.Forms.Padding(4, 18, 32, 4)
        Me.uxAttachDocumentsGroupBox.Size = New System.Drawing.Size(404, 106)
        Me.uxAttachDocumentsGroupBox.TabIndex = 88
        Me.uxAttachDocumentsGroupBox.TabStop = False
        Me.uxAttachDocumentsGroupBox.Text = "Attach Documents:"
        '
        'uxUploadDocumentsButton
        '
        Me.uxUploadDocumentsButton.BackColor = System.Drawing.Color.Transparent
        Me.uxUploadDocumentsButton.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxUploadDocumentsButton.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUploadDocumentsButton.Image = My.Resources.Resources.attachment_icon
        Me.uxUploadDocumentsButton.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.uxUploadDocumentsButton.Location = New System.Drawing.Point(373, 17)
        Me.uxUploadDocumentsButton.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUploadDocumentsButton.Name = "uxUploadDocumentsButton"
        Me.uxUploadDocumentsButton.Size = New System.Drawing.Size(29, 34)
        Me.uxUploadDocumentsButton.TabIndex = 26
        Me.uxUploadDocumentsButton.TabStop = False
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxAttachDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAttachDocumentsGridView.Location = New System.Drawing.Point(4, 18)
        Me.uxAttachDocumentsGridView.Margin = New System.Windows.Forms.Padding(1)
        '
        'uxAttachDocumentsGridView
        '
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowRowResize = False
        GridViewCheckBoxColumn1.FieldName = "Selected"
        GridViewCheckBoxColumn1.HeaderText = String.Empty
        GridViewCheckBoxColumn1.Name = "Selected"
        GridViewCheckBoxColumn1.Width = 20
        GridViewTextBoxColumn8.FieldName = "DocName"
        GridViewTextBoxColumn8.HeaderText = "Document Name"
        GridViewTextBoxColumn8.Name = "DocName"
        GridViewTextBoxColumn8.ReadOnly = True
        GridViewTextBoxColumn8.Width = 250
        GridViewTextBoxColumn9.FieldName = "Path"
        GridViewTextBoxColumn9.HeaderText = "Path"
        GridViewTextBoxColumn9.IsVisible = False
        GridViewTextBoxColumn9.Name = "Path"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.VisibleInColumnChooser = False
        GridViewTextBoxColumn10.FieldName = "DocumentId"
        GridViewTextBoxColumn10.HeaderText = "Document ID"
        GridViewTextBoxColumn10.IsVisible = False
        GridViewTextBoxColumn10.Name = "DocumentId"
        GridViewTextBoxColumn10.ReadOnly = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewCheckBoxColumn1, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10})
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxAttachDocumentsGridView.Name = "uxAttachDocumentsGridView"
        Me.uxAttachDocumentsGridView.ShowGroupPanel = False
        Me.uxAttachDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxAttachDocumentsGridView.Size = New System.Drawing.Size(368, 84)
        Me.uxAttachDocumentsGridView.TabIndex = 25
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.RadGroupBox7)
        Me.RadPanel2.Controls.Add(Me.RadPanel3)
        Me.RadPanel2.Controls.Add(Me.RadGroupBox2)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadPanel2.Location = New System.Drawing.Point(0, 337)
        Me.RadPanel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(998, 281)
        Me.RadPanel2.TabIndex = 84
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxSalesPrice)
        Me.RadGroupBox7.Controls.Add(Me.uxSalesPriceLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxListingAgent)
        Me.RadGroupBox7.Controls.Add(Me.uxSellingAgent)
        Me.RadGroupBox7.Controls.Add(Me.uxLoanAmount)
        Me.RadGroupBox7.Controls.Add(Me.uxLoanAmountLabel)
        Me.RadGroupBox7.Controls.Add(Me.uxUnderwriterNameTextBox)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox7.Controls.Add(Me.uxLenderNameTextBox)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox7.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox7.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox7.HeaderText = "Additional Information:"
        Me.RadGroupBox7.Location = New System.Drawing.Point(628, 0)
        Me.RadGroupBox7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox7.Size = New System.Drawing.Size(370, 281)
        Me.RadGroupBox7.TabIndex = 86
        Me.RadGroupBox7.TabStop = False
        Me.RadGroupBox7.Text = "Additional Information:"
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSalesPrice.Location = New System.Drawing.Point(79, 249)
        Me.uxSalesPrice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = True
        Me.uxSalesPrice.Size = New System.Drawing.Size(92, 23)
        Me.uxSalesPrice.TabIndex = 42
        Me.uxSalesPrice.TabStop = False
        Me.uxSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxSalesPrice.Visible = False
        '
        'uxSalesPriceLabel
        '
        Me.uxSalesPriceLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSalesPriceLabel.Location = New System.Drawing.Point(1, 250)
        Me.uxSalesPriceLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPriceLabel.Name = "uxSalesPriceLabel"
        Me.uxSalesPriceLabel.Size = New System.Drawing.Size(72, 21)
        Me.uxSalesPriceLabel.TabIndex = 42
        Me.uxSalesPriceLabel.Text = "Sales Price:"
        Me.uxSalesPriceLabel.Visible = False
        '
        'uxListingAgent
        '
        Me.uxListingAgent.AutoSize = False
        Me.uxListingAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxListingAgent.Location = New System.Drawing.Point(7, 96)
        Me.uxListingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingAgent.Multiline = True
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxListingAgent.Size = New System.Drawing.Size(357, 66)
        Me.uxListingAgent.TabIndex = 41
        Me.uxListingAgent.TabStop = False
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.AutoSize = False
        Me.uxSellingAgent.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellingAgent.Location = New System.Drawing.Point(7, 183)
        Me.uxSellingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingAgent.Multiline = True
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.uxSellingAgent.Size = New System.Drawing.Size(357, 66)
        Me.uxSellingAgent.TabIndex = 46
        Me.uxSellingAgent.TabStop = False
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanAmount.Location = New System.Drawing.Point(272, 249)
        Me.uxLoanAmount.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(92, 23)
        Me.uxLoanAmount.TabIndex = 43
        Me.uxLoanAmount.TabStop = False
        Me.uxLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.uxLoanAmount.Visible = False
        '
        'uxLoanAmountLabel
        '
        Me.uxLoanAmountLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLoanAmountLabel.Location = New System.Drawing.Point(171, 250)
        Me.uxLoanAmountLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmountLabel.Name = "uxLoanAmountLabel"
        Me.uxLoanAmountLabel.Size = New System.Drawing.Size(90, 21)
        Me.uxLoanAmountLabel.TabIndex = 44
        Me.uxLoanAmountLabel.Text = "Loan Amount:"
        Me.uxLoanAmountLabel.Visible = False
        '
        'uxUnderwriterNameTextBox
        '
        Me.uxUnderwriterNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxUnderwriterNameTextBox.Location = New System.Drawing.Point(56, 44)
        Me.uxUnderwriterNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderwriterNameTextBox.Name = "uxUnderwriterNameTextBox"
        Me.uxUnderwriterNameTextBox.ReadOnly = True
        Me.uxUnderwriterNameTextBox.Size = New System.Drawing.Size(304, 23)
        Me.uxUnderwriterNameTextBox.TabIndex = 40
        Me.uxUnderwriterNameTextBox.TabStop = False
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel16.Location = New System.Drawing.Point(22, 44)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(31, 21)
        Me.RadLabel16.TabIndex = 29
        Me.RadLabel16.Text = "UW:"
        '
        'uxLenderNameTextBox
        '
        Me.uxLenderNameTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLenderNameTextBox.Location = New System.Drawing.Point(56, 21)
        Me.uxLenderNameTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderNameTextBox.Name = "uxLenderNameTextBox"
        Me.uxLenderNameTextBox.ReadOnly = True
        Me.uxLenderNameTextBox.Size = New System.Drawing.Size(304, 23)
        Me.uxLenderNameTextBox.TabIndex = 39
        Me.uxLenderNameTextBox.TabStop = False
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel17.Location = New System.Drawing.Point(3, 24)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(50, 21)
        Me.RadLabel17.TabIndex = 27
        Me.RadLabel17.Text = "Lender:"
        '
        'RadLabel18
        '
        Me.RadLabel18.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel18.Location = New System.Drawing.Point(2, 75)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(137, 21)
        Me.RadLabel18.TabIndex = 40
        Me.RadLabel18.Text = "Listing Agent Contact:"
        '
        'RadLabel20
        '
        Me.RadLabel20.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel20.Location = New System.Drawing.Point(2, 162)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(138, 21)
        Me.RadLabel20.TabIndex = 45
        Me.RadLabel20.Text = "Selling Agent Contact:"
        '
        'RadPanel3
        '
        Me.RadPanel3.Controls.Add(Me.RadGroupBox5)
        Me.RadPanel3.Controls.Add(Me.RadGroupBox4)
        Me.RadPanel3.Controls.Add(Me.RadGroupBox3)
        Me.RadPanel3.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadPanel3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadPanel3.Location = New System.Drawing.Point(299, 0)
        Me.RadPanel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadPanel3.Name = "RadPanel3"
        Me.RadPanel3.Size = New System.Drawing.Size(329, 281)
        Me.RadPanel3.TabIndex = 84
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox4.Controls.Add(Me.uxSellerInfoTextBox)
        Me.RadGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.HeaderText = "Seller/Owner Information:"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 110)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox4.Size = New System.Drawing.Size(329, 110)
        Me.RadGroupBox4.TabIndex = 85
        Me.RadGroupBox4.TabStop = False
        Me.RadGroupBox4.Text = "Seller/Owner Information:"
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellerEmail.Location = New System.Drawing.Point(5, 82)
        Me.uxSellerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(318, 23)
        Me.uxSellerEmail.TabIndex = 39
        Me.uxSellerEmail.TabStop = False
        '
        'uxSellerInfoTextBox
        '
        Me.uxSellerInfoTextBox.AutoSize = False
        Me.uxSellerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSellerInfoTextBox.Location = New System.Drawing.Point(5, 21)
        Me.uxSellerInfoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerInfoTextBox.Multiline = True
        Me.uxSellerInfoTextBox.Name = "uxSellerInfoTextBox"
        Me.uxSellerInfoTextBox.ReadOnly = True
        Me.uxSellerInfoTextBox.Size = New System.Drawing.Size(318, 61)
        Me.uxSellerInfoTextBox.TabIndex = 38
        Me.uxSellerInfoTextBox.TabStop = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerInfoTextBox)
        Me.RadGroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.HeaderText = "Purchaser Information:"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox3.Size = New System.Drawing.Size(329, 110)
        Me.RadGroupBox3.TabIndex = 84
        Me.RadGroupBox3.TabStop = False
        Me.RadGroupBox3.Text = "Purchaser Information:"
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerEmail.Location = New System.Drawing.Point(5, 82)
        Me.uxBuyerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(318, 23)
        Me.uxBuyerEmail.TabIndex = 38
        Me.uxBuyerEmail.TabStop = False
        '
        'uxBuyerInfoTextBox
        '
        Me.uxBuyerInfoTextBox.AutoSize = False
        Me.uxBuyerInfoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxBuyerInfoTextBox.Location = New System.Drawing.Point(5, 21)
        Me.uxBuyerInfoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerInfoTextBox.Multiline = True
        Me.uxBuyerInfoTextBox.Name = "uxBuyerInfoTextBox"
        Me.uxBuyerInfoTextBox.ReadOnly = True
        Me.uxBuyerInfoTextBox.Size = New System.Drawing.Size(318, 61)
        Me.uxBuyerInfoTextBox.TabIndex = 37
        Me.uxBuyerInfoTextBox.TabStop = False
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.uxAccessCode)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxLegalTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.uxParcelIdTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxSubcondoTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxZipTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCountyTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxStateTextBox)
        Me.RadGroupBox2.Controls.Add(Me.uxCityTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox2.Controls.Add(Me.uxStreetTextBox)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Left
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderMargin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.HeaderText = "Property Information:"
        Me.RadGroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Padding = New System.Windows.Forms.Padding(0, 16, 0, 0)
        Me.RadGroupBox2.Size = New System.Drawing.Size(299, 281)
        Me.RadGroupBox2.TabIndex = 83
        Me.RadGroupBox2.TabStop = False
        Me.RadGroupBox2.Text = "Property Information:"
        '
        'uxAccessCode
        '
        Me.uxAccessCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAccessCode.Location = New System.Drawing.Point(89, 189)
        Me.uxAccessCode.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAccessCode.Name = "uxAccessCode"
        Me.uxAccessCode.ReadOnly = True
        Me.uxAccessCode.Size = New System.Drawing.Size(203, 23)
        Me.uxAccessCode.TabIndex = 35
        Me.uxAccessCode.TabStop = False
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel15.Location = New System.Drawing.Point(45, 223)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(41, 21)
        Me.RadLabel15.TabIndex = 37
        Me.RadLabel15.Text = "Legal:"
        '
        'uxLegalTextBox
        '
        Me.uxLegalTextBox.AcceptsReturn = True
        Me.uxLegalTextBox.AutoSize = False
        Me.uxLegalTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxLegalTextBox.Location = New System.Drawing.Point(89, 213)
        Me.uxLegalTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLegalTextBox.Multiline = True
        Me.uxLegalTextBox.Name = "uxLegalTextBox"
        Me.uxLegalTextBox.ReadOnly = True
        Me.uxLegalTextBox.Size = New System.Drawing.Size(203, 40)
        Me.uxLegalTextBox.TabIndex = 36
        Me.uxLegalTextBox.TabStop = False
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel7.Location = New System.Drawing.Point(58, 94)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(28, 21)
        Me.RadLabel7.TabIndex = 29
        Me.RadLabel7.Text = "Zip:"
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel12.Location = New System.Drawing.Point(25, 166)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(60, 21)
        Me.RadLabel12.TabIndex = 35
        Me.RadLabel12.Text = "Parcel Id:"
        '
        'uxParcelIdTextBox
        '
        Me.uxParcelIdTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxParcelIdTextBox.Location = New System.Drawing.Point(89, 165)
        Me.uxParcelIdTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxParcelIdTextBox.Name = "uxParcelIdTextBox"
        Me.uxParcelIdTextBox.ReadOnly = True
        Me.uxParcelIdTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxParcelIdTextBox.TabIndex = 34
        Me.uxParcelIdTextBox.TabStop = False
        '
        'uxSubcondoTextBox
        '
        Me.uxSubcondoTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxSubcondoTextBox.Location = New System.Drawing.Point(89, 141)
        Me.uxSubcondoTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSubcondoTextBox.Name = "uxSubcondoTextBox"
        Me.uxSubcondoTextBox.ReadOnly = True
        Me.uxSubcondoTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxSubcondoTextBox.TabIndex = 33
        Me.uxSubcondoTextBox.TabStop = False
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 142)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(77, 21)
        Me.RadLabel11.TabIndex = 33
        Me.RadLabel11.Text = "Association:"
        '
        'uxZipTextBox
        '
        Me.uxZipTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxZipTextBox.Location = New System.Drawing.Point(89, 93)
        Me.uxZipTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxZipTextBox.Name = "uxZipTextBox"
        Me.uxZipTextBox.ReadOnly = True
        Me.uxZipTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxZipTextBox.TabIndex = 31
        Me.uxZipTextBox.TabStop = False
        '
        'uxCountyTextBox
        '
        Me.uxCountyTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxCountyTextBox.Location = New System.Drawing.Point(89, 117)
        Me.uxCountyTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCountyTextBox.Name = "uxCountyTextBox"
        Me.uxCountyTextBox.ReadOnly = True
        Me.uxCountyTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCountyTextBox.TabIndex = 32
        Me.uxCountyTextBox.TabStop = False
        '
        'uxStateTextBox
        '
        Me.uxStateTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStateTextBox.Location = New System.Drawing.Point(89, 69)
        Me.uxStateTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStateTextBox.Name = "uxStateTextBox"
        Me.uxStateTextBox.ReadOnly = True
        Me.uxStateTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStateTextBox.TabIndex = 30
        Me.uxStateTextBox.TabStop = False
        '
        'uxCityTextBox
        '
        Me.uxCityTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxCityTextBox.Location = New System.Drawing.Point(89, 45)
        Me.uxCityTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxCityTextBox.Name = "uxCityTextBox"
        Me.uxCityTextBox.ReadOnly = True
        Me.uxCityTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxCityTextBox.TabIndex = 29
        Me.uxCityTextBox.TabStop = False
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel6.Location = New System.Drawing.Point(34, 118)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(52, 21)
        Me.RadLabel6.TabIndex = 31
        Me.RadLabel6.Text = "County:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel8.Location = New System.Drawing.Point(46, 70)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel8.TabIndex = 27
        Me.RadLabel8.Text = "State:"
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel9.Location = New System.Drawing.Point(54, 46)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(32, 21)
        Me.RadLabel9.TabIndex = 25
        Me.RadLabel9.Text = "City:"
        '
        'uxStreetTextBox
        '
        Me.uxStreetTextBox.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxStreetTextBox.Location = New System.Drawing.Point(89, 21)
        Me.uxStreetTextBox.Margin = New System.Windows.Forms.Padding(1)
        Me.uxStreetTextBox.Name = "uxStreetTextBox"
        Me.uxStreetTextBox.ReadOnly = True
        Me.uxStreetTextBox.Size = New System.Drawing.Size(203, 23)
        Me.uxStreetTextBox.TabIndex = 28
        Me.uxStreetTextBox.TabStop = False
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel10.Location = New System.Drawing.Point(41, 22)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(45, 21)
        Me.RadLabel10.TabIndex = 23
        Me.RadLabel10.Text = "Street:"
        '
        'RadLabel19
        '
        Me.RadLabel19.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.RadLabel19.Location = New System.Drawing.Point(1, 190)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(84, 21)
        Me.RadLabel19.TabIndex = 39
        Me.RadLabel19.Text = "Access Code:"
        '
        'uxAllOptionsPanel
        '
        Me.uxAllOptionsPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxAllOptionsPanel.Controls.Add(Me.uxNotifyEmailPanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxLakeRidgePanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxEliteSurveyPanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxBoundarySurveyPanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxOrderTypePanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxLienSearchPanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxSurveyPanel)
        Me.uxAllOptionsPanel.Controls.Add(Me.uxDatesPanel)
        Me.uxAllOptionsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxAllOptionsPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAllOptionsPanel.Location = New System.Drawing.Point(0, 152)
        Me.uxAllOptionsPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAllOptionsPanel.MinimumSize = New System.Drawing.Size(0, 88)
        Me.uxAllOptionsPanel.Name = "uxAllOptionsPanel"
        Me.uxAllOptionsPanel.RootElement.MinSize = New System.Drawing.Size(0, 88)
        Me.uxAllOptionsPanel.Size = New System.Drawing.Size(998, 88)
        Me.uxAllOptionsPanel.TabIndex = 87
        '
        'uxNotifyEmailPanel
        '
        Me.uxNotifyEmailPanel.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxNotifyEmailPanel.Controls.Add(Me.uxNotifyEmail)
        Me.uxNotifyEmailPanel.Controls.Add(Me.uxNotifyEmailLabel)
        Me.uxNotifyEmailPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxNotifyEmailPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxNotifyEmailPanel.Location = New System.Drawing.Point(252, 166)
        Me.uxNotifyEmailPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotifyEmailPanel.Name = "uxNotifyEmailPanel"
        Me.uxNotifyEmailPanel.Size = New System.Drawing.Size(746, 32)
        Me.uxNotifyEmailPanel.TabIndex = 88
        Me.uxNotifyEmailPanel.Visible = False
        '
        'uxDatesPanel
        '
        Me.uxDatesPanel.Controls.Add(Me.uxClosingDateLabel)
        Me.uxDatesPanel.Controls.Add(Me.uxNeedByDate)
        Me.uxDatesPanel.Controls.Add(Me.uxClosingDateDatePicker)
        Me.uxDatesPanel.Controls.Add(Me.uxNeedByDatePicker)
        Me.uxDatesPanel.Controls.Add(Me.uxStartSurveyDatePicker)
        Me.uxDatesPanel.Controls.Add(Me.uxStartSurveyLabel)
        Me.uxDatesPanel.Dock = System.Windows.Forms.DockStyle.Left
        Me.uxDatesPanel.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxDatesPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxDatesPanel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxDatesPanel.Name = "uxDatesPanel"
        Me.uxDatesPanel.Size = New System.Drawing.Size(252, 88)
        Me.uxDatesPanel.TabIndex = 84
        '
        'PartnerEmailForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(998, 774)
        Me.Controls.Add(Me.uxControlPanel)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "PartnerEmailForm"
        Me.ShowIcon = False
        Me.ShowItemToolTips = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Email Orders"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDateDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.uxDogs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionalEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxQuoteOnly, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ux48HourRush, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ux24HourRush, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentCityStateZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPhoneNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumberTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxContactTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSurveyPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxSurveyPanel.ResumeLayout(False)
        Me.uxSurveyPanel.PerformLayout()
        CType(Me.uxMortgageTypeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMortgageTypeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        CType(Me.uxNotesTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienCodeSearchCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOpenPermitSearchCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAssociationEstoppelRequest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubmitLienSearchButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNeedByDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchDocumentsGridView.ResumeLayout(False)
        CType(Me.rwbRefresh, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTargetSurveyEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartSurveyDatePicker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStartSurveyLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxElevationCertificate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLongLegalGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLongLegalGroupBox.ResumeLayout(False)
        CType(Me.uxLongLegalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOtherSurveyCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLakeRidgePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLakeRidgePanel.ResumeLayout(False)
        Me.uxLakeRidgePanel.PerformLayout()
        CType(Me.uxSurveyTypeLakeRidgeDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBoundarySurveyPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxBoundarySurveyPanel.ResumeLayout(False)
        Me.uxBoundarySurveyPanel.PerformLayout()
        CType(Me.uxNotFloodZone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBoundarySurveyCheckBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxLienSearchPanel.ResumeLayout(False)
        Me.uxLienSearchPanel.PerformLayout()
        CType(Me.uxEliteSurveyPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxEliteSurveyPanel.ResumeLayout(False)
        Me.uxEliteSurveyPanel.PerformLayout()
        CType(Me.uxLongSurveyDisclaimer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotifyEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotifyEmailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderTypePanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrderTypePanel.ResumeLayout(False)
        Me.uxOrderTypePanel.PerformLayout()
        CType(Me.uxOrderTypesDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxControlPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxControlPanel.ResumeLayout(False)
        CType(Me.RadPanel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel4.ResumeLayout(False)
        CType(Me.uxAttachDocumentsGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAttachDocumentsGroupBox.ResumeLayout(False)
        CType(Me.uxUploadDocumentsButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAttachDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        Me.RadGroupBox7.PerformLayout()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSalesPriceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmountLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriterNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderNameTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel3.ResumeLayout(False)
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerInfoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.uxAccessCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLegalTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelIdTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSubcondoTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxZipTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCountyTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStateTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCityTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxStreetTextBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAllOptionsPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAllOptionsPanel.ResumeLayout(False)
        CType(Me.uxNotifyEmailPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotifyEmailPanel.ResumeLayout(False)
        Me.uxNotifyEmailPanel.PerformLayout()
        CType(Me.uxDatesPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDatesPanel.ResumeLayout(False)
        Me.uxDatesPanel.PerformLayout()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
