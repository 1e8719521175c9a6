<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.uxMainFilePageView = New Telerik.WinControls.UI.RadPageView()
        Me.uxFileInformationPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxTrackCritPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxDocumentsPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxGatewayPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxNotificationsPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxNotesPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadSplitContainer1 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxTrackingSplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.uxTrackingSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFileTrackingGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxRequiredItemsSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFileRequiredItemsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocumentsSplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.uxDocumentsSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxDocsCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement1 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement1 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel1 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxDocumentSearch = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.CommandBarSeparator6 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNewDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxBrowseButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator14 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOpenDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDeleteDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator3 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRenameDocument = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator4 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxRefreshList = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator5 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarSeparator13 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocumentCount = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxEmailSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxEmailsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadCommandBar1 = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement2 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement2 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.CommandBarLabel2 = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxEmailSearch = New Telerik.WinControls.UI.CommandBarTextBox()
        Me.CommandBarSeparator7 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNewEmails = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator8 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOpenEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator9 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDeleteEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator10 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.xRefreshEmails = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator12 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxAddNotes = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator11 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxEmailCount = New Telerik.WinControls.UI.CommandBarLabel()
        Me.uxGatewaySplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel4 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.SplitPanel5 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxSurveyDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.rcFileNotifications = New Telerik.WinControls.UI.RadChat()
        Me.RadSplitContainer2 = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel6 = New Telerik.WinControls.UI.SplitPanel()
        Me.SplitPanel7 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxNotesGrid = New Telerik.WinControls.UI.RadGridView()
        Me.txtNotes = New TXTextControl.TextControl()
        Me.uxPlayersLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileInfoLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellersLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyersLabel = New Telerik.WinControls.UI.RadLabel()
        Me.ImageList1 = New ImageList(Me.components)
        Me.uxFileInfoHeadingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLeftPanel = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxPlayersHeadingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxRightPanel = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxBuyerHeadingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerHeadingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyHeadingLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDocsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNotesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxPolicyInformationPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.uxCommitmentPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxEndorsementsLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerPolicyLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentIssuedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxCommitmentEffectiveLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentEffectiveDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxCommitmentIssuedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCommitmentMessageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentTypeOfEstateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxCommitmentTypeEstateDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLoanPolicyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxLoanPolicyEffectiveLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyIssuedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanPolicyEffectiveDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanPolicyIssuedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanPolicyNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyCoverageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyCoverageMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxOwnerPolicyPanel = New Telerik.WinControls.UI.RadPanel()
        Me.uxOwnerPolicyPage = New Telerik.WinControls.UI.RadPageView()
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxOwnerDocument1PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument1PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument1BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument1BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument1RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument1RecordedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument1Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument1DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxOwnerDocument2PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument2PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument2EncumbranceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument2EncumbranceMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxOwnerDocument2BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument2BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument2RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument2RecordedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument2Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument2DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument2DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxOwnerDocument3PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument3PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument3EncumbranceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument3EncumbranceMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxOwnerDocument3BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerDocument3BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument3RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument3RecordedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument3Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerDocument3DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerDocument3DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOwnerPolicyCoverageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerPolicyCoverageMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxOwnerPolicyEffectiveLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerPolicyIssuedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerPolicyEffectiveDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxOwnerPolicyIssuedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxOwnerPolicyNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxOwnerPolicyNumberLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadPageView1 = New Telerik.WinControls.UI.RadPageView()
        Me.uxLoanDocument1Page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxLoanDocument1PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument1PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument1BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument1BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument1RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument1RecordedDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument1Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument1DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument1DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLoanDocument2Page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxLoanDocument2PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument2PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument2EncumbranceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument2EncumbranceMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxLoanDocument2BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument2BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument2RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument2RecordedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument2Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument2DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument2DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxLoanDocument3Page = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxLoanDocument3PageTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument3PageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument3EncumbranceLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument3EncumbranceMasked = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.uxLoanDocument3BookTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanDocument3BookLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument3RecordedDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument3RecordedDateLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument3Dated = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLoanDocument3DatedLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanDocument3DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxEndorsementsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOwnerPolicyMessageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanPolicyMessageLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxGatewayCommandBar = New Telerik.WinControls.UI.RadCommandBar()
        Me.CommandBarRowElement3 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement3 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxGatewayButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator15 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTitleSearchButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator16 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxCplJacketsButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator17 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxLienSearchButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator18 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSurveyButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator19 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxErecordingButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator20 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDoxPassportButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator21 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxOrderExpressButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator22 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNotaryLoopButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator23 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPaymentTrackingButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator24 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTitleCurativeButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator25 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxFedExButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator26 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxSpeedTextButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator27 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPreDocsButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator28 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTaxCertificateButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator31 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxHoaButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxAddFileNoteButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAddTrackingActivityButton = New Telerik.WinControls.UI.RadButton()
        Me.uxAddRequiredItemButton = New Telerik.WinControls.UI.RadButton()
        Me.uxOwnerDocument1DropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxBuyerSellerButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator32 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDigitalDocsButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator29 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.CommandBarSeparator30 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPatriotSearchButton = New Telerik.WinControls.UI.CommandBarButton()

        Me.uxFileInformationPageViewPage.Name = "uxFileInformationPageViewPage"
        Me.uxTrackCritPageViewPage.Name = "uxTrackCritPageViewPage"
        Me.uxDocumentsPageViewPage.Name = "uxDocumentsPageViewPage"
        Me.uxGatewayPageViewPage.Name = "uxGatewayPageViewPage"
        Me.uxNotificationsPageViewPage.Name = "uxNotificationsPageViewPage"
        Me.uxNotesPage.Name = "uxNotesPage"
        Me.uxPolicyInformationPage.Name = "uxPolicyInformationPage"
        Me.RadPageViewPage1.Name = "RadPageViewPage1"
        Me.RadPageViewPage2.Name = "RadPageViewPage2"
        Me.RadPageViewPage3.Name = "RadPageViewPage3"
        Me.uxLoanDocument1Page.Name = "uxLoanDocument1Page"
        Me.uxLoanDocument2Page.Name = "uxLoanDocument2Page"
        Me.uxLoanDocument3Page.Name = "uxLoanDocument3Page"

        ' File Information
        Me.uxFileInformationPageViewPage.Text = "File Information"
        Me.uxFileInformationPageViewPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxFileInformationPageViewPage)
        ' Policy Information
        Me.uxPolicyInformationPage.Text = "Policy Information"
        Me.uxPolicyInformationPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxPolicyInformationPage)
        ' Tracking/Required Items
        Me.uxTrackCritPageViewPage.Text = "Tracking/Required Items"
        Me.uxTrackCritPageViewPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxTrackCritPageViewPage)
        ' Documents
        Me.uxDocumentsPageViewPage.Text = "Documents"
        Me.uxDocumentsPageViewPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxDocumentsPageViewPage)
        ' Gateway Items
        Me.uxGatewayPageViewPage.Text = "Gateway Items"
        Me.uxGatewayPageViewPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxGatewayPageViewPage)
        ' Notifications
        Me.uxNotificationsPageViewPage.Text = "Notifications"
        Me.uxNotificationsPageViewPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxNotificationsPageViewPage)
        ' Notes
        Me.uxNotesPage.Text = "Notes"
        Me.uxNotesPage.Tag = False
        Me.uxMainFilePageView.Pages.Add(Me.uxNotesPage)
        Me.uxMainFilePageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainFilePageView.SelectedPage = Me.uxFileInformationPageViewPage

        ' File information: file and property on the left, players, buyers and sellers on the right
        Me.RadSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer1.SplitPanels.AddRange(New Telerik.WinControls.UI.SplitPanel() {Me.SplitPanel1, Me.SplitPanel2})
        Me.uxFileInformationPageViewPage.Controls.Add(Me.RadSplitContainer1)
        Me.uxLeftPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxRightPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPanel1.Controls.Add(Me.uxLeftPanel)
        Me.SplitPanel2.Controls.Add(Me.uxRightPanel)
        Me.uxPropertyLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPropertyLabel.Text = String.Empty
        Me.uxLeftPanel.PanelContainer.Controls.Add(Me.uxPropertyLabel)
        Me.uxPropertyHeadingLabel.Text = "Property"
        Me.uxPropertyHeadingLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPropertyHeadingLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxLeftPanel.PanelContainer.Controls.Add(Me.uxPropertyHeadingLabel)
        Me.uxFileInfoLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxFileInfoLabel.Text = String.Empty
        Me.uxLeftPanel.PanelContainer.Controls.Add(Me.uxFileInfoLabel)
        Me.uxFileInfoHeadingLabel.Text = "File Information"
        Me.uxFileInfoHeadingLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxFileInfoHeadingLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxLeftPanel.PanelContainer.Controls.Add(Me.uxFileInfoHeadingLabel)
        Me.uxSellersLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSellersLabel.Text = String.Empty
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxSellersLabel)
        Me.uxSellerHeadingLabel.Text = "Sellers"
        Me.uxSellerHeadingLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxSellerHeadingLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxSellerHeadingLabel)
        Me.uxBuyersLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyersLabel.Text = String.Empty
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxBuyersLabel)
        Me.uxBuyerHeadingLabel.Text = "Buyers"
        Me.uxBuyerHeadingLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxBuyerHeadingLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxBuyerHeadingLabel)
        Me.uxPlayersLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPlayersLabel.Text = String.Empty
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxPlayersLabel)
        Me.uxPlayersHeadingLabel.Text = "Players"
        Me.uxPlayersHeadingLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPlayersHeadingLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxRightPanel.PanelContainer.Controls.Add(Me.uxPlayersHeadingLabel)
        ' RadLabel1 is a hidden, empty label; no code reads it
        Me.RadLabel1.SetBounds(0, 0, 0, 0)
        Me.RadLabel1.Visible = False
        Me.SplitPanel1.Controls.Add(Me.RadLabel1)

        ' Policy information: commitment, owner's and loan policies with their recorded documents, endorsements
        Me.RadScrollablePanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxPolicyInformationPage.Controls.Add(Me.RadScrollablePanel1)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxCommitmentPanel)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxOwnerPolicyPanel)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxLoanPolicyPanel)
        Me.uxCommitmentLabel.Text = "Commitment"
        Me.uxCommitmentLabel.SetBounds(10, 5, 300, 20)
        Me.uxCommitmentLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentLabel)
        Me.uxCommitmentNumberLabel.Text = "Number"
        Me.uxCommitmentNumberLabel.SetBounds(10, 30, 140, 20)
        Me.uxCommitmentNumberTextBox.SetBounds(160, 30, 200, 20)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentNumberLabel)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentNumberTextBox)
        Me.uxCommitmentIssuedLabel.Text = "Issued"
        Me.uxCommitmentIssuedLabel.SetBounds(10, 56, 140, 20)
        Me.uxCommitmentIssuedDate.SetBounds(160, 56, 200, 20)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentIssuedLabel)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentIssuedDate)
        Me.uxCommitmentEffectiveLabel.Text = "Effective"
        Me.uxCommitmentEffectiveLabel.SetBounds(10, 82, 140, 20)
        Me.uxCommitmentEffectiveDate.SetBounds(160, 82, 200, 20)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentEffectiveLabel)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentEffectiveDate)
        Me.uxCommitmentTypeOfEstateLabel.Text = "Type of Estate"
        Me.uxCommitmentTypeOfEstateLabel.SetBounds(10, 108, 140, 20)
        Me.uxCommitmentTypeEstateDropdown.SetBounds(160, 108, 200, 20)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentTypeOfEstateLabel)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentTypeEstateDropdown)
        Me.uxCommitmentMessageLabel.SetBounds(10, 134, 500, 20)
        Me.uxCommitmentPanel.Controls.Add(Me.uxCommitmentMessageLabel)
        Me.uxCommitmentPanel.SetBounds(0, 0, 560, 164)
        Me.uxOwnerPolicyLabel.Text = "Owner's Policy"
        Me.uxOwnerPolicyLabel.SetBounds(10, 5, 300, 20)
        Me.uxOwnerPolicyLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyLabel)
        Me.uxOwnerPolicyNumberLabel.Text = "Number"
        Me.uxOwnerPolicyNumberLabel.SetBounds(10, 30, 140, 20)
        Me.uxOwnerPolicyNumberTextBox.SetBounds(160, 30, 200, 20)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyNumberLabel)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyNumberTextBox)
        Me.uxOwnerPolicyIssuedLabel.Text = "Issued"
        Me.uxOwnerPolicyIssuedLabel.SetBounds(10, 56, 140, 20)
        Me.uxOwnerPolicyIssuedDate.SetBounds(160, 56, 200, 20)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyIssuedLabel)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyIssuedDate)
        Me.uxOwnerPolicyEffectiveLabel.Text = "Effective"
        Me.uxOwnerPolicyEffectiveLabel.SetBounds(10, 82, 140, 20)
        Me.uxOwnerPolicyEffectiveDate.SetBounds(160, 82, 200, 20)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyEffectiveLabel)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyEffectiveDate)
        Me.uxOwnerPolicyCoverageLabel.Text = "Coverage"
        Me.uxOwnerPolicyCoverageLabel.SetBounds(10, 108, 140, 20)
        Me.uxOwnerPolicyCoverageMasked.SetBounds(160, 108, 200, 20)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyCoverageLabel)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyCoverageMasked)
        Me.RadPageViewPage1.Text = "Document 1"
        Me.uxOwnerPolicyPage.Pages.Add(Me.RadPageViewPage1)
        Me.uxOwnerDocument1DropDown.SetBounds(150, 10, 200, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1DropDown)
        Me.uxOwnerDocument1DatedLabel.Text = "Dated"
        Me.uxOwnerDocument1DatedLabel.SetBounds(10, 36, 130, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1DatedLabel)
        Me.uxOwnerDocument1Dated.SetBounds(150, 36, 200, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1Dated)
        Me.uxOwnerDocument1RecordedLabel.Text = "Recorded"
        Me.uxOwnerDocument1RecordedLabel.SetBounds(10, 62, 130, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1RecordedLabel)
        Me.uxOwnerDocument1RecordedDate.SetBounds(150, 62, 200, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1RecordedDate)
        Me.uxOwnerDocument1BookLabel.Text = "Book"
        Me.uxOwnerDocument1BookLabel.SetBounds(10, 88, 130, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1BookLabel)
        Me.uxOwnerDocument1BookTextBox.SetBounds(150, 88, 200, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1BookTextBox)
        Me.uxOwnerDocument1PageLabel.Text = "Page"
        Me.uxOwnerDocument1PageLabel.SetBounds(10, 114, 130, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1PageLabel)
        Me.uxOwnerDocument1PageTextBox.SetBounds(150, 114, 200, 20)
        Me.RadPageViewPage1.Controls.Add(Me.uxOwnerDocument1PageTextBox)
        Me.RadPageViewPage2.Text = "Document 2"
        Me.uxOwnerPolicyPage.Pages.Add(Me.RadPageViewPage2)
        Me.uxOwnerDocument2DropDown.SetBounds(150, 10, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2DropDown)
        Me.uxOwnerDocument2DatedLabel.Text = "Dated"
        Me.uxOwnerDocument2DatedLabel.SetBounds(10, 36, 130, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2DatedLabel)
        Me.uxOwnerDocument2Dated.SetBounds(150, 36, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2Dated)
        Me.uxOwnerDocument2RecordedLabel.Text = "Recorded"
        Me.uxOwnerDocument2RecordedLabel.SetBounds(10, 62, 130, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2RecordedLabel)
        Me.uxOwnerDocument2RecordedDate.SetBounds(150, 62, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2RecordedDate)
        Me.uxOwnerDocument2BookLabel.Text = "Book"
        Me.uxOwnerDocument2BookLabel.SetBounds(10, 88, 130, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2BookLabel)
        Me.uxOwnerDocument2BookTextBox.SetBounds(150, 88, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2BookTextBox)
        Me.uxOwnerDocument2PageLabel.Text = "Page"
        Me.uxOwnerDocument2PageLabel.SetBounds(10, 114, 130, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2PageLabel)
        Me.uxOwnerDocument2PageTextBox.SetBounds(150, 114, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2PageTextBox)
        Me.uxOwnerDocument2EncumbranceLabel.Text = "Encumbrance"
        Me.uxOwnerDocument2EncumbranceLabel.SetBounds(10, 140, 130, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2EncumbranceLabel)
        Me.uxOwnerDocument2EncumbranceMasked.SetBounds(150, 140, 200, 20)
        Me.RadPageViewPage2.Controls.Add(Me.uxOwnerDocument2EncumbranceMasked)
        Me.RadPageViewPage3.Text = "Document 3"
        Me.uxOwnerPolicyPage.Pages.Add(Me.RadPageViewPage3)
        Me.uxOwnerDocument3DropDown.SetBounds(150, 10, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3DropDown)
        Me.uxOwnerDocument3DatedLabel.Text = "Dated"
        Me.uxOwnerDocument3DatedLabel.SetBounds(10, 36, 130, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3DatedLabel)
        Me.uxOwnerDocument3Dated.SetBounds(150, 36, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3Dated)
        Me.uxOwnerDocument3RecordedLabel.Text = "Recorded"
        Me.uxOwnerDocument3RecordedLabel.SetBounds(10, 62, 130, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3RecordedLabel)
        Me.uxOwnerDocument3RecordedDate.SetBounds(150, 62, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3RecordedDate)
        Me.uxOwnerDocument3BookLabel.Text = "Book"
        Me.uxOwnerDocument3BookLabel.SetBounds(10, 88, 130, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3BookLabel)
        Me.uxOwnerDocument3BookTextBox.SetBounds(150, 88, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3BookTextBox)
        Me.uxOwnerDocument3PageLabel.Text = "Page"
        Me.uxOwnerDocument3PageLabel.SetBounds(10, 114, 130, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3PageLabel)
        Me.uxOwnerDocument3PageTextBox.SetBounds(150, 114, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3PageTextBox)
        Me.uxOwnerDocument3EncumbranceLabel.Text = "Encumbrance"
        Me.uxOwnerDocument3EncumbranceLabel.SetBounds(10, 140, 130, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3EncumbranceLabel)
        Me.uxOwnerDocument3EncumbranceMasked.SetBounds(150, 140, 200, 20)
        Me.RadPageViewPage3.Controls.Add(Me.uxOwnerDocument3EncumbranceMasked)
        Me.uxOwnerPolicyPage.SetBounds(10, 134, 380, 230)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyPage)
        Me.uxOwnerPolicyMessageLabel.SetBounds(10, 370, 500, 20)
        Me.uxOwnerPolicyPanel.Controls.Add(Me.uxOwnerPolicyMessageLabel)
        Me.uxOwnerPolicyPanel.Size = New System.Drawing.Size(560, 400)
        Me.uxLoanPolicyLabel.Text = "Loan Policy"
        Me.uxLoanPolicyLabel.SetBounds(10, 5, 300, 20)
        Me.uxLoanPolicyLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyLabel)
        Me.uxLoanPolicyNumberLabel.Text = "Number"
        Me.uxLoanPolicyNumberLabel.SetBounds(10, 30, 140, 20)
        Me.uxLoanPolicyNumberTextBox.SetBounds(160, 30, 200, 20)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyNumberLabel)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyNumberTextBox)
        Me.uxLoanPolicyIssuedLabel.Text = "Issued"
        Me.uxLoanPolicyIssuedLabel.SetBounds(10, 56, 140, 20)
        Me.uxLoanPolicyIssuedDate.SetBounds(160, 56, 200, 20)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyIssuedLabel)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyIssuedDate)
        Me.uxLoanPolicyEffectiveLabel.Text = "Effective"
        Me.uxLoanPolicyEffectiveLabel.SetBounds(10, 82, 140, 20)
        Me.uxLoanPolicyEffectiveDate.SetBounds(160, 82, 200, 20)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyEffectiveLabel)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyEffectiveDate)
        Me.uxLoanPolicyCoverageLabel.Text = "Coverage"
        Me.uxLoanPolicyCoverageLabel.SetBounds(10, 108, 140, 20)
        Me.uxLoanPolicyCoverageMasked.SetBounds(160, 108, 200, 20)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyCoverageLabel)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyCoverageMasked)
        Me.uxLoanDocument1Page.Text = "Document 1"
        Me.RadPageView1.Pages.Add(Me.uxLoanDocument1Page)
        Me.uxLoanDocument1DropDown.SetBounds(150, 10, 200, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1DropDown)
        Me.uxLoanDocument1DatedLabel.Text = "Dated"
        Me.uxLoanDocument1DatedLabel.SetBounds(10, 36, 130, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1DatedLabel)
        Me.uxLoanDocument1Dated.SetBounds(150, 36, 200, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1Dated)
        Me.uxLoanDocument1RecordedDateLabel.Text = "Recorded"
        Me.uxLoanDocument1RecordedDateLabel.SetBounds(10, 62, 130, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1RecordedDateLabel)
        Me.uxLoanDocument1RecordedDate.SetBounds(150, 62, 200, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1RecordedDate)
        Me.uxLoanDocument1BookLabel.Text = "Book"
        Me.uxLoanDocument1BookLabel.SetBounds(10, 88, 130, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1BookLabel)
        Me.uxLoanDocument1BookTextBox.SetBounds(150, 88, 200, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1BookTextBox)
        Me.uxLoanDocument1PageLabel.Text = "Page"
        Me.uxLoanDocument1PageLabel.SetBounds(10, 114, 130, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1PageLabel)
        Me.uxLoanDocument1PageTextBox.SetBounds(150, 114, 200, 20)
        Me.uxLoanDocument1Page.Controls.Add(Me.uxLoanDocument1PageTextBox)
        Me.uxLoanDocument2Page.Text = "Document 2"
        Me.RadPageView1.Pages.Add(Me.uxLoanDocument2Page)
        Me.uxLoanDocument2DropDown.SetBounds(150, 10, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2DropDown)
        Me.uxLoanDocument2DatedLabel.Text = "Dated"
        Me.uxLoanDocument2DatedLabel.SetBounds(10, 36, 130, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2DatedLabel)
        Me.uxLoanDocument2Dated.SetBounds(150, 36, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2Dated)
        Me.uxLoanDocument2RecordedLabel.Text = "Recorded"
        Me.uxLoanDocument2RecordedLabel.SetBounds(10, 62, 130, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2RecordedLabel)
        Me.uxLoanDocument2RecordedDate.SetBounds(150, 62, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2RecordedDate)
        Me.uxLoanDocument2BookLabel.Text = "Book"
        Me.uxLoanDocument2BookLabel.SetBounds(10, 88, 130, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2BookLabel)
        Me.uxLoanDocument2BookTextBox.SetBounds(150, 88, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2BookTextBox)
        Me.uxLoanDocument2PageLabel.Text = "Page"
        Me.uxLoanDocument2PageLabel.SetBounds(10, 114, 130, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2PageLabel)
        Me.uxLoanDocument2PageTextBox.SetBounds(150, 114, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2PageTextBox)
        Me.uxLoanDocument2EncumbranceLabel.Text = "Encumbrance"
        Me.uxLoanDocument2EncumbranceLabel.SetBounds(10, 140, 130, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2EncumbranceLabel)
        Me.uxLoanDocument2EncumbranceMasked.SetBounds(150, 140, 200, 20)
        Me.uxLoanDocument2Page.Controls.Add(Me.uxLoanDocument2EncumbranceMasked)
        Me.uxLoanDocument3Page.Text = "Document 3"
        Me.RadPageView1.Pages.Add(Me.uxLoanDocument3Page)
        Me.uxLoanDocument3DropDown.SetBounds(150, 10, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3DropDown)
        Me.uxLoanDocument3DatedLabel.Text = "Dated"
        Me.uxLoanDocument3DatedLabel.SetBounds(10, 36, 130, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3DatedLabel)
        Me.uxLoanDocument3Dated.SetBounds(150, 36, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3Dated)
        Me.uxLoanDocument3RecordedDateLabel.Text = "Recorded"
        Me.uxLoanDocument3RecordedDateLabel.SetBounds(10, 62, 130, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3RecordedDateLabel)
        Me.uxLoanDocument3RecordedDate.SetBounds(150, 62, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3RecordedDate)
        Me.uxLoanDocument3BookLabel.Text = "Book"
        Me.uxLoanDocument3BookLabel.SetBounds(10, 88, 130, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3BookLabel)
        Me.uxLoanDocument3BookTextBox.SetBounds(150, 88, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3BookTextBox)
        Me.uxLoanDocument3PageLabel.Text = "Page"
        Me.uxLoanDocument3PageLabel.SetBounds(10, 114, 130, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3PageLabel)
        Me.uxLoanDocument3PageTextBox.SetBounds(150, 114, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3PageTextBox)
        Me.uxLoanDocument3EncumbranceLabel.Text = "Encumbrance"
        Me.uxLoanDocument3EncumbranceLabel.SetBounds(10, 140, 130, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3EncumbranceLabel)
        Me.uxLoanDocument3EncumbranceMasked.SetBounds(150, 140, 200, 20)
        Me.uxLoanDocument3Page.Controls.Add(Me.uxLoanDocument3EncumbranceMasked)
        Me.RadPageView1.SetBounds(10, 134, 380, 230)
        Me.uxLoanPolicyPanel.Controls.Add(Me.RadPageView1)
        Me.uxLoanPolicyMessageLabel.SetBounds(10, 370, 500, 20)
        Me.uxLoanPolicyPanel.Controls.Add(Me.uxLoanPolicyMessageLabel)
        Me.uxLoanPolicyPanel.Size = New System.Drawing.Size(560, 400)
        Me.uxOwnerPolicyPanel.Location = New System.Drawing.Point(0, Me.uxCommitmentPanel.Bottom)
        Me.uxLoanPolicyPanel.Location = New System.Drawing.Point(0, Me.uxOwnerPolicyPanel.Bottom)
        Me.uxEndorsementsLabel.Text = "Endorsements"
        Me.uxEndorsementsLabel.Location = New System.Drawing.Point(580, 5)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxEndorsementsLabel)
        Me.uxEndorsementsGridView.SetBounds(580, 30, 500, 300)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxEndorsementsGridView)

        ' Tracking activities above, required items below
        Me.uxTrackingSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTrackingSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.uxTrackingSplitContainer.SplitPanels.AddRange(New Telerik.WinControls.UI.SplitPanel() {Me.uxTrackingSplitPanel, Me.uxRequiredItemsSplitPanel})
        Me.uxTrackCritPageViewPage.Controls.Add(Me.uxTrackingSplitContainer)
        Me.uxFileTrackingGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxFileTrackingGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFileTrackingGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTNAME", .FieldName = "TACTNAME", .HeaderText = "Activity Name"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTOPERNM", .FieldName = "TACTOPERNM", .HeaderText = "Assigned To"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTFILENO", .FieldName = "TACTFILENO", .HeaderText = "File Number", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTSTDATE", .FieldName = "TACTSTDATEDisplay", .HeaderText = "Started"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTNDDATE", .FieldName = "TACTNDDATEDisplay", .HeaderText = "Need By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TACTEDDATE", .FieldName = "TACTEDDATEDisplay", .HeaderText = "Finished"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Edit", .HeaderText = "", .UseDefaultText = True, .DefaultText = "Edit"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Finish", .HeaderText = "", .UseDefaultText = True, .DefaultText = "Finish"}})
        Me.uxFileTrackingGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileTrackingGridView.ShowGroupPanel = False
        Me.uxFileTrackingGridView.ReadOnly = True
        Me.uxTrackingSplitPanel.Controls.Add(Me.uxFileTrackingGridView)
        Me.uxAddTrackingActivityButton.Text = "Add Tracking Activity"
        Me.uxAddTrackingActivityButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxTrackingSplitPanel.Controls.Add(Me.uxAddTrackingActivityButton)
        Me.uxFileRequiredItemsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "TYPE", .FieldName = "TYPE", .HeaderText = "Item Name"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "ORDERDATESTRING", .FieldName = "ORDERDATESTRING", .HeaderText = "Ordered"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CRITDATESTRING", .FieldName = "CRITDATESTRING", .HeaderText = "Need By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "RECVDDATESTRING", .FieldName = "RECVDDATESTRING", .HeaderText = "Received"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "NAMEADDRX", .FieldName = "NAMEADDRX", .HeaderText = "Ordered From"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Edit", .HeaderText = "", .UseDefaultText = True, .DefaultText = "Edit"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Finish", .HeaderText = "", .UseDefaultText = True, .DefaultText = "Finish"}})
        Me.uxFileRequiredItemsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileRequiredItemsGridView.ShowGroupPanel = False
        Me.uxFileRequiredItemsGridView.ReadOnly = True
        Me.uxRequiredItemsSplitPanel.Controls.Add(Me.uxFileRequiredItemsGridView)
        Me.uxAddRequiredItemButton.Text = "Add Required Item"
        Me.uxAddRequiredItemButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxRequiredItemsSplitPanel.Controls.Add(Me.uxAddRequiredItemButton)

        ' Documents above, emails below; each with its command bar
        Me.uxDocumentsSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocumentsSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.uxDocumentsSplitContainer.SplitPanels.AddRange(New Telerik.WinControls.UI.SplitPanel() {Me.uxDocumentsSplitPanel, Me.uxEmailSplitPanel})
        Me.uxDocumentsPageViewPage.Controls.Add(Me.uxDocumentsSplitContainer)
        Me.uxDocsGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxDocsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "name", .FieldName = "name", .HeaderText = "Document Name"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "CreateDate", .FieldName = "CreateDate", .HeaderText = "Created"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "ModifiedDate", .FieldName = "ModifiedDate", .HeaderText = "Modified"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "fileSize", .FieldName = "fileSize", .HeaderText = "Size"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "View", .HeaderText = "", .UseDefaultText = True, .DefaultText = "View"}})
        Me.uxDocsGrid.MultiSelect = True
        Me.uxDocsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsGrid.ShowGroupPanel = False
        Me.uxDocumentsSplitPanel.Controls.Add(Me.uxDocsGrid)
        Me.CommandBarLabel1.Text = "Search: "
        Me.uxNewDocument.Text = "Import Documents"
        Me.uxBrowseButton.Text = "Browse"
        Me.uxOpenDocument.Text = "Open Document"
        Me.uxDeleteDocument.Text = "Delete Document"
        Me.uxRenameDocument.Text = "Rename Document"
        Me.uxRefreshList.Text = "Refresh Document"
        Me.uxDocumentCount.Text = "0 Total Documents"
        Me.uxDocsCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDocsCommandBar.Rows.Add(Me.CommandBarRowElement1)
        Me.CommandBarRowElement1.Strips.Add(Me.CommandBarStripElement1)
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel1, Me.uxDocumentSearch, Me.CommandBarSeparator6, Me.uxNewDocument, Me.CommandBarSeparator1, Me.uxBrowseButton, Me.CommandBarSeparator14, Me.uxOpenDocument, Me.CommandBarSeparator2, Me.uxDeleteDocument, Me.CommandBarSeparator3, Me.uxRenameDocument, Me.CommandBarSeparator4, Me.uxRefreshList, Me.CommandBarSeparator5, Me.CommandBarSeparator13, Me.uxDocumentCount})
        Me.uxDocumentsSplitPanel.Controls.Add(Me.uxDocsCommandBar)
        Me.uxEmailsGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxEmailsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxEmailsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "name", .FieldName = "displayText", .HeaderText = "Email Name"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "CreateDate", .FieldName = "CreateDate", .HeaderText = "Created"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "Notes", .FieldName = "Notes", .HeaderText = "Notes"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "View", .HeaderText = "", .UseDefaultText = True, .DefaultText = "View"}})
        Me.uxEmailsGrid.MultiSelect = True
        Me.uxEmailsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEmailsGrid.ShowGroupPanel = False
        Me.uxEmailSplitPanel.Controls.Add(Me.uxEmailsGrid)
        Me.CommandBarLabel2.Text = "Search: "
        Me.uxNewEmails.Text = "Import Emails"
        Me.uxOpenEmail.Text = "Open Email"
        Me.uxDeleteEmail.Text = "Delete Email"
        Me.xRefreshEmails.Text = "Refresh Emails"
        Me.uxAddNotes.Text = "Add Notes"
        Me.uxEmailCount.Text = "0 Total Emails"
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Rows.Add(Me.CommandBarRowElement2)
        Me.CommandBarRowElement2.Strips.Add(Me.CommandBarStripElement2)
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel2, Me.uxEmailSearch, Me.CommandBarSeparator7, Me.uxNewEmails, Me.CommandBarSeparator8, Me.uxOpenEmail, Me.CommandBarSeparator9, Me.uxDeleteEmail, Me.CommandBarSeparator10, Me.xRefreshEmails, Me.CommandBarSeparator12, Me.uxAddNotes, Me.CommandBarSeparator11, Me.uxEmailCount})
        Me.uxEmailSplitPanel.Controls.Add(Me.RadCommandBar1)

        ' Gateway: the partner screens' buttons above the file's title searches, lien searches and surveys
        Me.uxGatewaySplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxGatewaySplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.uxGatewaySplitContainer.SplitPanels.AddRange(New Telerik.WinControls.UI.SplitPanel() {Me.SplitPanel3, Me.SplitPanel4, Me.SplitPanel5})
        Me.uxGatewayPageViewPage.Controls.Add(Me.uxGatewaySplitContainer)
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderID", .FieldName = "OrderID", .HeaderText = "Order ID"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderNumber", .FieldName = "OrderNumber", .HeaderText = "Order Number"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "CreateDatetime", .FieldName = "CreateDatetime", .HeaderText = "Ordered"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "NeedByDate", .FieldName = "NeedByDate", .HeaderText = "Need By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderStatus", .FieldName = "OrderStatus", .HeaderText = "Status"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "Partner", .FieldName = "Partner", .HeaderText = "Partner"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "RequestType", .FieldName = "RequestType", .HeaderText = "Request Type"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "UserId", .FieldName = "UserId", .HeaderText = "User"}})
        Me.uxTitleSearchDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.SplitPanel3.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderID", .FieldName = "OrderID", .HeaderText = "Order ID"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "PartnerInvoiceNumber", .FieldName = "PartnerInvoiceNumber", .HeaderText = "Invoice Number", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "PartnerOrderId", .FieldName = "PartnerOrderID", .HeaderText = "Partner Order Number", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "CreateDatetime", .FieldName = "CreateDatetime", .HeaderText = "Ordered"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "NeedByDate", .FieldName = "NeedByDate", .HeaderText = "Need By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "Partner", .FieldName = "Partner", .HeaderText = "Partner"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderStatus", .FieldName = "OrderStatus", .HeaderText = "Status"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "DocumentType", .FieldName = "DocumentType", .HeaderText = "Document Type"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "UserId", .FieldName = "UserId", .HeaderText = "User"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "View", .HeaderText = "", .UseDefaultText = True, .DefaultText = "View"}})
        Me.uxLienSearchDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.SplitPanel4.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.uxSurveyDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderID", .FieldName = "OrderID", .HeaderText = "Order ID"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "CreateDatetime", .FieldName = "CreateDatetime", .HeaderText = "Ordered"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.Name = "NeedByDate", .FieldName = "NeedByDate", .HeaderText = "Need By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "OrderStatus", .FieldName = "OrderStatus", .HeaderText = "Status"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "Partner", .FieldName = "Partner", .HeaderText = "Partner"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "UserId", .FieldName = "UserId", .HeaderText = "User"}})
        Me.uxSurveyDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxSurveyDocumentsGridView.ShowGroupPanel = False
        Me.uxSurveyDocumentsGridView.ReadOnly = True
        Me.SplitPanel5.Controls.Add(Me.uxSurveyDocumentsGridView)
        Me.RadLabel2.Text = "Title Searches"
        Me.RadLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel3.Controls.Add(Me.RadLabel2)
        Me.RadLabel3.Text = "Lien Searches"
        Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel4.Controls.Add(Me.RadLabel3)
        Me.RadLabel4.Text = "Surveys"
        Me.RadLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel5.Controls.Add(Me.RadLabel4)
        Me.uxGatewayButton.Text = "Gateway"
        Me.uxTitleSearchButton.Text = "Title Search"
        Me.uxCplJacketsButton.Text = "CPL / Jackets"
        Me.uxLienSearchButton.Text = "Lien Search"
        Me.uxSurveyButton.Text = "Survey"
        Me.uxErecordingButton.Text = "eRecording"
        Me.uxDoxPassportButton.Text = "DoxPassport"
        Me.uxOrderExpressButton.Text = "Order Express"
        Me.uxNotaryLoopButton.Text = "Notary Loop"
        Me.uxPaymentTrackingButton.Text = "Payoff"
        Me.uxTitleCurativeButton.Text = "Title Curative"
        Me.uxFedExButton.Text = "FedEx"
        Me.uxSpeedTextButton.Text = "Speed Text"
        Me.uxPreDocsButton.Text = "PreDocs"
        Me.uxTaxCertificateButton.Text = "Tax Certificate"
        Me.uxHoaButton.Text = "HOA"
        Me.uxBuyerSellerButton.Text = "Buyer/Seller"
        Me.uxDigitalDocsButton.Text = "Digital Docs"
        Me.uxPatriotSearchButton.Text = "Patriot Search"
        Me.uxGatewayCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxGatewayCommandBar.Rows.Add(Me.CommandBarRowElement3)
        Me.CommandBarRowElement3.Strips.Add(Me.CommandBarStripElement3)
        Me.CommandBarStripElement3.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxGatewayButton, Me.CommandBarSeparator15, Me.uxTitleSearchButton, Me.CommandBarSeparator16, Me.uxCplJacketsButton, Me.CommandBarSeparator17, Me.uxLienSearchButton, Me.CommandBarSeparator18, Me.uxSurveyButton, Me.CommandBarSeparator19, Me.uxErecordingButton, Me.CommandBarSeparator20, Me.uxDoxPassportButton, Me.CommandBarSeparator21, Me.uxOrderExpressButton, Me.CommandBarSeparator22, Me.uxNotaryLoopButton, Me.CommandBarSeparator23, Me.uxPaymentTrackingButton, Me.CommandBarSeparator24, Me.uxTitleCurativeButton, Me.CommandBarSeparator25, Me.uxFedExButton, Me.CommandBarSeparator26, Me.uxSpeedTextButton, Me.CommandBarSeparator27, Me.uxPreDocsButton, Me.CommandBarSeparator28, Me.uxTaxCertificateButton, Me.CommandBarSeparator31, Me.uxHoaButton, Me.CommandBarSeparator32, Me.uxBuyerSellerButton, Me.CommandBarSeparator29, Me.uxDigitalDocsButton, Me.CommandBarSeparator30, Me.uxPatriotSearchButton})
        Me.uxGatewayPageViewPage.Controls.Add(Me.uxGatewayCommandBar)

        ' Notifications and notes
        Me.rcFileNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxNotificationsPageViewPage.Controls.Add(Me.rcFileNotifications)
        Me.RadSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadSplitContainer2.SplitPanels.AddRange(New Telerik.WinControls.UI.SplitPanel() {Me.SplitPanel6, Me.SplitPanel7})
        Me.uxNotesPage.Controls.Add(Me.RadSplitContainer2)
        Me.uxNotesGrid.MasterTemplate.AutoGenerateColumns = False
        Me.uxNotesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxNotesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CreateDate", .FieldName = "CreateDate", .HeaderText = "Created Date"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CreatedBy", .FieldName = "CreatedBy", .HeaderText = "Created By"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "Description", .FieldName = "NOTEDESC", .HeaderText = "Description"}})
        Me.uxNotesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxNotesGrid.ShowGroupPanel = False
        Me.uxNotesGrid.ReadOnly = True
        Me.SplitPanel6.Controls.Add(Me.uxNotesGrid)
        Me.uxAddFileNoteButton.Text = "Add File Note"
        Me.uxAddFileNoteButton.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel6.Controls.Add(Me.uxAddFileNoteButton)
        Me.uxFileNotesLabel.Text = "File Notes"
        Me.uxFileNotesLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SplitPanel6.Controls.Add(Me.uxFileNotesLabel)
        Me.txtNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPanel7.Controls.Add(Me.txtNotes)

        ' Endorsements: the description is picked from the underwriter's endorsements
        Me.uxEndorsementsGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxEndorsementsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxEndorsementsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "ENDNUMBER", .FieldName = "ENDNUMBER", .HeaderText = "Number"},
            New Telerik.WinControls.UI.GridViewComboBoxColumn() With {.Name = "Description", .FieldName = "ENDNAME", .HeaderText = "Description", .ValueMember = "NAME"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "PREMIUMDLR", .FieldName = "PREMIUMDLR", .HeaderText = "Premium"}})

        ' Unplaced labels of the original layout
        Me.RadLabel5.Visible = False
        Me.uxLeftPanel.Controls.Add(Me.RadLabel5)
        Me.RadLabel6.Visible = False
        Me.uxLeftPanel.Controls.Add(Me.RadLabel6)
        Me.RadLabel7.Visible = False
        Me.uxLeftPanel.Controls.Add(Me.RadLabel7)
        Me.RadLabel9.Visible = False
        Me.uxLeftPanel.Controls.Add(Me.RadLabel9)

        Me.Controls.Add(Me.uxMainFilePageView)
        Me.ClientSize = New System.Drawing.Size(1280, 760)
        Me.Name = "FileNumberInfo"
        Me.Text = "File Information"
    End Sub

    Friend WithEvents uxMainFilePageView As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxFileInformationPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxTrackCritPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxDocumentsPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxGatewayPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxNotificationsPageViewPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxNotesPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadSplitContainer1 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel1 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel2 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxTrackingSplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents uxTrackingSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxFileTrackingGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxRequiredItemsSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxFileRequiredItemsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxDocumentsSplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents uxDocumentsSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxDocsCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement1 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement1 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarLabel1 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxDocumentSearch As Telerik.WinControls.UI.CommandBarTextBox
    Friend WithEvents CommandBarSeparator6 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNewDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxBrowseButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator14 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOpenDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDeleteDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRenameDocument As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxRefreshList As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator5 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator13 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocumentCount As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxEmailSplitPanel As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxEmailsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadCommandBar1 As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement2 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement2 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents CommandBarLabel2 As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxEmailSearch As Telerik.WinControls.UI.CommandBarTextBox
    Friend WithEvents CommandBarSeparator7 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNewEmails As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator8 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOpenEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator9 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDeleteEmail As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator10 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents xRefreshEmails As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator12 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxAddNotes As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator11 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxEmailCount As Telerik.WinControls.UI.CommandBarLabel
    Friend WithEvents uxGatewaySplitContainer As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel3 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitPanel4 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents SplitPanel5 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxSurveyDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents rcFileNotifications As Telerik.WinControls.UI.RadChat
    Friend WithEvents RadSplitContainer2 As Telerik.WinControls.UI.RadSplitContainer
    Friend WithEvents SplitPanel6 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents SplitPanel7 As Telerik.WinControls.UI.SplitPanel
    Friend WithEvents uxNotesGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents txtNotes As TXTextControl.TextControl
    Friend WithEvents uxPlayersLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileInfoLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellersLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBuyersLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxFileInfoHeadingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLeftPanel As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxPlayersHeadingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRightPanel As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxBuyerHeadingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerHeadingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyHeadingLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxDocsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNotesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPolicyInformationPage As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadScrollablePanel1 As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents uxCommitmentPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxEndorsementsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerPolicyLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentIssuedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxCommitmentEffectiveLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentEffectiveDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxCommitmentIssuedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCommitmentMessageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentTypeOfEstateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCommitmentTypeEstateDropdown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLoanPolicyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxLoanPolicyEffectiveLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyIssuedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanPolicyEffectiveDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanPolicyIssuedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanPolicyNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyCoverageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyCoverageMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxOwnerPolicyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxOwnerPolicyPage As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxOwnerDocument1PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument1PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument1BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument1BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument1RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument1RecordedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument1Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument1DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxOwnerDocument2PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument2PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument2EncumbranceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument2EncumbranceMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxOwnerDocument2BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument2BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument2RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument2RecordedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument2Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument2DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument2DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxOwnerDocument3PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument3PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument3EncumbranceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument3EncumbranceMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxOwnerDocument3BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerDocument3BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument3RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument3RecordedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument3Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerDocument3DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerDocument3DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOwnerPolicyCoverageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerPolicyCoverageMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxOwnerPolicyEffectiveLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerPolicyIssuedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerPolicyEffectiveDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOwnerPolicyIssuedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOwnerPolicyNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOwnerPolicyNumberLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadPageView1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxLoanDocument1Page As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxLoanDocument1PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument1PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument1BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument1BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument1RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument1RecordedDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument1Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument1DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument1DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLoanDocument2Page As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxLoanDocument2PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument2PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument2EncumbranceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument2EncumbranceMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxLoanDocument2BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument2BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument2RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument2RecordedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument2Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument2DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument2DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLoanDocument3Page As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxLoanDocument3PageTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument3PageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument3EncumbranceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument3EncumbranceMasked As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents uxLoanDocument3BookTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanDocument3BookLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument3RecordedDate As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument3RecordedDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument3Dated As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxLoanDocument3DatedLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanDocument3DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxEndorsementsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOwnerPolicyMessageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanPolicyMessageLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxGatewayCommandBar As Telerik.WinControls.UI.RadCommandBar
    Friend WithEvents CommandBarRowElement3 As Telerik.WinControls.UI.CommandBarRowElement
    Friend WithEvents CommandBarStripElement3 As Telerik.WinControls.UI.CommandBarStripElement
    Friend WithEvents uxGatewayButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator15 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTitleSearchButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator16 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxCplJacketsButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator17 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxLienSearchButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator18 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSurveyButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator19 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxErecordingButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator20 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDoxPassportButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator21 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxOrderExpressButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator22 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxNotaryLoopButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator23 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPaymentTrackingButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator24 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTitleCurativeButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator25 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxFedExButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator26 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxSpeedTextButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator27 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPreDocsButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator28 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxTaxCertificateButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator31 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxHoaButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents uxAddFileNoteButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddTrackingActivityButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddRequiredItemButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxOwnerDocument1DropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBuyerSellerButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator32 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDigitalDocsButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents CommandBarSeparator29 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents CommandBarSeparator30 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPatriotSearchButton As Telerik.WinControls.UI.CommandBarButton

    Private ReadOnly _dbEngine As DbRoutines

    Private _currentBranch As dalreZa.Branches.Branch
    Private myFile As ccLink.CCMASTER

    Private creds As Models.Credentials.LinkCredentials
    Private entTiCommit As ccLink.TICOMMIT
    Private entTiOwner As ccLink.TIOWNER
    Private entTiLender As ccLink.TILENDER
    Private entTiEndorsement As List(Of ccLink.TIENDORSEMENT)
    Private entEndorsement As List(Of Model.Endorsement)
    Private ccnet As Object
End Class
