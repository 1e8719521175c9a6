Partial Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FileNumberInfo))
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn3 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn4 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn5 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn6 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn26 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn27 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn28 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn29 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn30 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn7 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn8 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn31 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn32 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn33 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn34 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn35 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn36 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxMainFilePageView = New Telerik.WinControls.UI.RadPageView()
        Me.uxFileInformationPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.RadLayoutControl1 = New Telerik.WinControls.UI.RadLayoutControl()
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadScrollablePanel2 = New Telerik.WinControls.UI.RadScrollablePanel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.LayoutControlSeparatorItem1 = New Telerik.WinControls.UI.LayoutControlSeparatorItem()
        Me.LayoutControlItem1 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.LayoutControlItem2 = New Telerik.WinControls.UI.LayoutControlItem()
        Me.uxTrackCritPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxTrackingSplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.uxTrackingSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFileTrackingGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxTrackingFileLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxRequiredItemsSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFileRequiredItemsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxCriticalItemsFileLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxDocumentsPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxDocumentsSplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.uxDocumentsSplitPanel = New Telerik.WinControls.UI.SplitPanel()
        Me.uxDocsGrid = New Telerik.WinControls.UI.RadGridView()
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
        Me.uxGatewayPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxGatewaySplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxLienSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.SplitPanel3 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxSurveyDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNotificationsPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.rcFileNotifications = New Telerik.WinControls.UI.RadChat()
        Me.uxNotesPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxNotesGrid = New Telerik.WinControls.UI.RadGridView()
        Me.txtNotes = New TXTextControl.TextControl()
        Me.FileNotes = New Telerik.WinControls.UI.RadPageViewPage()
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
        Me.uxNextDealButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator29 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxTaxCertificateButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator31 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxHoaButton = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator30 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxErnst = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator32 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNexsys = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarSeparator33 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxDocuSign = New Telerik.WinControls.UI.CommandBarButton()
        Me.CommandBarRowElement4 = New Telerik.WinControls.UI.CommandBarRowElement()
        Me.CommandBarStripElement4 = New Telerik.WinControls.UI.CommandBarStripElement()
        Me.uxResendEmail = New Telerik.WinControls.UI.CommandBarButton()
        Me.uxAddNote = New Telerik.WinControls.UI.CommandBarButton()
        CType(Me.uxMainFilePageView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxMainFilePageView.SuspendLayout()
        Me.uxFileInformationPageViewPage.SuspendLayout()
        CType(Me.RadLayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLayoutControl1.SuspendLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadScrollablePanel1.PanelContainer.SuspendLayout()
        Me.RadScrollablePanel1.SuspendLayout()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadScrollablePanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadScrollablePanel2.PanelContainer.SuspendLayout()
        Me.RadScrollablePanel2.SuspendLayout()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel1.SuspendLayout()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTrackCritPageViewPage.SuspendLayout()
        CType(Me.uxTrackingSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTrackingSplitContainer.SuspendLayout()
        CType(Me.uxTrackingSplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTrackingSplitPanel.SuspendLayout()
        CType(Me.uxFileTrackingGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTrackingGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingFileLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequiredItemsSplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxRequiredItemsSplitPanel.SuspendLayout()
        CType(Me.uxFileRequiredItemsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileRequiredItemsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsFileLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsPageViewPage.SuspendLayout()
        CType(Me.uxDocumentsSplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsSplitContainer.SuspendLayout()
        CType(Me.uxDocumentsSplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsSplitPanel.SuspendLayout()
        CType(Me.uxDocsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocsCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailSplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxEmailSplitPanel.SuspendLayout()
        CType(Me.uxEmailsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxEmailsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxGatewayPageViewPage.SuspendLayout()
        CType(Me.uxGatewaySplitContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxGatewaySplitContainer.SuspendLayout()
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel3.SuspendLayout()
        CType(Me.uxSurveyDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSurveyDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotificationsPageViewPage.SuspendLayout()
        CType(Me.rcFileNotifications, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotesPage.SuspendLayout()
        CType(Me.uxNotesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxGatewayCommandBar, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxMainFilePageView
        '
        Me.uxMainFilePageView.Controls.Add(Me.uxFileInformationPageViewPage)
        Me.uxMainFilePageView.Controls.Add(Me.uxTrackCritPageViewPage)
        Me.uxMainFilePageView.Controls.Add(Me.uxDocumentsPageViewPage)
        Me.uxMainFilePageView.Controls.Add(Me.uxGatewayPageViewPage)
        Me.uxMainFilePageView.Controls.Add(Me.uxNotificationsPageViewPage)
        Me.uxMainFilePageView.Controls.Add(Me.uxNotesPage)
        Me.uxMainFilePageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainFilePageView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxMainFilePageView.Location = New System.Drawing.Point(0, 86)
        Me.uxMainFilePageView.Name = "uxMainFilePageView"
        Me.uxMainFilePageView.SelectedPage = Me.uxFileInformationPageViewPage
        Me.uxMainFilePageView.Size = New System.Drawing.Size(1279, 487)
        Me.uxMainFilePageView.TabIndex = 1
        CType(Me.uxMainFilePageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = CType(-1, Telerik.WinControls.UI.StripViewButtons)
        CType(Me.uxMainFilePageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ItemFitMode = CType(2, Telerik.WinControls.UI.StripViewItemFitMode)
        CType(Me.uxMainFilePageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewElement).ItemSizeMode = CType(2, Telerik.WinControls.UI.PageViewItemSizeMode)
        '
        'uxFileInformationPageViewPage
        '
        Me.uxFileInformationPageViewPage.Controls.Add(Me.RadLayoutControl1)
        Me.uxFileInformationPageViewPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileInformationPageViewPage.ItemSize = New System.Drawing.SizeF(220.0!, 31.0!)
        Me.uxFileInformationPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxFileInformationPageViewPage.Name = "uxFileInformationPageViewPage"
        Me.uxFileInformationPageViewPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxFileInformationPageViewPage.Text = "File Information"
        Me.uxFileInformationPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'RadLayoutControl1
        '
        Me.RadLayoutControl1.Controls.Add(Me.RadScrollablePanel1)
        Me.RadLayoutControl1.Controls.Add(Me.RadScrollablePanel2)
        Me.RadLayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLayoutControl1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.LayoutControlSeparatorItem1, Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.RadLayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.RadLayoutControl1.Name = "RadLayoutControl1"
        Me.RadLayoutControl1.Size = New System.Drawing.Size(1258, 436)
        Me.RadLayoutControl1.TabIndex = 0
        '
        'RadScrollablePanel1
        '
        Me.RadScrollablePanel1.Location = New System.Drawing.Point(3, 3)
        Me.RadScrollablePanel1.Name = "RadScrollablePanel1"
        '
        'RadScrollablePanel1.PanelContainer
        '
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.RadGroupBox4)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxPropertyLabel)
        Me.RadScrollablePanel1.PanelContainer.Size = New System.Drawing.Size(618, 428)
        Me.RadScrollablePanel1.Size = New System.Drawing.Size(620, 430)
        Me.RadScrollablePanel1.TabIndex = 7
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.AutoSize = True
        Me.RadGroupBox4.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Players"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 29)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(618, 40)
        Me.RadGroupBox4.TabIndex = 7
        Me.RadGroupBox4.Text = "Players"
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(8, 20)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel8.TabIndex = 1
        Me.RadLabel8.Text = "RadLabel8"
        '
        'uxPropertyLabel
        '
        Me.uxPropertyLabel.AutoScroll = True
        Me.uxPropertyLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(233, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(249, Byte), Integer))
        Me.uxPropertyLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxPropertyLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPropertyLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxPropertyLabel.Margin = New System.Windows.Forms.Padding(3, 3, 3, 6)
        Me.uxPropertyLabel.Name = "uxPropertyLabel"
        Me.uxPropertyLabel.Padding = New System.Windows.Forms.Padding(5, 5, 5, 3)
        Me.uxPropertyLabel.Size = New System.Drawing.Size(112, 29)
        Me.uxPropertyLabel.TabIndex = 6
        Me.uxPropertyLabel.Text = "uxPropertyLabel"
        '
        'RadScrollablePanel2
        '
        Me.RadScrollablePanel2.Location = New System.Drawing.Point(629, 3)
        Me.RadScrollablePanel2.Name = "RadScrollablePanel2"
        '
        'RadScrollablePanel2.PanelContainer
        '
        Me.RadScrollablePanel2.PanelContainer.Controls.Add(Me.RadLabel1)
        Me.RadScrollablePanel2.PanelContainer.Size = New System.Drawing.Size(620, 428)
        Me.RadScrollablePanel2.Size = New System.Drawing.Size(622, 430)
        Me.RadScrollablePanel2.TabIndex = 8
        '
        'RadLabel1
        '
        Me.RadLabel1.AutoScroll = True
        Me.RadLabel1.AutoSize = False
        Me.RadLabel1.Controls.Add(Me.RadGroupBox3)
        Me.RadLabel1.Controls.Add(Me.RadGroupBox2)
        Me.RadLabel1.Controls.Add(Me.RadGroupBox1)
        Me.RadLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Padding = New System.Windows.Forms.Padding(3)
        Me.RadLabel1.Size = New System.Drawing.Size(620, 428)
        Me.RadLabel1.TabIndex = 7
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.AutoSize = True
        Me.RadGroupBox3.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox3.HeaderText = "Properties"
        Me.RadGroupBox3.Location = New System.Drawing.Point(3, 83)
        Me.RadGroupBox3.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(614, 40)
        Me.RadGroupBox3.TabIndex = 2
        Me.RadGroupBox3.Text = "Properties"
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(8, 20)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel7.TabIndex = 0
        Me.RadLabel7.Text = "RadLabel7"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.AutoSize = True
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox2.HeaderText = "Sellers"
        Me.RadGroupBox2.Location = New System.Drawing.Point(3, 43)
        Me.RadGroupBox2.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(614, 40)
        Me.RadGroupBox2.TabIndex = 1
        Me.RadGroupBox2.Text = "Sellers"
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(8, 20)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel6.TabIndex = 0
        Me.RadLabel6.Text = "RadLabel6"
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.AutoSize = True
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox1.HeaderText = "Buyers"
        Me.RadGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(3, 6, 3, 3)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(614, 40)
        Me.RadGroupBox1.TabIndex = 0
        Me.RadGroupBox1.Text = "Buyers"
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(8, 20)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(58, 18)
        Me.RadLabel5.TabIndex = 0
        Me.RadLabel5.Text = "RadLabel5"
        '
        'LayoutControlSeparatorItem1
        '
        Me.LayoutControlSeparatorItem1.Bounds = New System.Drawing.Rectangle(1254, 0, 4, 436)
        Me.LayoutControlSeparatorItem1.Name = "LayoutControlSeparatorItem1"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.AssociatedControl = Me.RadScrollablePanel1
        Me.LayoutControlItem1.Bounds = New System.Drawing.Rectangle(0, 0, 626, 436)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Text = "LayoutControlItem1"
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.AssociatedControl = Me.RadScrollablePanel2
        Me.LayoutControlItem2.Bounds = New System.Drawing.Rectangle(626, 0, 628, 436)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Text = "LayoutControlItem2"
        '
        'uxTrackCritPageViewPage
        '
        Me.uxTrackCritPageViewPage.Controls.Add(Me.uxTrackingSplitContainer)
        Me.uxTrackCritPageViewPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackCritPageViewPage.ItemSize = New System.Drawing.SizeF(271.0!, 31.0!)
        Me.uxTrackCritPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxTrackCritPageViewPage.Name = "uxTrackCritPageViewPage"
        Me.uxTrackCritPageViewPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxTrackCritPageViewPage.Text = "Tracking/Required Items"
        Me.uxTrackCritPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxTrackingSplitContainer
        '
        Me.uxTrackingSplitContainer.Controls.Add(Me.uxTrackingSplitPanel)
        Me.uxTrackingSplitContainer.Controls.Add(Me.uxRequiredItemsSplitPanel)
        Me.uxTrackingSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTrackingSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.uxTrackingSplitContainer.Name = "uxTrackingSplitContainer"
        Me.uxTrackingSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.uxTrackingSplitContainer.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxTrackingSplitContainer.Size = New System.Drawing.Size(1258, 436)
        Me.uxTrackingSplitContainer.TabIndex = 0
        Me.uxTrackingSplitContainer.TabStop = False
        '
        'uxTrackingSplitPanel
        '
        Me.uxTrackingSplitPanel.Controls.Add(Me.uxFileTrackingGridView)
        Me.uxTrackingSplitPanel.Controls.Add(Me.uxTrackingFileLabel)
        Me.uxTrackingSplitPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxTrackingSplitPanel.Name = "uxTrackingSplitPanel"
        '
        '
        '
        Me.uxTrackingSplitPanel.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxTrackingSplitPanel.Size = New System.Drawing.Size(1258, 216)
        Me.uxTrackingSplitPanel.TabIndex = 0
        Me.uxTrackingSplitPanel.TabStop = False
        Me.uxTrackingSplitPanel.Text = "SplitPanel1"
        '
        'uxFileTrackingGridView
        '
        Me.uxFileTrackingGridView.AutoSizeRows = True
        Me.uxFileTrackingGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileTrackingGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileTrackingGridView.Location = New System.Drawing.Point(0, 21)
        '
        'uxFileTrackingGridView.MasterTemplate
        '
        Me.uxFileTrackingGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFileTrackingGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxFileTrackingGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "TACTNAME"
        GridViewTextBoxColumn1.HeaderText = "Activity Name"
        GridViewTextBoxColumn1.Name = "TACTNAME"
        GridViewTextBoxColumn1.Width = 150
        GridViewTextBoxColumn2.FieldName = "TACTOPERNM"
        GridViewTextBoxColumn2.HeaderText = "Assigned To"
        GridViewTextBoxColumn2.Name = "TACTOPERNM"
        GridViewTextBoxColumn2.Width = 110
        GridViewTextBoxColumn3.FieldName = "TACTFILENO"
        GridViewTextBoxColumn3.HeaderText = "File Number"
        GridViewTextBoxColumn3.IsVisible = False
        GridViewTextBoxColumn3.Name = "TACTFILENO"
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "TACTSTDATE"
        GridViewTextBoxColumn4.HeaderText = "Started"
        GridViewTextBoxColumn4.MaxWidth = 140
        GridViewTextBoxColumn4.MinWidth = 140
        GridViewTextBoxColumn4.Name = "TACTSTDATE"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn4.Width = 140
        GridViewTextBoxColumn5.FieldName = "TACTNDDATE"
        GridViewTextBoxColumn5.HeaderText = "Need By"
        GridViewTextBoxColumn5.MaxWidth = 140
        GridViewTextBoxColumn5.MinWidth = 140
        GridViewTextBoxColumn5.Name = "TACTNDDATE"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 140
        GridViewTextBoxColumn6.FieldName = "TACTEDDATE"
        GridViewTextBoxColumn6.HeaderText = "Finished"
        GridViewTextBoxColumn6.MaxWidth = 140
        GridViewTextBoxColumn6.MinWidth = 140
        GridViewTextBoxColumn6.Name = "TACTEDDATE"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 140
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = My.Resources.Resources.EditPencil1
        GridViewCommandColumn1.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn1.MaxWidth = 24
        GridViewCommandColumn1.MinWidth = 24
        GridViewCommandColumn1.Name = "Edit"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.Width = 24
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.MessagingOn1616
        GridViewCommandColumn2.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn2.MaxWidth = 24
        GridViewCommandColumn2.MinWidth = 24
        GridViewCommandColumn2.Name = "Finish"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.Width = 24
        Me.uxFileTrackingGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxFileTrackingGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxFileTrackingGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxFileTrackingGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxFileTrackingGridView.Name = "uxFileTrackingGridView"
        Me.uxFileTrackingGridView.ReadOnly = True
        Me.uxFileTrackingGridView.ShowGroupPanel = False
        Me.uxFileTrackingGridView.ShowGroupPanelScrollbars = False
        Me.uxFileTrackingGridView.Size = New System.Drawing.Size(1258, 195)
        Me.uxFileTrackingGridView.TabIndex = 24
        '
        'uxTrackingFileLabel
        '
        Me.uxTrackingFileLabel.AutoSize = False
        Me.uxTrackingFileLabel.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxTrackingFileLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxTrackingFileLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxTrackingFileLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxTrackingFileLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxTrackingFileLabel.Name = "uxTrackingFileLabel"
        Me.uxTrackingFileLabel.Size = New System.Drawing.Size(1258, 21)
        Me.uxTrackingFileLabel.TabIndex = 23
        Me.uxTrackingFileLabel.Text = "Tracking Activities"
        CType(Me.uxTrackingFileLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Tracking Activities"
        CType(Me.uxTrackingFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.uxTrackingFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        CType(Me.uxTrackingFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.uxTrackingFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxRequiredItemsSplitPanel
        '
        Me.uxRequiredItemsSplitPanel.Controls.Add(Me.uxFileRequiredItemsGridView)
        Me.uxRequiredItemsSplitPanel.Controls.Add(Me.uxCriticalItemsFileLabel)
        Me.uxRequiredItemsSplitPanel.Location = New System.Drawing.Point(0, 220)
        Me.uxRequiredItemsSplitPanel.Name = "uxRequiredItemsSplitPanel"
        '
        '
        '
        Me.uxRequiredItemsSplitPanel.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxRequiredItemsSplitPanel.Size = New System.Drawing.Size(1258, 216)
        Me.uxRequiredItemsSplitPanel.TabIndex = 1
        Me.uxRequiredItemsSplitPanel.TabStop = False
        Me.uxRequiredItemsSplitPanel.Text = "SplitPanel2"
        '
        'uxFileRequiredItemsGridView
        '
        Me.uxFileRequiredItemsGridView.AutoSizeRows = True
        Me.uxFileRequiredItemsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFileRequiredItemsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFileRequiredItemsGridView.Location = New System.Drawing.Point(0, 21)
        '
        'uxFileRequiredItemsGridView.MasterTemplate
        '
        Me.uxFileRequiredItemsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn7.FieldName = "TYPE"
        GridViewTextBoxColumn7.HeaderText = "Item Name"
        GridViewTextBoxColumn7.MinWidth = 180
        GridViewTextBoxColumn7.Name = "TYPE"
        GridViewTextBoxColumn7.Width = 180
        GridViewTextBoxColumn8.FieldName = "ORDERDATESTRING"
        GridViewTextBoxColumn8.HeaderText = "Ordered"
        GridViewTextBoxColumn8.MaxWidth = 80
        GridViewTextBoxColumn8.MinWidth = 80
        GridViewTextBoxColumn8.Name = "ORDERDATESTRING"
        GridViewTextBoxColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn8.Width = 80
        GridViewTextBoxColumn9.FieldName = "CRITDATESTRING"
        GridViewTextBoxColumn9.HeaderText = "Need By"
        GridViewTextBoxColumn9.MaxWidth = 80
        GridViewTextBoxColumn9.MinWidth = 80
        GridViewTextBoxColumn9.Name = "CRITDATESTRING"
        GridViewTextBoxColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn9.Width = 80
        GridViewTextBoxColumn10.FieldName = "RECVDDATESTRING"
        GridViewTextBoxColumn10.HeaderText = "Received"
        GridViewTextBoxColumn10.MaxWidth = 80
        GridViewTextBoxColumn10.MinWidth = 80
        GridViewTextBoxColumn10.Name = "RECVDDATESTRING"
        GridViewTextBoxColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn10.Width = 80
        GridViewTextBoxColumn11.FieldName = "NAMEADDRX"
        GridViewTextBoxColumn11.HeaderText = "Ordered From"
        GridViewTextBoxColumn11.Name = "NAMEADDRX"
        GridViewTextBoxColumn11.Width = 200
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Image = My.Resources.Resources.EditPencil1
        GridViewCommandColumn3.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn3.MaxWidth = 24
        GridViewCommandColumn3.MinWidth = 24
        GridViewCommandColumn3.Name = "Edit"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.Width = 24
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Image = My.Resources.Resources.MessagingOn1616
        GridViewCommandColumn4.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn4.MaxWidth = 24
        GridViewCommandColumn4.MinWidth = 24
        GridViewCommandColumn4.Name = "Finish"
        GridViewCommandColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn4.Width = 24
        Me.uxFileRequiredItemsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewCommandColumn3, GridViewCommandColumn4})
        Me.uxFileRequiredItemsGridView.MasterTemplate.ShowFilteringRow = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxFileRequiredItemsGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxFileRequiredItemsGridView.Name = "uxFileRequiredItemsGridView"
        Me.uxFileRequiredItemsGridView.ReadOnly = True
        Me.uxFileRequiredItemsGridView.ShowGroupPanel = False
        Me.uxFileRequiredItemsGridView.ShowGroupPanelScrollbars = False
        Me.uxFileRequiredItemsGridView.Size = New System.Drawing.Size(1258, 195)
        Me.uxFileRequiredItemsGridView.TabIndex = 23
        '
        'uxCriticalItemsFileLabel
        '
        Me.uxCriticalItemsFileLabel.AutoSize = False
        Me.uxCriticalItemsFileLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxCriticalItemsFileLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCriticalItemsFileLabel.Location = New System.Drawing.Point(0, 0)
        Me.uxCriticalItemsFileLabel.Margin = New System.Windows.Forms.Padding(0)
        Me.uxCriticalItemsFileLabel.Name = "uxCriticalItemsFileLabel"
        Me.uxCriticalItemsFileLabel.Size = New System.Drawing.Size(1258, 21)
        Me.uxCriticalItemsFileLabel.TabIndex = 24
        Me.uxCriticalItemsFileLabel.Text = "Required Items"
        CType(Me.uxCriticalItemsFileLabel.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Required Items"
        CType(Me.uxCriticalItemsFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.uxCriticalItemsFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        CType(Me.uxCriticalItemsFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.uxCriticalItemsFileLabel.GetChildAt(0).GetChildAt(1), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxDocumentsPageViewPage
        '
        Me.uxDocumentsPageViewPage.Controls.Add(Me.uxDocumentsSplitContainer)
        Me.uxDocumentsPageViewPage.ItemSize = New System.Drawing.SizeF(194.0!, 31.0!)
        Me.uxDocumentsPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxDocumentsPageViewPage.Name = "uxDocumentsPageViewPage"
        Me.uxDocumentsPageViewPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxDocumentsPageViewPage.Text = "Documents"
        Me.uxDocumentsPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxDocumentsSplitContainer
        '
        Me.uxDocumentsSplitContainer.Controls.Add(Me.uxDocumentsSplitPanel)
        Me.uxDocumentsSplitContainer.Controls.Add(Me.uxEmailSplitPanel)
        Me.uxDocumentsSplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocumentsSplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.uxDocumentsSplitContainer.Name = "uxDocumentsSplitContainer"
        Me.uxDocumentsSplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.uxDocumentsSplitContainer.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocumentsSplitContainer.Size = New System.Drawing.Size(1258, 436)
        Me.uxDocumentsSplitContainer.TabIndex = 0
        Me.uxDocumentsSplitContainer.TabStop = False
        '
        'uxDocumentsSplitPanel
        '
        Me.uxDocumentsSplitPanel.Controls.Add(Me.uxDocsGrid)
        Me.uxDocumentsSplitPanel.Controls.Add(Me.uxDocsCommandBar)
        Me.uxDocumentsSplitPanel.Location = New System.Drawing.Point(0, 0)
        Me.uxDocumentsSplitPanel.Name = "uxDocumentsSplitPanel"
        '
        '
        '
        Me.uxDocumentsSplitPanel.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxDocumentsSplitPanel.Size = New System.Drawing.Size(1258, 216)
        Me.uxDocumentsSplitPanel.TabIndex = 0
        Me.uxDocumentsSplitPanel.TabStop = False
        Me.uxDocumentsSplitPanel.Text = "SplitPanel3"
        '
        'uxDocsGrid
        '
        Me.uxDocsGrid.AllowDrop = True
        Me.uxDocsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxDocsGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocsGrid.Location = New System.Drawing.Point(0, 0)
        '
        'uxDocsGrid.MasterTemplate
        '
        Me.uxDocsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxDocsGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxDocsGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn12.FieldName = "name"
        GridViewTextBoxColumn12.HeaderText = "Document Name"
        GridViewTextBoxColumn12.Name = "name"
        GridViewTextBoxColumn12.Width = 350
        GridViewDateTimeColumn1.FieldName = "CreateDate"
        GridViewDateTimeColumn1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn1.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn1.HeaderText = "Created"
        GridViewDateTimeColumn1.Name = "CreateDate"
        GridViewDateTimeColumn1.Width = 100
        GridViewDateTimeColumn2.FieldName = "ModifiedDate"
        GridViewDateTimeColumn2.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn2.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn2.HeaderText = "Modified"
        GridViewDateTimeColumn2.Name = "ModifiedDate"
        GridViewDateTimeColumn2.Width = 100
        GridViewTextBoxColumn13.FieldName = "fileSize"
        GridViewTextBoxColumn13.HeaderText = "Size"
        GridViewTextBoxColumn13.MinWidth = 100
        GridViewTextBoxColumn13.Name = "fileSize"
        GridViewTextBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn13.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn13.Width = 100
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Image = My.Resources.Resources.ViewDocument
        GridViewCommandColumn5.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn5.MaxWidth = 24
        GridViewCommandColumn5.MinWidth = 24
        GridViewCommandColumn5.Name = "View"
        GridViewCommandColumn5.Width = 24
        Me.uxDocsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn12, GridViewDateTimeColumn1, GridViewDateTimeColumn2, GridViewTextBoxColumn13, GridViewCommandColumn5})
        Me.uxDocsGrid.MasterTemplate.EnableFiltering = True
        Me.uxDocsGrid.MasterTemplate.MultiSelect = True
        Me.uxDocsGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxDocsGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocsGrid.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxDocsGrid.Name = "uxDocsGrid"
        Me.uxDocsGrid.ShowGroupPanel = False
        Me.uxDocsGrid.ShowGroupPanelScrollbars = False
        Me.uxDocsGrid.Size = New System.Drawing.Size(1258, 216)
        Me.uxDocsGrid.TabIndex = 25
        '
        'uxDocsCommandBar
        '
        Me.uxDocsCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxDocsCommandBar.Location = New System.Drawing.Point(0, 0)
        Me.uxDocsCommandBar.Name = "uxDocsCommandBar"
        Me.uxDocsCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement1})
        Me.uxDocsCommandBar.Size = New System.Drawing.Size(1258, 0)
        Me.uxDocsCommandBar.TabIndex = 2
        '
        'CommandBarRowElement1
        '
        Me.CommandBarRowElement1.AutoSize = True
        Me.CommandBarRowElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        Me.CommandBarRowElement1.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement1.Name = "CommandBarRowElement1"
        Me.CommandBarRowElement1.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement1})
        Me.CommandBarRowElement1.Text = ""
        Me.CommandBarRowElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement1.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement1
        '
        Me.CommandBarStripElement1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement1.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel1, Me.uxDocumentSearch, Me.CommandBarSeparator6, Me.uxNewDocument, Me.CommandBarSeparator1, Me.uxBrowseButton, Me.CommandBarSeparator14, Me.uxOpenDocument, Me.CommandBarSeparator2, Me.uxDeleteDocument, Me.CommandBarSeparator3, Me.uxRenameDocument, Me.CommandBarSeparator4, Me.uxRefreshList, Me.CommandBarSeparator5, Me.CommandBarSeparator13, Me.uxDocumentCount})
        Me.CommandBarStripElement1.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement1.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement1.ShowHorizontalLine = True
        Me.CommandBarStripElement1.StretchHorizontally = True
        Me.CommandBarStripElement1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement1.UseCompatibleTextRendering = False
        Me.CommandBarStripElement1.Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.CommandBarStripElement1.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement1.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarLabel1
        '
        Me.CommandBarLabel1.DisplayName = "CommandBarLabel1"
        Me.CommandBarLabel1.Name = "CommandBarLabel1"
        Me.CommandBarLabel1.Text = "Search: "
        '
        'uxDocumentSearch
        '
        Me.uxDocumentSearch.AutoSize = False
        Me.uxDocumentSearch.Bounds = New System.Drawing.Rectangle(0, 0, 250, 22)
        Me.uxDocumentSearch.DisplayName = "CommandBarTextBox1"
        Me.uxDocumentSearch.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.uxDocumentSearch.Name = "uxDocumentSearch"
        Me.uxDocumentSearch.Text = ""
        '
        'CommandBarSeparator6
        '
        Me.CommandBarSeparator6.DisplayName = "CommandBarSeparator6"
        Me.CommandBarSeparator6.Name = "CommandBarSeparator6"
        Me.CommandBarSeparator6.VisibleInOverflowMenu = False
        '
        'uxNewDocument
        '
        Me.uxNewDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewDocument.DisplayName = "CommandBarButton1"
        Me.uxNewDocument.Image = CType(resources.GetObject("uxNewDocument.Image"), System.Drawing.Image)
        Me.uxNewDocument.Name = "uxNewDocument"
        Me.uxNewDocument.Text = "Import Documents"
        Me.uxNewDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewDocument.ToolTipText = "Import Documents"
        Me.uxNewDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.CommandBarSeparator1.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator1.UseCompatibleTextRendering = False
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'uxBrowseButton
        '
        Me.uxBrowseButton.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxBrowseButton.DisplayName = "CommandBarButton1"
        Me.uxBrowseButton.Image = My.Resources.Resources.SearchFolder11
        Me.uxBrowseButton.Name = "uxBrowseButton"
        Me.uxBrowseButton.Text = "CommandBarButton1"
        Me.uxBrowseButton.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxBrowseButton.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator14
        '
        Me.CommandBarSeparator14.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator14.DisplayName = "CommandBarSeparator14"
        Me.CommandBarSeparator14.Name = "CommandBarSeparator14"
        Me.CommandBarSeparator14.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator14.UseCompatibleTextRendering = False
        Me.CommandBarSeparator14.VisibleInOverflowMenu = False
        '
        'uxOpenDocument
        '
        Me.uxOpenDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenDocument.DisplayName = "CommandBarButton2"
        Me.uxOpenDocument.Image = CType(resources.GetObject("uxOpenDocument.Image"), System.Drawing.Image)
        Me.uxOpenDocument.Name = "uxOpenDocument"
        Me.uxOpenDocument.Text = "Open Document"
        Me.uxOpenDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenDocument.ToolTipText = "Open Document"
        Me.uxOpenDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator2
        '
        Me.CommandBarSeparator2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator2.Name = "CommandBarSeparator2"
        Me.CommandBarSeparator2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator2.UseCompatibleTextRendering = False
        Me.CommandBarSeparator2.VisibleInOverflowMenu = False
        '
        'uxDeleteDocument
        '
        Me.uxDeleteDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteDocument.DisplayName = "CommandBarButton3"
        Me.uxDeleteDocument.Image = CType(resources.GetObject("uxDeleteDocument.Image"), System.Drawing.Image)
        Me.uxDeleteDocument.Name = "uxDeleteDocument"
        Me.uxDeleteDocument.Text = "Delete Document"
        Me.uxDeleteDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteDocument.ToolTipText = "Delete Document"
        Me.uxDeleteDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator3
        '
        Me.CommandBarSeparator3.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator3.Name = "CommandBarSeparator3"
        Me.CommandBarSeparator3.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator3.UseCompatibleTextRendering = False
        Me.CommandBarSeparator3.VisibleInOverflowMenu = False
        '
        'uxRenameDocument
        '
        Me.uxRenameDocument.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRenameDocument.DisplayName = "CommandBarButton4"
        Me.uxRenameDocument.Image = CType(resources.GetObject("uxRenameDocument.Image"), System.Drawing.Image)
        Me.uxRenameDocument.Name = "uxRenameDocument"
        Me.uxRenameDocument.Text = "Rename Document"
        Me.uxRenameDocument.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRenameDocument.ToolTipText = "Rename Document"
        Me.uxRenameDocument.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator4
        '
        Me.CommandBarSeparator4.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator4.DisplayName = "CommandBarSeparator4"
        Me.CommandBarSeparator4.Name = "CommandBarSeparator4"
        Me.CommandBarSeparator4.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator4.UseCompatibleTextRendering = False
        Me.CommandBarSeparator4.VisibleInOverflowMenu = False
        '
        'uxRefreshList
        '
        Me.uxRefreshList.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRefreshList.DisplayName = "CommandBarButton5"
        Me.uxRefreshList.Image = CType(resources.GetObject("uxRefreshList.Image"), System.Drawing.Image)
        Me.uxRefreshList.Name = "uxRefreshList"
        Me.uxRefreshList.Text = "Refresh Document"
        Me.uxRefreshList.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxRefreshList.ToolTipText = "Refresh Document"
        Me.uxRefreshList.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator5
        '
        Me.CommandBarSeparator5.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator5.Name = "CommandBarSeparator5"
        Me.CommandBarSeparator5.VisibleInOverflowMenu = False
        '
        'CommandBarSeparator13
        '
        Me.CommandBarSeparator13.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator13.DisplayName = "CommandBarSeparator13"
        Me.CommandBarSeparator13.Name = "CommandBarSeparator13"
        Me.CommandBarSeparator13.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator13.UseCompatibleTextRendering = False
        Me.CommandBarSeparator13.VisibleInOverflowMenu = False
        '
        'uxDocumentCount
        '
        Me.uxDocumentCount.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocumentCount.DisplayName = "CommandBarLabel1"
        Me.uxDocumentCount.Name = "uxDocumentCount"
        Me.uxDocumentCount.StretchHorizontally = True
        Me.uxDocumentCount.Text = "0 Total Documents"
        Me.uxDocumentCount.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.uxDocumentCount.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDocumentCount.UseCompatibleTextRendering = False
        '
        'uxEmailSplitPanel
        '
        Me.uxEmailSplitPanel.Controls.Add(Me.uxEmailsGrid)
        Me.uxEmailSplitPanel.Controls.Add(Me.RadCommandBar1)
        Me.uxEmailSplitPanel.Location = New System.Drawing.Point(0, 220)
        Me.uxEmailSplitPanel.Name = "uxEmailSplitPanel"
        '
        '
        '
        Me.uxEmailSplitPanel.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxEmailSplitPanel.Size = New System.Drawing.Size(1258, 216)
        Me.uxEmailSplitPanel.TabIndex = 1
        Me.uxEmailSplitPanel.TabStop = False
        Me.uxEmailSplitPanel.Text = "SplitPanel4"
        '
        'uxEmailsGrid
        '
        Me.uxEmailsGrid.AllowDrop = True
        Me.uxEmailsGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxEmailsGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxEmailsGrid.Location = New System.Drawing.Point(0, 0)
        '
        'uxEmailsGrid.MasterTemplate
        '
        Me.uxEmailsGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxEmailsGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxEmailsGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn14.FieldName = "displayText"
        GridViewTextBoxColumn14.HeaderText = "Email Name"
        GridViewTextBoxColumn14.Name = "name"
        GridViewTextBoxColumn14.ReadOnly = True
        GridViewTextBoxColumn14.Width = 350
        GridViewDateTimeColumn3.FieldName = "CreateDate"
        GridViewDateTimeColumn3.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        GridViewDateTimeColumn3.FormatString = "{0:MM/dd/yyyy hh:mm tt}"
        GridViewDateTimeColumn3.HeaderText = "Created"
        GridViewDateTimeColumn3.Name = "CreateDate"
        GridViewDateTimeColumn3.Width = 100
        GridViewTextBoxColumn15.FieldName = "Notes"
        GridViewTextBoxColumn15.HeaderText = "Notes"
        GridViewTextBoxColumn15.MinWidth = 100
        GridViewTextBoxColumn15.Name = "Notes"
        GridViewTextBoxColumn15.Width = 200
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Image = My.Resources.Resources.ViewDocument
        GridViewCommandColumn6.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn6.MaxWidth = 24
        GridViewCommandColumn6.MinWidth = 24
        GridViewCommandColumn6.Name = "View"
        GridViewCommandColumn6.Width = 24
        Me.uxEmailsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn14, GridViewDateTimeColumn3, GridViewTextBoxColumn15, GridViewCommandColumn6})
        Me.uxEmailsGrid.MasterTemplate.EnableFiltering = True
        Me.uxEmailsGrid.MasterTemplate.MultiSelect = True
        Me.uxEmailsGrid.MasterTemplate.ShowFilteringRow = False
        Me.uxEmailsGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxEmailsGrid.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxEmailsGrid.Name = "uxEmailsGrid"
        Me.uxEmailsGrid.ShowGroupPanel = False
        Me.uxEmailsGrid.ShowGroupPanelScrollbars = False
        Me.uxEmailsGrid.Size = New System.Drawing.Size(1258, 216)
        Me.uxEmailsGrid.TabIndex = 27
        '
        'RadCommandBar1
        '
        Me.RadCommandBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadCommandBar1.Location = New System.Drawing.Point(0, 0)
        Me.RadCommandBar1.Name = "RadCommandBar1"
        Me.RadCommandBar1.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement2})
        Me.RadCommandBar1.Size = New System.Drawing.Size(1258, 0)
        Me.RadCommandBar1.TabIndex = 3
        '
        'CommandBarRowElement2
        '
        Me.CommandBarRowElement2.AutoSize = True
        Me.CommandBarRowElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement2.FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        Me.CommandBarRowElement2.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement2.Name = "CommandBarRowElement2"
        Me.CommandBarRowElement2.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement2})
        Me.CommandBarRowElement2.Text = ""
        Me.CommandBarRowElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarRowElement2.UseCompatibleTextRendering = False
        '
        'CommandBarStripElement2
        '
        Me.CommandBarStripElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.DisplayName = "CommandBarStripElement1"
        Me.CommandBarStripElement2.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement2.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.CommandBarLabel2, Me.uxEmailSearch, Me.CommandBarSeparator7, Me.uxNewEmails, Me.CommandBarSeparator8, Me.uxOpenEmail, Me.CommandBarSeparator9, Me.uxDeleteEmail, Me.CommandBarSeparator10, Me.xRefreshEmails, Me.CommandBarSeparator12, Me.uxAddNotes, Me.CommandBarSeparator11, Me.uxEmailCount})
        Me.CommandBarStripElement2.Name = "CommandBarStripElement1"
        Me.CommandBarStripElement2.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement2.ShowHorizontalLine = True
        Me.CommandBarStripElement2.StretchHorizontally = True
        Me.CommandBarStripElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarStripElement2.UseCompatibleTextRendering = False
        Me.CommandBarStripElement2.Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.CommandBarStripElement2.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement2.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'CommandBarLabel2
        '
        Me.CommandBarLabel2.DisplayName = "CommandBarLabel2"
        Me.CommandBarLabel2.Name = "CommandBarLabel2"
        Me.CommandBarLabel2.Text = "Search: "
        '
        'uxEmailSearch
        '
        Me.uxEmailSearch.AutoSize = False
        Me.uxEmailSearch.Bounds = New System.Drawing.Rectangle(0, 0, 250, 22)
        Me.uxEmailSearch.DisplayName = "CommandBarTextBox1"
        Me.uxEmailSearch.Margin = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.uxEmailSearch.Name = "uxEmailSearch"
        Me.uxEmailSearch.Text = ""
        '
        'CommandBarSeparator7
        '
        Me.CommandBarSeparator7.DisplayName = "CommandBarSeparator7"
        Me.CommandBarSeparator7.Name = "CommandBarSeparator7"
        Me.CommandBarSeparator7.VisibleInOverflowMenu = False
        '
        'uxNewEmails
        '
        Me.uxNewEmails.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewEmails.DisplayName = "CommandBarButton1"
        Me.uxNewEmails.Image = CType(resources.GetObject("uxNewEmails.Image"), System.Drawing.Image)
        Me.uxNewEmails.Name = "uxNewEmails"
        Me.uxNewEmails.Text = "Import Documents"
        Me.uxNewEmails.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxNewEmails.ToolTipText = "Import Documents"
        Me.uxNewEmails.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator8
        '
        Me.CommandBarSeparator8.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator8.DisplayName = "CommandBarSeparator1"
        Me.CommandBarSeparator8.Name = "CommandBarSeparator8"
        Me.CommandBarSeparator8.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator8.UseCompatibleTextRendering = False
        Me.CommandBarSeparator8.VisibleInOverflowMenu = False
        '
        'uxOpenEmail
        '
        Me.uxOpenEmail.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenEmail.DisplayName = "CommandBarButton2"
        Me.uxOpenEmail.Image = CType(resources.GetObject("uxOpenEmail.Image"), System.Drawing.Image)
        Me.uxOpenEmail.Name = "uxOpenEmail"
        Me.uxOpenEmail.Text = "Open Document"
        Me.uxOpenEmail.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxOpenEmail.ToolTipText = "Open Document"
        Me.uxOpenEmail.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator9
        '
        Me.CommandBarSeparator9.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator9.DisplayName = "CommandBarSeparator2"
        Me.CommandBarSeparator9.Name = "CommandBarSeparator9"
        Me.CommandBarSeparator9.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator9.UseCompatibleTextRendering = False
        Me.CommandBarSeparator9.VisibleInOverflowMenu = False
        '
        'uxDeleteEmail
        '
        Me.uxDeleteEmail.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteEmail.DisplayName = "CommandBarButton3"
        Me.uxDeleteEmail.Image = CType(resources.GetObject("uxDeleteEmail.Image"), System.Drawing.Image)
        Me.uxDeleteEmail.Name = "uxDeleteEmail"
        Me.uxDeleteEmail.Text = "Delete Document"
        Me.uxDeleteEmail.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxDeleteEmail.ToolTipText = "Delete Document"
        Me.uxDeleteEmail.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator10
        '
        Me.CommandBarSeparator10.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator10.DisplayName = "CommandBarSeparator3"
        Me.CommandBarSeparator10.Name = "CommandBarSeparator10"
        Me.CommandBarSeparator10.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator10.UseCompatibleTextRendering = False
        Me.CommandBarSeparator10.VisibleInOverflowMenu = False
        '
        'xRefreshEmails
        '
        Me.xRefreshEmails.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.xRefreshEmails.DisplayName = "CommandBarButton5"
        Me.xRefreshEmails.Image = CType(resources.GetObject("xRefreshEmails.Image"), System.Drawing.Image)
        Me.xRefreshEmails.Name = "xRefreshEmails"
        Me.xRefreshEmails.Text = "Refresh Document"
        Me.xRefreshEmails.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.xRefreshEmails.ToolTipText = "Refresh Document"
        Me.xRefreshEmails.UseCompatibleTextRendering = False
        '
        'CommandBarSeparator12
        '
        Me.CommandBarSeparator12.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator12.DisplayName = "CommandBarSeparator5"
        Me.CommandBarSeparator12.Name = "CommandBarSeparator12"
        Me.CommandBarSeparator12.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.CommandBarSeparator12.UseCompatibleTextRendering = False
        Me.CommandBarSeparator12.VisibleInOverflowMenu = False
        '
        'uxAddNotes
        '
        Me.uxAddNotes.DisplayName = "CommandBarButton1"
        Me.uxAddNotes.Image = My.Resources.Resources.StickyNote_16
        Me.uxAddNotes.Name = "uxAddNotes"
        Me.uxAddNotes.Text = ""
        '
        'CommandBarSeparator11
        '
        Me.CommandBarSeparator11.DisplayName = "CommandBarSeparator11"
        Me.CommandBarSeparator11.Name = "CommandBarSeparator11"
        Me.CommandBarSeparator11.VisibleInOverflowMenu = False
        '
        'uxEmailCount
        '
        Me.uxEmailCount.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxEmailCount.DisplayName = "CommandBarLabel1"
        Me.uxEmailCount.Name = "uxEmailCount"
        Me.uxEmailCount.StretchHorizontally = True
        Me.uxEmailCount.Text = "0 Total Emails"
        Me.uxEmailCount.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        Me.uxEmailCount.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxEmailCount.UseCompatibleTextRendering = False
        '
        'uxGatewayPageViewPage
        '
        Me.uxGatewayPageViewPage.Controls.Add(Me.uxGatewaySplitContainer)
        Me.uxGatewayPageViewPage.ItemSize = New System.Drawing.SizeF(213.0!, 31.0!)
        Me.uxGatewayPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxGatewayPageViewPage.Name = "uxGatewayPageViewPage"
        Me.uxGatewayPageViewPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxGatewayPageViewPage.Text = "Gateway Items"
        Me.uxGatewayPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxGatewaySplitContainer
        '
        Me.uxGatewaySplitContainer.Controls.Add(Me.SplitPanel1)
        Me.uxGatewaySplitContainer.Controls.Add(Me.SplitPanel2)
        Me.uxGatewaySplitContainer.Controls.Add(Me.SplitPanel3)
        Me.uxGatewaySplitContainer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxGatewaySplitContainer.Location = New System.Drawing.Point(0, 0)
        Me.uxGatewaySplitContainer.Name = "uxGatewaySplitContainer"
        Me.uxGatewaySplitContainer.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        '
        '
        Me.uxGatewaySplitContainer.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.uxGatewaySplitContainer.Size = New System.Drawing.Size(1258, 436)
        Me.uxGatewaySplitContainer.TabIndex = 0
        Me.uxGatewaySplitContainer.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.SplitPanel1.Controls.Add(Me.RadLabel2)
        Me.SplitPanel1.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel1.Size = New System.Drawing.Size(1258, 143)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'uxTitleSearchDocumentsGridView
        '
        Me.uxTitleSearchDocumentsGridView.AutoSizeRows = True
        Me.uxTitleSearchDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxTitleSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxTitleSearchDocumentsGridView.Location = New System.Drawing.Point(0, 21)
        '
        'uxTitleSearchDocumentsGridView.MasterTemplate
        '
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn16.FieldName = "OrderID"
        GridViewTextBoxColumn16.HeaderText = "Order ID"
        GridViewTextBoxColumn16.MinWidth = 100
        GridViewTextBoxColumn16.Name = "OrderID"
        GridViewTextBoxColumn16.Width = 100
        GridViewTextBoxColumn17.FieldName = "OrderNumber"
        GridViewTextBoxColumn17.HeaderText = "Order Number"
        GridViewTextBoxColumn17.MinWidth = 100
        GridViewTextBoxColumn17.Name = "OrderNumber"
        GridViewTextBoxColumn17.Width = 100
        GridViewDateTimeColumn4.FieldName = "CreateDatetime"
        GridViewDateTimeColumn4.HeaderText = "Created Date"
        GridViewDateTimeColumn4.MaxWidth = 140
        GridViewDateTimeColumn4.MinWidth = 140
        GridViewDateTimeColumn4.Name = "CreateDatetime"
        GridViewDateTimeColumn4.Width = 140
        GridViewTextBoxColumn18.FieldName = "NeedByDate"
        GridViewTextBoxColumn18.HeaderText = "Need By"
        GridViewTextBoxColumn18.MaxWidth = 140
        GridViewTextBoxColumn18.MinWidth = 140
        GridViewTextBoxColumn18.Name = "NeedByDate"
        GridViewTextBoxColumn18.Width = 140
        GridViewTextBoxColumn19.FieldName = "OrderStatus"
        GridViewTextBoxColumn19.HeaderText = "Status"
        GridViewTextBoxColumn19.MinWidth = 80
        GridViewTextBoxColumn19.Name = "OrderStatus"
        GridViewTextBoxColumn19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn19.Width = 80
        GridViewTextBoxColumn20.FieldName = "Partner"
        GridViewTextBoxColumn20.HeaderText = "Partner"
        GridViewTextBoxColumn20.MinWidth = 100
        GridViewTextBoxColumn20.Name = "Partner"
        GridViewTextBoxColumn20.Width = 100
        GridViewTextBoxColumn21.FieldName = "RequestType"
        GridViewTextBoxColumn21.HeaderText = "Request Type"
        GridViewTextBoxColumn21.MinWidth = 100
        GridViewTextBoxColumn21.Name = "RequestType"
        GridViewTextBoxColumn21.Width = 100
        GridViewTextBoxColumn22.FieldName = "UserId"
        GridViewTextBoxColumn22.HeaderText = "User"
        GridViewTextBoxColumn22.MinWidth = 130
        GridViewTextBoxColumn22.Name = "UserId"
        GridViewTextBoxColumn22.Width = 130
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewDateTimeColumn4, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewTextBoxColumn21, GridViewTextBoxColumn22})
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxTitleSearchDocumentsGridView.Name = "uxTitleSearchDocumentsGridView"
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxTitleSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxTitleSearchDocumentsGridView.Size = New System.Drawing.Size(1258, 122)
        Me.uxTitleSearchDocumentsGridView.TabIndex = 30
        '
        'RadLabel2
        '
        Me.RadLabel2.AutoSize = False
        Me.RadLabel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(1258, 21)
        Me.RadLabel2.TabIndex = 29
        Me.RadLabel2.Text = "Title Searches"
        CType(Me.RadLabel2.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Title Searches"
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.RadLabel2.GetChildAt(0).GetChildAt(1), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'SplitPanel2
        '
        Me.SplitPanel2.Controls.Add(Me.uxLienSearchDocumentsGridView)
        Me.SplitPanel2.Controls.Add(Me.RadLabel3)
        Me.SplitPanel2.Location = New System.Drawing.Point(0, 147)
        Me.SplitPanel2.Name = "SplitPanel2"
        '
        '
        '
        Me.SplitPanel2.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel2.Size = New System.Drawing.Size(1258, 143)
        Me.SplitPanel2.TabIndex = 1
        Me.SplitPanel2.TabStop = False
        Me.SplitPanel2.Text = "SplitPanel2"
        '
        'uxLienSearchDocumentsGridView
        '
        Me.uxLienSearchDocumentsGridView.AutoSizeRows = True
        Me.uxLienSearchDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxLienSearchDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLienSearchDocumentsGridView.Location = New System.Drawing.Point(0, 21)
        '
        'uxLienSearchDocumentsGridView.MasterTemplate
        '
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn23.FieldName = "OrderID"
        GridViewTextBoxColumn23.HeaderText = "Order ID"
        GridViewTextBoxColumn23.MinWidth = 100
        GridViewTextBoxColumn23.Name = "OrderID"
        GridViewTextBoxColumn23.Width = 100
        GridViewTextBoxColumn24.FieldName = "PartnerInvoiceNumber"
        GridViewTextBoxColumn24.HeaderText = "Invoice Number"
        GridViewTextBoxColumn24.IsVisible = False
        GridViewTextBoxColumn24.MinWidth = 120
        GridViewTextBoxColumn24.Name = "PartnerInvoiceNumber"
        GridViewTextBoxColumn24.Width = 120
        GridViewTextBoxColumn25.FieldName = "PartnerOrderID"
        GridViewTextBoxColumn25.HeaderText = "PropLogix Order Number"
        GridViewTextBoxColumn25.IsVisible = False
        GridViewTextBoxColumn25.MinWidth = 170
        GridViewTextBoxColumn25.Name = "PartnerOrderId"
        GridViewTextBoxColumn25.Width = 170
        GridViewDateTimeColumn5.FieldName = "CreateDatetime"
        GridViewDateTimeColumn5.HeaderText = "Created Date"
        GridViewDateTimeColumn5.MaxWidth = 140
        GridViewDateTimeColumn5.MinWidth = 140
        GridViewDateTimeColumn5.Name = "CreateDatetime"
        GridViewDateTimeColumn5.Width = 140
        GridViewDateTimeColumn6.FieldName = "NeedByDate"
        GridViewDateTimeColumn6.HeaderText = "Need By"
        GridViewDateTimeColumn6.MaxWidth = 140
        GridViewDateTimeColumn6.MinWidth = 140
        GridViewDateTimeColumn6.Name = "NeedByDate"
        GridViewDateTimeColumn6.Width = 140
        GridViewTextBoxColumn26.FieldName = "Partner"
        GridViewTextBoxColumn26.HeaderText = "Partner"
        GridViewTextBoxColumn26.MinWidth = 100
        GridViewTextBoxColumn26.Name = "Partner"
        GridViewTextBoxColumn26.Width = 100
        GridViewTextBoxColumn27.FieldName = "OrderStatus"
        GridViewTextBoxColumn27.HeaderText = "Status"
        GridViewTextBoxColumn27.MinWidth = 80
        GridViewTextBoxColumn27.Name = "OrderStatus"
        GridViewTextBoxColumn27.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn27.Width = 80
        GridViewTextBoxColumn28.FieldName = "DocumentType"
        GridViewTextBoxColumn28.HeaderText = "Document Type"
        GridViewTextBoxColumn28.MinWidth = 130
        GridViewTextBoxColumn28.Name = "DocumentType"
        GridViewTextBoxColumn28.Width = 130
        GridViewTextBoxColumn28.WrapText = True
        GridViewTextBoxColumn29.FieldName = "UserId"
        GridViewTextBoxColumn29.HeaderText = "User"
        GridViewTextBoxColumn29.MinWidth = 130
        GridViewTextBoxColumn29.Name = "UserId"
        GridViewTextBoxColumn29.Width = 130
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.Image = My.Resources.Resources.ViewDocument
        GridViewCommandColumn7.ImageLayout = System.Windows.Forms.ImageLayout.Center
        GridViewCommandColumn7.MaxWidth = 24
        GridViewCommandColumn7.MinWidth = 24
        GridViewCommandColumn7.Name = "View"
        GridViewCommandColumn7.Width = 24
        Me.uxLienSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn25, GridViewDateTimeColumn5, GridViewDateTimeColumn6, GridViewTextBoxColumn26, GridViewTextBoxColumn27, GridViewTextBoxColumn28, GridViewTextBoxColumn29, GridViewCommandColumn7})
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxLienSearchDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.uxLienSearchDocumentsGridView.Name = "uxLienSearchDocumentsGridView"
        Me.uxLienSearchDocumentsGridView.ReadOnly = True
        Me.uxLienSearchDocumentsGridView.ShowGroupPanel = False
        Me.uxLienSearchDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxLienSearchDocumentsGridView.Size = New System.Drawing.Size(1258, 122)
        Me.uxLienSearchDocumentsGridView.TabIndex = 30
        '
        'RadLabel3
        '
        Me.RadLabel3.AutoSize = False
        Me.RadLabel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel3.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(1258, 21)
        Me.RadLabel3.TabIndex = 29
        Me.RadLabel3.Text = "Lien Searches"
        CType(Me.RadLabel3.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Lien Searches"
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.RadLabel3.GetChildAt(0).GetChildAt(1), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'SplitPanel3
        '
        Me.SplitPanel3.Controls.Add(Me.uxSurveyDocumentsGridView)
        Me.SplitPanel3.Controls.Add(Me.RadLabel4)
        Me.SplitPanel3.Location = New System.Drawing.Point(0, 294)
        Me.SplitPanel3.Name = "SplitPanel3"
        '
        '
        '
        Me.SplitPanel3.RootElement.MinSize = New System.Drawing.Size(0, 0)
        Me.SplitPanel3.Size = New System.Drawing.Size(1258, 142)
        Me.SplitPanel3.TabIndex = 2
        Me.SplitPanel3.TabStop = False
        Me.SplitPanel3.Text = "SplitPanel3"
        '
        'uxSurveyDocumentsGridView
        '
        Me.uxSurveyDocumentsGridView.AutoSizeRows = True
        Me.uxSurveyDocumentsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxSurveyDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxSurveyDocumentsGridView.Location = New System.Drawing.Point(0, 21)
        '
        'uxSurveyDocumentsGridView.MasterTemplate
        '
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AllowEditRow = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn30.FieldName = "OrderID"
        GridViewTextBoxColumn30.HeaderText = "Order ID"
        GridViewTextBoxColumn30.MinWidth = 100
        GridViewTextBoxColumn30.Name = "OrderID"
        GridViewTextBoxColumn30.Width = 100
        GridViewDateTimeColumn7.FieldName = "CreateDatetime"
        GridViewDateTimeColumn7.HeaderText = "Created Date"
        GridViewDateTimeColumn7.MaxWidth = 140
        GridViewDateTimeColumn7.MinWidth = 140
        GridViewDateTimeColumn7.Name = "CreateDatetime"
        GridViewDateTimeColumn7.Width = 140
        GridViewDateTimeColumn8.FieldName = "NeedByDate"
        GridViewDateTimeColumn8.HeaderText = "Need By"
        GridViewDateTimeColumn8.MaxWidth = 140
        GridViewDateTimeColumn8.MinWidth = 140
        GridViewDateTimeColumn8.Name = "NeedByDate"
        GridViewDateTimeColumn8.Width = 140
        GridViewTextBoxColumn31.FieldName = "OrderStatus"
        GridViewTextBoxColumn31.HeaderText = "Status"
        GridViewTextBoxColumn31.MinWidth = 100
        GridViewTextBoxColumn31.Name = "OrderStatus"
        GridViewTextBoxColumn31.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn31.Width = 100
        GridViewTextBoxColumn32.FieldName = "Partner"
        GridViewTextBoxColumn32.HeaderText = "Partner"
        GridViewTextBoxColumn32.MinWidth = 100
        GridViewTextBoxColumn32.Name = "Partner"
        GridViewTextBoxColumn32.Width = 100
        GridViewTextBoxColumn33.FieldName = "UserId"
        GridViewTextBoxColumn33.HeaderText = "User"
        GridViewTextBoxColumn33.MinWidth = 130
        GridViewTextBoxColumn33.Name = "UserId"
        GridViewTextBoxColumn33.Width = 130
        Me.uxSurveyDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn30, GridViewDateTimeColumn7, GridViewDateTimeColumn8, GridViewTextBoxColumn31, GridViewTextBoxColumn32, GridViewTextBoxColumn33})
        Me.uxSurveyDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxSurveyDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.uxSurveyDocumentsGridView.Name = "uxSurveyDocumentsGridView"
        Me.uxSurveyDocumentsGridView.ReadOnly = True
        Me.uxSurveyDocumentsGridView.ShowGroupPanel = False
        Me.uxSurveyDocumentsGridView.ShowGroupPanelScrollbars = False
        Me.uxSurveyDocumentsGridView.Size = New System.Drawing.Size(1258, 121)
        Me.uxSurveyDocumentsGridView.TabIndex = 49
        '
        'RadLabel4
        '
        Me.RadLabel4.AutoSize = False
        Me.RadLabel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel4.Location = New System.Drawing.Point(0, 0)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(0)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(1258, 21)
        Me.RadLabel4.TabIndex = 29
        Me.RadLabel4.Text = "Surveys"
        CType(Me.RadLabel4.GetChildAt(0), Telerik.WinControls.UI.RadLabelElement).Text = "Surveys"
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).FitToSizeMode = Telerik.WinControls.RadFitToSizeMode.FitToParentBounds
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).ForeColor = System.Drawing.Color.FromArgb(CType(CType(101, Byte), Integer), CType(CType(147, Byte), Integer), CType(CType(207, Byte), Integer))
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(1), Telerik.WinControls.VisualElement).SmoothingMode = System.Drawing.Drawing2D.SmoothingMode.Default
        CType(Me.RadLabel4.GetChildAt(0).GetChildAt(1), Telerik.WinControls.RadElement).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxNotificationsPageViewPage
        '
        Me.uxNotificationsPageViewPage.Controls.Add(Me.rcFileNotifications)
        Me.uxNotificationsPageViewPage.ItemSize = New System.Drawing.SizeF(202.0!, 31.0!)
        Me.uxNotificationsPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxNotificationsPageViewPage.Name = "uxNotificationsPageViewPage"
        Me.uxNotificationsPageViewPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxNotificationsPageViewPage.Tag = "False"
        Me.uxNotificationsPageViewPage.Text = "Notifications"
        '
        'rcFileNotifications
        '
        Me.rcFileNotifications.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rcFileNotifications.Location = New System.Drawing.Point(0, 0)
        Me.rcFileNotifications.Name = "rcFileNotifications"
        Me.rcFileNotifications.Size = New System.Drawing.Size(1258, 436)
        Me.rcFileNotifications.TabIndex = 0
        Me.rcFileNotifications.Text = "RadChat1"
        Me.rcFileNotifications.TimeSeparatorInterval = System.TimeSpan.Parse("1.00:00:00")
        CType(Me.rcFileNotifications.GetChildAt(0).GetChildAt(0).GetChildAt(4), Telerik.WinControls.UI.ChatInputTextBoxElement).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxNotesPage
        '
        Me.uxNotesPage.Controls.Add(Me.uxNotesGrid)
        Me.uxNotesPage.Controls.Add(Me.txtNotes)
        Me.uxNotesPage.Controls.Add(Me.FileNotes)
        Me.uxNotesPage.ItemSize = New System.Drawing.SizeF(162.0!, 31.0!)
        Me.uxNotesPage.Location = New System.Drawing.Point(10, 40)
        Me.uxNotesPage.Name = "uxNotesPage"
        Me.uxNotesPage.Size = New System.Drawing.Size(1258, 436)
        Me.uxNotesPage.Text = "Notes"
        '
        'uxNotesGrid
        '
        Me.uxNotesGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.uxNotesGrid.Location = New System.Drawing.Point(3, 3)
        '
        'uxNotesGrid.MasterTemplate
        '
        Me.uxNotesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxNotesGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxNotesGrid.MasterTemplate.AllowEditRow = False
        Me.uxNotesGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn34.FieldName = "CreateDate"
        GridViewTextBoxColumn34.HeaderText = "Created Date"
        GridViewTextBoxColumn34.Name = "CreateDate"
        GridViewTextBoxColumn34.Width = 215
        GridViewTextBoxColumn35.FieldName = "CreatedBy"
        GridViewTextBoxColumn35.HeaderText = "Created By"
        GridViewTextBoxColumn35.Name = "CreatedBy"
        GridViewTextBoxColumn35.Width = 264
        GridViewTextBoxColumn36.FieldName = "NOTEDESC"
        GridViewTextBoxColumn36.HeaderText = "Description"
        GridViewTextBoxColumn36.Name = "Description"
        GridViewTextBoxColumn36.Width = 753
        Me.uxNotesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn34, GridViewTextBoxColumn35, GridViewTextBoxColumn36})
        Me.uxNotesGrid.MasterTemplate.EnableGrouping = False
        Me.uxNotesGrid.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.uxNotesGrid.Name = "uxNotesGrid"
        Me.uxNotesGrid.Size = New System.Drawing.Size(1251, 220)
        Me.uxNotesGrid.TabIndex = 0
        '
        'txtNotes
        '
        Me.txtNotes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNotes.EditMode = CType(3, TXTextControl.EditMode)
        Me.txtNotes.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.txtNotes.Location = New System.Drawing.Point(0, 229)
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Size = New System.Drawing.Size(1253, 195)
        Me.txtNotes.TabIndex = 1
        Me.txtNotes.UserNames = Nothing
        Me.txtNotes.ViewMode = CType(512, TXTextControl.ViewMode)
        '
        'FileNotes
        '
        Me.FileNotes.Location = New System.Drawing.Point(184, -51)
        Me.FileNotes.Name = "FileNotes"
        Me.FileNotes.Size = New System.Drawing.Size(735, 616)
        Me.FileNotes.Text = "Notes"
        '
        'uxGatewayCommandBar
        '
        Me.uxGatewayCommandBar.Dock = System.Windows.Forms.DockStyle.Top
        Me.uxGatewayCommandBar.Location = New System.Drawing.Point(0, 0)
        Me.uxGatewayCommandBar.Name = "uxGatewayCommandBar"
        Me.uxGatewayCommandBar.Rows.AddRange(New Telerik.WinControls.UI.CommandBarRowElement() {Me.CommandBarRowElement3, Me.CommandBarRowElement4})
        Me.uxGatewayCommandBar.Size = New System.Drawing.Size(1279, 86)
        Me.uxGatewayCommandBar.TabIndex = 2
        '
        'CommandBarRowElement3
        '
        Me.CommandBarRowElement3.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement3.Name = "CommandBarRowElement3"
        Me.CommandBarRowElement3.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement3})
        '
        'CommandBarStripElement3
        '
        Me.CommandBarStripElement3.ClipText = False
        Me.CommandBarStripElement3.DisplayName = "CommandBarStripElement3"
        Me.CommandBarStripElement3.DrawText = False
        Me.CommandBarStripElement3.Grip.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.CommandBarStripElement3.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxGatewayButton, Me.CommandBarSeparator15, Me.uxTitleSearchButton, Me.CommandBarSeparator16, Me.uxCplJacketsButton, Me.CommandBarSeparator17, Me.uxLienSearchButton, Me.CommandBarSeparator18, Me.uxSurveyButton, Me.CommandBarSeparator19, Me.uxErecordingButton, Me.CommandBarSeparator20, Me.uxDoxPassportButton, Me.CommandBarSeparator21, Me.uxOrderExpressButton, Me.CommandBarSeparator22, Me.uxNotaryLoopButton, Me.CommandBarSeparator23, Me.uxPaymentTrackingButton, Me.CommandBarSeparator24, Me.uxTitleCurativeButton, Me.CommandBarSeparator25, Me.uxFedExButton, Me.CommandBarSeparator26, Me.uxSpeedTextButton, Me.CommandBarSeparator27, Me.uxPreDocsButton, Me.CommandBarSeparator28, Me.uxNextDealButton, Me.CommandBarSeparator29, Me.uxTaxCertificateButton, Me.CommandBarSeparator31, Me.uxHoaButton, Me.CommandBarSeparator30, Me.uxErnst, Me.CommandBarSeparator32, Me.uxNexsys, Me.CommandBarSeparator33, Me.uxDocuSign})
        Me.CommandBarStripElement3.Name = "CommandBarStripElement3"
        Me.CommandBarStripElement3.OverflowButton.Visibility = Telerik.WinControls.ElementVisibility.Visible
        CType(Me.CommandBarStripElement3.GetChildAt(0), Telerik.WinControls.UI.RadCommandBarGrip).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.CommandBarStripElement3.GetChildAt(2), Telerik.WinControls.UI.RadCommandBarOverflowButton).Visibility = Telerik.WinControls.ElementVisibility.Visible
        '
        'uxGatewayButton
        '
        Me.uxGatewayButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxGatewayButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxGatewayButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxGatewayButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxGatewayButton.DisplayName = "CommandBarButton1"
        Me.uxGatewayButton.DrawText = True
        Me.uxGatewayButton.Image = My.Resources.Resources.gateway
        Me.uxGatewayButton.Name = "uxGatewayButton"
        Me.uxGatewayButton.Text = "Gateway"
        Me.uxGatewayButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxGatewayButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator15
        '
        Me.CommandBarSeparator15.DisplayName = "CommandBarSeparator15"
        Me.CommandBarSeparator15.Name = "CommandBarSeparator15"
        Me.CommandBarSeparator15.VisibleInOverflowMenu = False
        '
        'uxTitleSearchButton
        '
        Me.uxTitleSearchButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxTitleSearchButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxTitleSearchButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxTitleSearchButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxTitleSearchButton.DisplayName = "CommandBarButton2"
        Me.uxTitleSearchButton.DrawText = True
        Me.uxTitleSearchButton.Image = My.Resources.Resources.title_search
        Me.uxTitleSearchButton.Name = "uxTitleSearchButton"
        Me.uxTitleSearchButton.Text = "Title Search"
        Me.uxTitleSearchButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxTitleSearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator16
        '
        Me.CommandBarSeparator16.DisplayName = "CommandBarSeparator16"
        Me.CommandBarSeparator16.Name = "CommandBarSeparator16"
        Me.CommandBarSeparator16.VisibleInOverflowMenu = False
        '
        'uxCplJacketsButton
        '
        Me.uxCplJacketsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxCplJacketsButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxCplJacketsButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxCplJacketsButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxCplJacketsButton.DisplayName = "CommandBarButton3"
        Me.uxCplJacketsButton.DrawText = True
        Me.uxCplJacketsButton.Image = My.Resources.Resources.cpl_jackets
        Me.uxCplJacketsButton.Name = "uxCplJacketsButton"
        Me.uxCplJacketsButton.Text = "CPL / Jackets"
        Me.uxCplJacketsButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxCplJacketsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator17
        '
        Me.CommandBarSeparator17.DisplayName = "CommandBarSeparator17"
        Me.CommandBarSeparator17.Name = "CommandBarSeparator17"
        Me.CommandBarSeparator17.VisibleInOverflowMenu = False
        '
        'uxLienSearchButton
        '
        Me.uxLienSearchButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxLienSearchButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxLienSearchButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxLienSearchButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxLienSearchButton.DisplayName = "CommandBarButton4"
        Me.uxLienSearchButton.DrawText = True
        Me.uxLienSearchButton.Image = My.Resources.Resources.lien_search
        Me.uxLienSearchButton.Name = "uxLienSearchButton"
        Me.uxLienSearchButton.Text = "Lien Search"
        Me.uxLienSearchButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxLienSearchButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator18
        '
        Me.CommandBarSeparator18.DisplayName = "CommandBarSeparator18"
        Me.CommandBarSeparator18.Name = "CommandBarSeparator18"
        Me.CommandBarSeparator18.VisibleInOverflowMenu = False
        '
        'uxSurveyButton
        '
        Me.uxSurveyButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxSurveyButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxSurveyButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxSurveyButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxSurveyButton.DisplayName = "CommandBarButton5"
        Me.uxSurveyButton.DrawText = True
        Me.uxSurveyButton.Image = My.Resources.Resources.survey
        Me.uxSurveyButton.Name = "uxSurveyButton"
        Me.uxSurveyButton.Text = "Survey"
        Me.uxSurveyButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxSurveyButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator19
        '
        Me.CommandBarSeparator19.DisplayName = "CommandBarSeparator19"
        Me.CommandBarSeparator19.Name = "CommandBarSeparator19"
        Me.CommandBarSeparator19.VisibleInOverflowMenu = False
        '
        'uxErecordingButton
        '
        Me.uxErecordingButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxErecordingButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxErecordingButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxErecordingButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxErecordingButton.DisplayName = "CommandBarButton6"
        Me.uxErecordingButton.DrawText = True
        Me.uxErecordingButton.Image = My.Resources.Resources.e_recording
        Me.uxErecordingButton.Name = "uxErecordingButton"
        Me.uxErecordingButton.Text = "eRecording"
        Me.uxErecordingButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxErecordingButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator20
        '
        Me.CommandBarSeparator20.DisplayName = "CommandBarSeparator20"
        Me.CommandBarSeparator20.Name = "CommandBarSeparator20"
        Me.CommandBarSeparator20.VisibleInOverflowMenu = False
        '
        'uxDoxPassportButton
        '
        Me.uxDoxPassportButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxDoxPassportButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxDoxPassportButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxDoxPassportButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxDoxPassportButton.DisplayName = "CommandBarButton7"
        Me.uxDoxPassportButton.DrawText = True
        Me.uxDoxPassportButton.Image = My.Resources.Resources.informant
        Me.uxDoxPassportButton.Name = "uxDoxPassportButton"
        Me.uxDoxPassportButton.Text = "DoxPassport"
        Me.uxDoxPassportButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxDoxPassportButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator21
        '
        Me.CommandBarSeparator21.DisplayName = "CommandBarSeparator21"
        Me.CommandBarSeparator21.Name = "CommandBarSeparator21"
        Me.CommandBarSeparator21.VisibleInOverflowMenu = False
        '
        'uxOrderExpressButton
        '
        Me.uxOrderExpressButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxOrderExpressButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxOrderExpressButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxOrderExpressButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxOrderExpressButton.DisplayName = "CommandBarButton8"
        Me.uxOrderExpressButton.DrawText = True
        Me.uxOrderExpressButton.Image = My.Resources.Resources.order_express
        Me.uxOrderExpressButton.Name = "uxOrderExpressButton"
        Me.uxOrderExpressButton.Text = "Order Express"
        Me.uxOrderExpressButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxOrderExpressButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator22
        '
        Me.CommandBarSeparator22.DisplayName = "CommandBarSeparator22"
        Me.CommandBarSeparator22.Name = "CommandBarSeparator22"
        Me.CommandBarSeparator22.VisibleInOverflowMenu = False
        '
        'uxNotaryLoopButton
        '
        Me.uxNotaryLoopButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxNotaryLoopButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxNotaryLoopButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxNotaryLoopButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxNotaryLoopButton.DisplayName = "CommandBarButton9"
        Me.uxNotaryLoopButton.DrawText = True
        Me.uxNotaryLoopButton.Image = My.Resources.Resources.notary_loop
        Me.uxNotaryLoopButton.Name = "uxNotaryLoopButton"
        Me.uxNotaryLoopButton.Text = "Notary Loop"
        Me.uxNotaryLoopButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxNotaryLoopButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator23
        '
        Me.CommandBarSeparator23.DisplayName = "CommandBarSeparator23"
        Me.CommandBarSeparator23.Name = "CommandBarSeparator23"
        Me.CommandBarSeparator23.VisibleInOverflowMenu = False
        '
        'uxPaymentTrackingButton
        '
        Me.uxPaymentTrackingButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxPaymentTrackingButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxPaymentTrackingButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxPaymentTrackingButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxPaymentTrackingButton.DisplayName = "CommandBarButton10"
        Me.uxPaymentTrackingButton.DrawText = True
        Me.uxPaymentTrackingButton.Image = My.Resources.Resources.payoff
        Me.uxPaymentTrackingButton.Name = "uxPaymentTrackingButton"
        Me.uxPaymentTrackingButton.Text = "Payoff"
        Me.uxPaymentTrackingButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxPaymentTrackingButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator24
        '
        Me.CommandBarSeparator24.DisplayName = "CommandBarSeparator24"
        Me.CommandBarSeparator24.Name = "CommandBarSeparator24"
        Me.CommandBarSeparator24.VisibleInOverflowMenu = False
        '
        'uxTitleCurativeButton
        '
        Me.uxTitleCurativeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxTitleCurativeButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxTitleCurativeButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxTitleCurativeButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxTitleCurativeButton.DisplayName = "CommandBarButton11"
        Me.uxTitleCurativeButton.DrawText = True
        Me.uxTitleCurativeButton.Image = My.Resources.Resources.title_curative
        Me.uxTitleCurativeButton.Name = "uxTitleCurativeButton"
        Me.uxTitleCurativeButton.Text = "Title Curative"
        Me.uxTitleCurativeButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxTitleCurativeButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator25
        '
        Me.CommandBarSeparator25.DisplayName = "CommandBarSeparator25"
        Me.CommandBarSeparator25.Name = "CommandBarSeparator25"
        Me.CommandBarSeparator25.VisibleInOverflowMenu = False
        '
        'uxFedExButton
        '
        Me.uxFedExButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxFedExButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxFedExButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxFedExButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxFedExButton.DisplayName = "CommandBarButton12"
        Me.uxFedExButton.DrawText = True
        Me.uxFedExButton.Image = My.Resources.Resources.shipping_labels_32x32
        Me.uxFedExButton.Name = "uxFedExButton"
        Me.uxFedExButton.Text = "Shipping Labels"
        Me.uxFedExButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxFedExButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator26
        '
        Me.CommandBarSeparator26.DisplayName = "CommandBarSeparator26"
        Me.CommandBarSeparator26.Name = "CommandBarSeparator26"
        Me.CommandBarSeparator26.VisibleInOverflowMenu = False
        '
        'uxSpeedTextButton
        '
        Me.uxSpeedTextButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxSpeedTextButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxSpeedTextButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxSpeedTextButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxSpeedTextButton.DisplayName = "CommandBarButton13"
        Me.uxSpeedTextButton.DrawText = True
        Me.uxSpeedTextButton.Image = My.Resources.Resources.speed_text
        Me.uxSpeedTextButton.Name = "uxSpeedTextButton"
        Me.uxSpeedTextButton.Text = "SpeedText"
        Me.uxSpeedTextButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxSpeedTextButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator27
        '
        Me.CommandBarSeparator27.DisplayName = "CommandBarSeparator27"
        Me.CommandBarSeparator27.Name = "CommandBarSeparator27"
        Me.CommandBarSeparator27.VisibleInOverflowMenu = False
        '
        'uxPreDocsButton
        '
        Me.uxPreDocsButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxPreDocsButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxPreDocsButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxPreDocsButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxPreDocsButton.DisplayName = "CommandBarButton14"
        Me.uxPreDocsButton.DrawText = True
        Me.uxPreDocsButton.Image = My.Resources.Resources.preDOCS_FINAL_OL
        Me.uxPreDocsButton.Name = "uxPreDocsButton"
        Me.uxPreDocsButton.Text = "PreDocs"
        Me.uxPreDocsButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxPreDocsButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator28
        '
        Me.CommandBarSeparator28.DisplayName = "CommandBarSeparator28"
        Me.CommandBarSeparator28.Name = "CommandBarSeparator28"
        Me.CommandBarSeparator28.VisibleInOverflowMenu = False
        '
        'uxNextDealButton
        '
        Me.uxNextDealButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxNextDealButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxNextDealButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxNextDealButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxNextDealButton.DisplayName = "CommandBarButton15"
        Me.uxNextDealButton.DrawText = True
        Me.uxNextDealButton.Image = My.Resources.Resources.NextDeal_Logo_New
        Me.uxNextDealButton.Name = "uxNextDealButton"
        Me.uxNextDealButton.Text = "NextDeal"
        Me.uxNextDealButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxNextDealButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator29
        '
        Me.CommandBarSeparator29.DisplayName = "CommandBarSeparator29"
        Me.CommandBarSeparator29.Name = "CommandBarSeparator29"
        Me.CommandBarSeparator29.VisibleInOverflowMenu = False
        '
        'uxTaxCertificateButton
        '
        Me.uxTaxCertificateButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxTaxCertificateButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxTaxCertificateButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxTaxCertificateButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxTaxCertificateButton.DisplayName = "CommandBarButton17"
        Me.uxTaxCertificateButton.DrawText = True
        Me.uxTaxCertificateButton.Image = My.Resources.Resources.tax_cert
        Me.uxTaxCertificateButton.Name = "uxTaxCertificateButton"
        Me.uxTaxCertificateButton.Text = "Tax Cert."
        Me.uxTaxCertificateButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxTaxCertificateButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator31
        '
        Me.CommandBarSeparator31.DisplayName = "CommandBarSeparator31"
        Me.CommandBarSeparator31.Name = "CommandBarSeparator31"
        Me.CommandBarSeparator31.VisibleInOverflowMenu = False
        '
        'uxHoaButton
        '
        Me.uxHoaButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxHoaButton.BackColor2 = System.Drawing.Color.Transparent
        Me.uxHoaButton.BackColor3 = System.Drawing.Color.Transparent
        Me.uxHoaButton.BackColor4 = System.Drawing.Color.Transparent
        Me.uxHoaButton.DisplayName = "CommandBarButton1"
        Me.uxHoaButton.DrawText = True
        Me.uxHoaButton.Image = My.Resources.Resources.hoa_id
        Me.uxHoaButton.Name = "uxHoaButton"
        Me.uxHoaButton.Text = "HOA ID"
        Me.uxHoaButton.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxHoaButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CommandBarSeparator30
        '
        Me.CommandBarSeparator30.DisplayName = "CommandBarSeparator30"
        Me.CommandBarSeparator30.Name = "CommandBarSeparator30"
        Me.CommandBarSeparator30.VisibleInOverflowMenu = False
        '
        'uxErnst
        '
        Me.uxErnst.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxErnst.BackColor2 = System.Drawing.Color.Transparent
        Me.uxErnst.BackColor3 = System.Drawing.Color.Transparent
        Me.uxErnst.BackColor4 = System.Drawing.Color.Transparent
        Me.uxErnst.DisplayName = "CommandBarButton1"
        Me.uxErnst.DrawText = True
        Me.uxErnst.Font = New System.Drawing.Font("Segoe UI", 8.25!)
        Me.uxErnst.Image = My.Resources.Resources.Ernst
        Me.uxErnst.Name = "uxErnst"
        Me.uxErnst.Text = "Ernst"
        Me.uxErnst.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxErnst.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxErnst.ToolTipText = "Ernst"
        '
        'CommandBarSeparator32
        '
        Me.CommandBarSeparator32.DisplayName = "CommandBarSeparator32"
        Me.CommandBarSeparator32.Name = "CommandBarSeparator32"
        Me.CommandBarSeparator32.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.CommandBarSeparator32.VisibleInOverflowMenu = False
        Me.CommandBarSeparator32.VisibleInStrip = False
        '
        'uxNexsys
        '
        Me.uxNexsys.AutoSize = True
        Me.uxNexsys.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxNexsys.BackColor2 = System.Drawing.Color.Transparent
        Me.uxNexsys.BackColor3 = System.Drawing.Color.Transparent
        Me.uxNexsys.BackColor4 = System.Drawing.Color.Transparent
        Me.uxNexsys.DisplayName = "Nexsys"
        Me.uxNexsys.DrawText = True
        Me.uxNexsys.Image = My.Resources.Resources.Nexsys_Logo
        Me.uxNexsys.Name = "uxNexsys"
        Me.uxNexsys.Text = "Nexsys"
        Me.uxNexsys.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxNexsys.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxNexsys.ToolTipText = "Nexsys"
        Me.uxNexsys.Visibility = Telerik.WinControls.ElementVisibility.Hidden
        Me.uxNexsys.VisibleInOverflowMenu = False
        Me.uxNexsys.VisibleInStrip = False
        '
        'CommandBarSeparator33
        '
        Me.CommandBarSeparator33.DisplayName = "CommandBarSeparator33"
        Me.CommandBarSeparator33.Name = "CommandBarSeparator33"
        Me.CommandBarSeparator33.VisibleInOverflowMenu = False
        '
        'uxDocuSign
        '
        Me.uxDocuSign.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxDocuSign.BackColor2 = System.Drawing.Color.Transparent
        Me.uxDocuSign.BackColor3 = System.Drawing.Color.Transparent
        Me.uxDocuSign.BackColor4 = System.Drawing.Color.Transparent
        Me.uxDocuSign.DisplayName = "CommandBarButton1"
        Me.uxDocuSign.Image = My.Resources.Resources.DocuSign_Sm
        Me.uxDocuSign.Name = "uxDocuSign"
        Me.uxDocuSign.Text = "DocuSign"
        Me.uxDocuSign.TextAlignment = System.Drawing.ContentAlignment.BottomCenter
        Me.uxDocuSign.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.uxDocuSign.ToolTipText = "DocuSign"
        '
        'CommandBarRowElement4
        '
        Me.CommandBarRowElement4.MinSize = New System.Drawing.Size(25, 25)
        Me.CommandBarRowElement4.Name = "CommandBarRowElement4"
        Me.CommandBarRowElement4.Strips.AddRange(New Telerik.WinControls.UI.CommandBarStripElement() {Me.CommandBarStripElement4})
        '
        'CommandBarStripElement4
        '
        Me.CommandBarStripElement4.DisplayName = "CommandBarStripElement4"
        Me.CommandBarStripElement4.Items.AddRange(New Telerik.WinControls.UI.RadCommandBarBaseItem() {Me.uxResendEmail, Me.uxAddNote})
        Me.CommandBarStripElement4.Name = "CommandBarStripElement4"
        '
        'uxResendEmail
        '
        Me.uxResendEmail.DisplayName = "CommandBarButton1"
        Me.uxResendEmail.DrawImage = False
        Me.uxResendEmail.DrawText = True
        Me.uxResendEmail.Image = CType(resources.GetObject("uxResendEmail.Image"), System.Drawing.Image)
        Me.uxResendEmail.Name = "uxResendEmail"
        Me.uxResendEmail.Text = "Re-Send Initial Email"
        '
        'uxAddNote
        '
        Me.uxAddNote.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.uxAddNote.DisplayName = "CommandBarButton1"
        Me.uxAddNote.DrawImage = False
        Me.uxAddNote.DrawText = True
        Me.uxAddNote.Image = CType(resources.GetObject("uxAddNote.Image"), System.Drawing.Image)
        Me.uxAddNote.Name = "uxAddNote"
        Me.uxAddNote.Text = "Add Note"
        '
        'FileNumberInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.uxMainFilePageView)
        Me.Controls.Add(Me.uxGatewayCommandBar)
        Me.Name = "FileNumberInfo"
        Me.Size = New System.Drawing.Size(1279, 573)
        CType(Me.uxMainFilePageView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxMainFilePageView.ResumeLayout(False)
        Me.uxFileInformationPageViewPage.ResumeLayout(False)
        CType(Me.RadLayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLayoutControl1.ResumeLayout(False)
        Me.RadScrollablePanel1.PanelContainer.ResumeLayout(False)
        Me.RadScrollablePanel1.PanelContainer.PerformLayout()
        CType(Me.RadScrollablePanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel1.ResumeLayout(False)
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel2.PanelContainer.ResumeLayout(False)
        CType(Me.RadScrollablePanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadScrollablePanel2.ResumeLayout(False)
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadLabel1.ResumeLayout(False)
        Me.RadLabel1.PerformLayout()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTrackCritPageViewPage.ResumeLayout(False)
        CType(Me.uxTrackingSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTrackingSplitContainer.ResumeLayout(False)
        CType(Me.uxTrackingSplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxTrackingSplitPanel.ResumeLayout(False)
        CType(Me.uxFileTrackingGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileTrackingGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTrackingFileLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequiredItemsSplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxRequiredItemsSplitPanel.ResumeLayout(False)
        CType(Me.uxFileRequiredItemsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileRequiredItemsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCriticalItemsFileLabel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsPageViewPage.ResumeLayout(False)
        CType(Me.uxDocumentsSplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsSplitContainer.ResumeLayout(False)
        CType(Me.uxDocumentsSplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsSplitPanel.ResumeLayout(False)
        Me.uxDocumentsSplitPanel.PerformLayout()
        CType(Me.uxDocsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocsCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailSplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxEmailSplitPanel.ResumeLayout(False)
        Me.uxEmailSplitPanel.PerformLayout()
        CType(Me.uxEmailsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxEmailsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadCommandBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxGatewayPageViewPage.ResumeLayout(False)
        CType(Me.uxGatewaySplitContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxGatewaySplitContainer.ResumeLayout(False)
        CType(Me.SplitPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel1.ResumeLayout(False)
        CType(Me.uxTitleSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTitleSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel2.ResumeLayout(False)
        CType(Me.uxLienSearchDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLienSearchDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel3.ResumeLayout(False)
        CType(Me.uxSurveyDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSurveyDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotificationsPageViewPage.ResumeLayout(False)
        CType(Me.rcFileNotifications, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxNotesPage.ResumeLayout(False)
        CType(Me.uxNotesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNotesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxGatewayCommandBar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
