Partial Class MainForm1
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified Using the Windows Form Designer.  
    'Do Not modify it Using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New ComponentModel.Container()
        Dim GridViewCheckBoxColumn13 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn43 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn44 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn1 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDateTimeColumn11 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn55 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn12 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn13 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn56 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor9 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition12 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn71 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn72 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn73 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn70 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn33 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(MainForm1))
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition26 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewRelation1 As Telerik.WinControls.UI.GridViewRelation = New Telerik.WinControls.UI.GridViewRelation()
        Dim GridViewCheckBoxColumn14 As Telerik.WinControls.UI.GridViewCheckBoxColumn = New Telerik.WinControls.UI.GridViewCheckBoxColumn()
        Dim GridViewTextBoxColumn59 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn60 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewComboBoxColumn5 As Telerik.WinControls.UI.GridViewComboBoxColumn = New Telerik.WinControls.UI.GridViewComboBoxColumn()
        Dim GridViewDateTimeColumn15 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn61 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn16 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewDateTimeColumn17 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn64 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim SortDescriptor7 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition27 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn65 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn79 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn80 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn78 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn82 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition28 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewRelation2 As Telerik.WinControls.UI.GridViewRelation = New Telerik.WinControls.UI.GridViewRelation()
        Dim GridViewTextBoxColumn69 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn53 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn54 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn68 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewSummaryItem9 As Telerik.WinControls.UI.GridViewSummaryItem = New Telerik.WinControls.UI.GridViewSummaryItem()
        Dim TableViewDefinition25 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.templateSupervisorAreas = New Telerik.WinControls.UI.GridViewTemplate()
        Me.uxSupervisorgrid = New Telerik.WinControls.UI.RadGridView()
        Me.GridViewTemplate1 = New Telerik.WinControls.UI.GridViewTemplate()
        Me.rgMyAssignFiles = New Telerik.WinControls.UI.RadGridView()
        Me.uxMyAssignedFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement8 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxMainSplitContainer = New Telerik.WinControls.UI.RadSplitContainer()
        Me.SplitPanel1 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxFilesWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxFileNumberGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxDaysFilter = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxRefresh = New Telerik.WinControls.UI.RadButton()
        Me.uxCriticalCheckbox = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumberTextBox = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFilesLabel = New Telerik.WinControls.UI.RadLabel()
        Me.btnExporttoExcel = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxFileNumberUserDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.SplitPanel2 = New Telerik.WinControls.UI.SplitPanel()
        Me.uxMainPageView = New Telerik.WinControls.UI.RadPageView()
        Me.uxAllTrackingPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxTrackingWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxTrackingGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxTrackingAllLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxAddTracking = New Telerik.WinControls.UI.RadButton()
        Me.uxTrackingSortDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTrackingUserDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTrackingStatusDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAllRequiredItemsPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxRequiredItemsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxCriticalItemsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxCriticalItemsAllLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAddCriticalItem = New Telerik.WinControls.UI.RadButton()
        Me.uxRequiredFilter = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCriticalItemsSortDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxCriticalItemsStatusDropdown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.rpvNotifications = New Telerik.WinControls.UI.RadPageViewPage()
        Me.rcNotifications = New Telerik.WinControls.UI.RadChat()
        Me.btnRefresh = New Telerik.WinControls.UI.RadButton()
        Me.lblCount = New Telerik.WinControls.UI.RadLabel()
        Me.rwbNotificationWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement4 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxNotificationHistory = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxNotificationRange = New Telerik.WinControls.UI.RadChat()
        Me.lblHIstoryCount = New Telerik.WinControls.UI.RadLabel()
        Me.RadWaitingBar1 = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement5 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnRefreshLastfiles = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNum4 = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxItemStatus = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxNotificationFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxNotificationTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxNotifictionRun = New Telerik.WinControls.UI.RadButton()
        Me.uxNotificationThruDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.BringDown = New Telerik.WinControls.UI.RadPageViewPage()
        Me.rgBringDowns = New Telerik.WinControls.UI.RadGridView()
        Me.bringdownWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement6 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.btnFileNumRefresh = New Telerik.WinControls.UI.RadButton()
        Me.txtFileNum = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadButton1 = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBringDownShowAll = New Telerik.WinControls.UI.RadButton()
        Me.uxBringDownFrom = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxBringDownSearch = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBringDownThru = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBringdownRefresh = New Telerik.WinControls.UI.RadButton()
        Me.uxAssignedTasks = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxMyAssignedFiles = New Telerik.WinControls.UI.RadGridView()
        Me.uxMyAssignedTasks = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnExport = New Telerik.WinControls.UI.RadButton()
        Me.uxAddTask = New Telerik.WinControls.UI.RadPopupEditor()
        Me.popUpAddTask = New Telerik.WinControls.UI.RadPopupContainer()
        Me.btnAddOtherTask = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFileNumOtherTask = New Telerik.WinControls.UI.RadTextBox()
        Me.txtTaskDescOthertask = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAssignedToOtherTask = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxONeedBy = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAllTasks = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxReassignFiles = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxMyCompletedFiles = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxTasksCreatedbyme = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxByFile = New Telerik.WinControls.UI.RadRadioButton()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.uxByTask = New Telerik.WinControls.UI.RadRadioButton()
        Me.btnRefreshMyAssignedTasks = New Telerik.WinControls.UI.RadButton()
        Me.uxSupervisorView = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxSupervisorWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement7 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnWorkflowAdmin = New Telerik.WinControls.UI.RadButton()
        Me.uxSVCompletedFiles = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxShowAssignedFiles = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxShowUnassignedFiles = New Telerik.WinControls.UI.RadRadioButton()
        Me.btnRefreshSupervisorView = New Telerik.WinControls.UI.RadButton()
        Me.uxPreviousFiles = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxTrackingAllTimer = New System.Windows.Forms.Timer(Me.components)
        Me.uxCriticalItemsAllTimer = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.uxBranches = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxCalendarButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.uxRefreshLastFiles = New Telerik.WinControls.UI.RadButton()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.btnShowSettings = New Telerik.WinControls.UI.RadButton()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUserStatusPanel = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadLabelElement2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator2 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxNotificationLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxSignalrConnected = New Telerik.WinControls.UI.RadLabelElement()
        Me.alertNotification = New Telerik.WinControls.UI.RadDesktopAlert(Me.components)
        Me.RadDateTimePicker2 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadDateTimePicker1 = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadMenuItem1 = New Telerik.WinControls.UI.RadMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.RadMenuItem2 = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuExit = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuoptions = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuRemittance = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuDownloaddocsfromCloud = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuImportFiles = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuMoveDocs = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuRONAck = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEscrowTrax = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuAddressBook = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuePay = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuReport = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuEscrowOffReport = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuCustTracker = New Telerik.WinControls.UI.RadMenuItem()
        Me.RadMenuItem3 = New Telerik.WinControls.UI.RadMenuItem()
        Me.TwainControl1 = New DTI.ImageMan.Twain.TwainControl()
        CType(Me.templateSupervisorAreas, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSupervisorgrid, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSupervisorgrid.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewTemplate1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMyAssignFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMyAssignFiles.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyAssignedFilesWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMainSplitContainer, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxMainSplitContainer.SuspendLayout()
        CType(Me.SplitPanel1, ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel1.SuspendLayout()
        CType(Me.uxFilesWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberGridView, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberGridView.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel11.SuspendLayout()
        CType(Me.uxDaysFilter, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefresh, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalCheckbox, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberTextBox, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFilesLabel, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxFilesLabel.SuspendLayout()
        CType(Me.btnExporttoExcel, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileTypes, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumberUserDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitPanel2, ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel2.SuspendLayout()
        CType(Me.uxMainPageView, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxMainPageView.SuspendLayout()
        Me.uxAllTrackingPage.SuspendLayout()
        CType(Me.uxTrackingWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingGridView, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingGridView.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingAllLabel, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxTrackingAllLabel.SuspendLayout()
        CType(Me.uxAddTracking, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingSortDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingUserDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTrackingStatusDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAllRequiredItemsPage.SuspendLayout()
        CType(Me.uxRequiredItemsWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsGridView, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsGridView.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsAllLabel, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCriticalItemsAllLabel.SuspendLayout()
        CType(Me.RadLabel28, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddCriticalItem, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequiredFilter, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsSortDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCriticalItemsStatusDropdown, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, ComponentModel.ISupportInitialize).BeginInit()
        Me.rpvNotifications.SuspendLayout()
        CType(Me.rcNotifications, ComponentModel.ISupportInitialize).BeginInit()
        Me.rcNotifications.SuspendLayout()
        CType(Me.btnRefresh, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCount, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rwbNotificationWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotificationHistory.SuspendLayout()
        CType(Me.uxNotificationRange, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxNotificationRange.SuspendLayout()
        CType(Me.lblHIstoryCount, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadWaitingBar1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.btnRefreshLastfiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNum4, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxItemStatus, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotificationFromDate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotificationTypes, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotifictionRun, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNotificationThruDate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, ComponentModel.ISupportInitialize).BeginInit()
        Me.BringDown.SuspendLayout()
        CType(Me.rgBringDowns, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgBringDowns.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        Me.rgBringDowns.SuspendLayout()
        CType(Me.bringdownWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel17.SuspendLayout()
        CType(Me.btnFileNumRefresh, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNum, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadButton1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBringDownShowAll, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBringDownFrom, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBringDownSearch, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBringDownThru, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBringdownRefresh, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAssignedTasks.SuspendLayout()
        CType(Me.uxMyAssignedFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyAssignedFiles.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyAssignedTasks, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyAssignedTasks.MasterTemplate, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.btnExport, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAddTask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popUpAddTask, ComponentModel.ISupportInitialize).BeginInit()
        Me.popUpAddTask.PanelContainer.SuspendLayout()
        Me.popUpAddTask.SuspendLayout()
        CType(Me.btnAddOtherTask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFileNumOtherTask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaskDescOthertask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAssignedToOtherTask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxONeedBy, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAllTasks, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReassignFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMyCompletedFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTasksCreatedbyme, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxByFile, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxByTask, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefreshMyAssignedTasks, ComponentModel.ISupportInitialize).BeginInit()
        Me.uxSupervisorView.SuspendLayout()
        CType(Me.uxSupervisorWaitingBar, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.btnWorkflowAdmin, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSVCompletedFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShowAssignedFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShowUnassignedFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRefreshSupervisorView, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPreviousFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBranches, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel8.SuspendLayout()
        CType(Me.PictureBox1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadLabel9.SuspendLayout()
        CType(Me.uxCalendarButton, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshLastFiles, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, ComponentModel.ISupportInitialize).BeginInit()
        Me.RadStatusStrip1.SuspendLayout()
        CType(Me.btnShowSettings, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker2, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadDateTimePicker1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadMenu1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TwainControl1, ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'templateSupervisorAreas
        '
        Me.templateSupervisorAreas.AllowAddNewRow = False
        Me.templateSupervisorAreas.AllowDeleteRow = False
        GridViewCheckBoxColumn13.FieldName = "ignoreTask"
        GridViewCheckBoxColumn13.HeaderText = ""
        GridViewCheckBoxColumn13.Name = "ignoreTask"
        GridViewCheckBoxColumn13.ReadOnly = True
        GridViewTextBoxColumn43.FieldName = "AreaName"
        GridViewTextBoxColumn43.HeaderText = "Area"
        GridViewTextBoxColumn43.Name = "AreaName"
        GridViewTextBoxColumn43.ReadOnly = True
        GridViewTextBoxColumn43.Width = 200
        GridViewTextBoxColumn44.FieldName = "TaskName"
        GridViewTextBoxColumn44.HeaderText = "Task"
        GridViewTextBoxColumn44.Name = "TaskName"
        GridViewTextBoxColumn44.Width = 260
        GridViewComboBoxColumn1.FieldName = "AssignedUser"
        GridViewComboBoxColumn1.HeaderText = "Assigned To"
        GridViewComboBoxColumn1.Name = "AssignedUser"
        GridViewComboBoxColumn1.Width = 190
        GridViewDateTimeColumn11.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn11.FieldName = "startDate"
        GridViewDateTimeColumn11.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn11.HeaderText = "Start Date"
        GridViewDateTimeColumn11.Name = "startDate"
        GridViewDateTimeColumn11.Width = 130
        GridViewTextBoxColumn55.FieldName = "ccMasterID"
        GridViewTextBoxColumn55.HeaderText = "ccMasterID"
        GridViewTextBoxColumn55.IsVisible = False
        GridViewTextBoxColumn55.Name = "ccMasterID"
        GridViewDateTimeColumn12.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn12.FieldName = "needByDate"
        GridViewDateTimeColumn12.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn12.HeaderText = "Need By"
        GridViewDateTimeColumn12.Name = "needByDate"
        GridViewDateTimeColumn12.Width = 130
        GridViewDateTimeColumn13.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn13.FieldName = "completionDate"
        GridViewDateTimeColumn13.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn13.HeaderText = "Completed"
        GridViewDateTimeColumn13.Name = "completionDate"
        GridViewDateTimeColumn13.Width = 130
        GridViewTextBoxColumn56.FieldName = "AreaSortOrder"
        GridViewTextBoxColumn56.HeaderText = "AreaSortOrder"
        GridViewTextBoxColumn56.IsVisible = False
        GridViewTextBoxColumn56.Name = "AreaSortOrder"
        Me.templateSupervisorAreas.Columns.Add(GridViewCheckBoxColumn13)
        Me.templateSupervisorAreas.Columns.Add(GridViewTextBoxColumn43)
        Me.templateSupervisorAreas.Columns.Add(GridViewTextBoxColumn44)
        Me.templateSupervisorAreas.Columns.Add(GridViewComboBoxColumn1)
        Me.templateSupervisorAreas.Columns.Add(GridViewDateTimeColumn11)
        Me.templateSupervisorAreas.Columns.Add(GridViewTextBoxColumn55)
        Me.templateSupervisorAreas.Columns.Add(GridViewDateTimeColumn12)
        Me.templateSupervisorAreas.Columns.Add(GridViewDateTimeColumn13)
        Me.templateSupervisorAreas.Columns.Add(GridViewTextBoxColumn56)
        SortDescriptor9.PropertyName = "lkpAreaID"
        Me.templateSupervisorAreas.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor9})
        Me.templateSupervisorAreas.ViewDefinition = TableViewDefinition12
        '
        'uxSupervisorgrid
        '
        Me.uxSupervisorgrid.Dock = DockStyle.Fill
        Me.uxSupervisorgrid.GroupExpandAnimationType = Telerik.WinControls.UI.GridExpandAnimationType.Accordion
        Me.uxSupervisorgrid.Location = New Point(0, 63)
        '
        '
        '
        Me.uxSupervisorgrid.MasterTemplate.AllowAddNewRow = False
        Me.uxSupervisorgrid.MasterTemplate.AllowDeleteRow = False
        Me.uxSupervisorgrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn71.FieldName = "FileNo"
        GridViewTextBoxColumn71.HeaderText = "File Number"
        GridViewTextBoxColumn71.Name = "`"
        GridViewTextBoxColumn71.ReadOnly = True
        GridViewTextBoxColumn71.Width = 177
        GridViewTextBoxColumn72.FieldName = "propertyAddress"
        GridViewTextBoxColumn72.HeaderText = "Property Address"
        GridViewTextBoxColumn72.Multiline = True
        GridViewTextBoxColumn72.Name = "propertyAddress"
        GridViewTextBoxColumn72.ReadOnly = True
        GridViewTextBoxColumn72.Width = 428
        GridViewTextBoxColumn73.FieldName = "ClosingDate"
        GridViewTextBoxColumn73.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn73.HeaderText = "Closing Date"
        GridViewTextBoxColumn73.Name = "ClosingDate"
        GridViewTextBoxColumn73.ReadOnly = True
        GridViewTextBoxColumn73.Width = 129
        GridViewTextBoxColumn70.FieldName = "fileCreationDate"
        GridViewTextBoxColumn70.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn70.HeaderText = "Created On"
        GridViewTextBoxColumn70.Name = "fileCreationDate"
        GridViewTextBoxColumn70.Width = 114
        GridViewDateTimeColumn33.FieldName = "ccmasterid"
        GridViewDateTimeColumn33.HeaderText = "ccMasterID"
        GridViewDateTimeColumn33.IsVisible = False
        GridViewDateTimeColumn33.Name = "ccmasterid"
        GridViewDateTimeColumn33.ReadOnly = True
        GridViewDateTimeColumn33.Width = 47
        GridViewCommandColumn1.FieldName = "Assign"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Image = CType(resources.GetObject("GridViewCommandColumn1.Image"), Image)
        GridViewCommandColumn1.Name = "Assign"
        GridViewCommandColumn1.Width = 91
        GridViewCommandColumn2.FieldName = "Cancel"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.Image = My.Resources.Resources.Cancel_button
        GridViewCommandColumn2.Name = "Cancel"
        GridViewCommandColumn2.Width = 84
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn71)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn72)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn73)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewTextBoxColumn70)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewDateTimeColumn33)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewCommandColumn1)
        Me.uxSupervisorgrid.MasterTemplate.Columns.Add(GridViewCommandColumn2)
        Me.uxSupervisorgrid.MasterTemplate.EnableFiltering = True
        Me.uxSupervisorgrid.MasterTemplate.EnableGrouping = False
        Me.uxSupervisorgrid.MasterTemplate.ShowFilteringRow = False
        Me.uxSupervisorgrid.MasterTemplate.ShowHeaderCellButtons = True
        Me.uxSupervisorgrid.MasterTemplate.Templates.AddRange(New Telerik.WinControls.UI.GridViewTemplate() {Me.templateSupervisorAreas})
        Me.uxSupervisorgrid.MasterTemplate.ViewDefinition = TableViewDefinition26
        Me.uxSupervisorgrid.Name = "uxSupervisorgrid"
        GridViewRelation1.ChildColumnNames = CType(resources.GetObject("GridViewRelation1.ChildColumnNames"), Collections.Specialized.StringCollection)
        GridViewRelation1.ChildTemplate = Me.templateSupervisorAreas
        GridViewRelation1.ParentColumnNames = CType(resources.GetObject("GridViewRelation1.ParentColumnNames"), Collections.Specialized.StringCollection)
        GridViewRelation1.ParentTemplate = Me.uxSupervisorgrid.MasterTemplate
        GridViewRelation1.RelationName = "supCcMasterID"
        Me.uxSupervisorgrid.Relations.AddRange(New Telerik.WinControls.UI.GridViewRelation() {GridViewRelation1})
        Me.uxSupervisorgrid.ShowGroupPanel = False
        Me.uxSupervisorgrid.ShowHeaderCellButtons = True
        Me.uxSupervisorgrid.Size = New Size(1060, 531)
        Me.uxSupervisorgrid.TabIndex = 7
        '
        'GridViewTemplate1
        '
        Me.GridViewTemplate1.AllowAddNewRow = False
        Me.GridViewTemplate1.AllowDeleteRow = False
        GridViewCheckBoxColumn14.FieldName = "ignoreTask"
        GridViewCheckBoxColumn14.HeaderText = ""
        GridViewCheckBoxColumn14.Name = "ignoreTask"
        GridViewCheckBoxColumn14.ReadOnly = True
        GridViewTextBoxColumn59.FieldName = "AreaName"
        GridViewTextBoxColumn59.HeaderText = "Area"
        GridViewTextBoxColumn59.Name = "AreaName"
        GridViewTextBoxColumn59.ReadOnly = True
        GridViewTextBoxColumn59.Width = 200
        GridViewTextBoxColumn60.FieldName = "TaskName"
        GridViewTextBoxColumn60.HeaderText = "Task"
        GridViewTextBoxColumn60.Name = "TaskName"
        GridViewTextBoxColumn60.Width = 260
        GridViewComboBoxColumn5.FieldName = "AssignedUser"
        GridViewComboBoxColumn5.HeaderText = "Assigned To"
        GridViewComboBoxColumn5.Name = "AssignedUser"
        GridViewComboBoxColumn5.Width = 190
        GridViewDateTimeColumn15.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn15.FieldName = "startDate"
        GridViewDateTimeColumn15.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn15.HeaderText = "Start Date"
        GridViewDateTimeColumn15.Name = "startDate"
        GridViewDateTimeColumn15.Width = 130
        GridViewTextBoxColumn61.FieldName = "ccMasterID"
        GridViewTextBoxColumn61.HeaderText = "ccMasterID"
        GridViewTextBoxColumn61.IsVisible = False
        GridViewTextBoxColumn61.Name = "ccMasterID"
        GridViewDateTimeColumn16.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn16.FieldName = "needByDate"
        GridViewDateTimeColumn16.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn16.HeaderText = "Need By"
        GridViewDateTimeColumn16.Name = "needByDate"
        GridViewDateTimeColumn16.Width = 130
        GridViewDateTimeColumn17.CustomFormat = "MM/dd/yyyy"
        GridViewDateTimeColumn17.FieldName = "completionDate"
        GridViewDateTimeColumn17.Format = DateTimePickerFormat.Custom
        GridViewDateTimeColumn17.HeaderText = "Completed"
        GridViewDateTimeColumn17.Name = "completionDate"
        GridViewDateTimeColumn17.Width = 130
        GridViewTextBoxColumn64.FieldName = "AreaSortOrder"
        GridViewTextBoxColumn64.HeaderText = "AreaSortOrder"
        GridViewTextBoxColumn64.IsVisible = False
        GridViewTextBoxColumn64.Name = "AreaSortOrder"
        Me.GridViewTemplate1.Columns.Add(GridViewCheckBoxColumn14)
        Me.GridViewTemplate1.Columns.Add(GridViewTextBoxColumn59)
        Me.GridViewTemplate1.Columns.Add(GridViewTextBoxColumn60)
        Me.GridViewTemplate1.Columns.Add(GridViewComboBoxColumn5)
        Me.GridViewTemplate1.Columns.Add(GridViewDateTimeColumn15)
        Me.GridViewTemplate1.Columns.Add(GridViewTextBoxColumn61)
        Me.GridViewTemplate1.Columns.Add(GridViewDateTimeColumn16)
        Me.GridViewTemplate1.Columns.Add(GridViewDateTimeColumn17)
        Me.GridViewTemplate1.Columns.Add(GridViewTextBoxColumn64)
        SortDescriptor7.PropertyName = "lkpAreaID"
        Me.GridViewTemplate1.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor7})
        Me.GridViewTemplate1.ViewDefinition = TableViewDefinition27
        '
        'rgMyAssignFiles
        '
        Me.rgMyAssignFiles.Dock = DockStyle.Fill
        Me.rgMyAssignFiles.GroupExpandAnimationType = Telerik.WinControls.UI.GridExpandAnimationType.Accordion
        Me.rgMyAssignFiles.Location = New Point(0, 98)
        '
        '
        '
        Me.rgMyAssignFiles.MasterTemplate.AllowAddNewRow = False
        Me.rgMyAssignFiles.MasterTemplate.AllowDeleteRow = False
        Me.rgMyAssignFiles.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn65.FieldName = "FileNo"
        GridViewTextBoxColumn65.HeaderText = "File Number"
        GridViewTextBoxColumn65.Name = "`"
        GridViewTextBoxColumn65.ReadOnly = True
        GridViewTextBoxColumn65.Width = 185
        GridViewTextBoxColumn79.FieldName = "propertyAddress"
        GridViewTextBoxColumn79.HeaderText = "Property Address"
        GridViewTextBoxColumn79.Multiline = True
        GridViewTextBoxColumn79.Name = "propertyAddress"
        GridViewTextBoxColumn79.ReadOnly = True
        GridViewTextBoxColumn79.Width = 448
        GridViewTextBoxColumn80.FieldName = "ClosingDate"
        GridViewTextBoxColumn80.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn80.HeaderText = "Closing Date"
        GridViewTextBoxColumn80.Name = "ClosingDate"
        GridViewTextBoxColumn80.ReadOnly = True
        GridViewTextBoxColumn80.Width = 135
        GridViewTextBoxColumn78.FieldName = "fileCreationDate"
        GridViewTextBoxColumn78.FormatString = "{0:MM/dd/yyyy}"
        GridViewTextBoxColumn78.HeaderText = "Created On"
        GridViewTextBoxColumn78.Name = "fileCreationDate"
        GridViewTextBoxColumn78.Width = 119
        GridViewTextBoxColumn82.FieldName = "ccmasterid"
        GridViewTextBoxColumn82.HeaderText = "ccMasterID"
        GridViewTextBoxColumn82.IsVisible = False
        GridViewTextBoxColumn82.Name = "ccmasterid"
        GridViewTextBoxColumn82.ReadOnly = True
        GridViewTextBoxColumn82.Width = 47
        GridViewCommandColumn7.FieldName = "Assign"
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.Image = CType(resources.GetObject("GridViewCommandColumn3.Image"), Image)
        GridViewCommandColumn7.Name = "Assign"
        GridViewCommandColumn7.Width = 135
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewTextBoxColumn65)
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewTextBoxColumn79)
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewTextBoxColumn80)
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewTextBoxColumn78)
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewTextBoxColumn82)
        Me.rgMyAssignFiles.MasterTemplate.Columns.Add(GridViewCommandColumn7)
        Me.rgMyAssignFiles.MasterTemplate.EnableFiltering = True
        Me.rgMyAssignFiles.MasterTemplate.EnableGrouping = False
        Me.rgMyAssignFiles.MasterTemplate.ShowFilteringRow = False
        Me.rgMyAssignFiles.MasterTemplate.ShowHeaderCellButtons = True
        Me.rgMyAssignFiles.MasterTemplate.Templates.AddRange(New Telerik.WinControls.UI.GridViewTemplate() {Me.GridViewTemplate1})
        Me.rgMyAssignFiles.MasterTemplate.ViewDefinition = TableViewDefinition28
        Me.rgMyAssignFiles.Name = "rgMyAssignFiles"
        GridViewRelation2.ChildColumnNames = CType(resources.GetObject("GridViewRelation2.ChildColumnNames"), Collections.Specialized.StringCollection)
        GridViewRelation2.ChildTemplate = Me.GridViewTemplate1
        GridViewRelation2.ParentColumnNames = CType(resources.GetObject("GridViewRelation2.ParentColumnNames"), Collections.Specialized.StringCollection)
        GridViewRelation2.ParentTemplate = Me.rgMyAssignFiles.MasterTemplate
        GridViewRelation2.RelationName = "supCcMasterID"
        Me.rgMyAssignFiles.Relations.AddRange(New Telerik.WinControls.UI.GridViewRelation() {GridViewRelation2})
        Me.rgMyAssignFiles.ShowGroupPanel = False
        Me.rgMyAssignFiles.ShowHeaderCellButtons = True
        Me.rgMyAssignFiles.Size = New Size(1060, 496)
        Me.rgMyAssignFiles.TabIndex = 8
        '
        'uxMyAssignedFilesWaitingBar
        '
        Me.uxMyAssignedFilesWaitingBar.Location = New Point(462, 212)
        Me.uxMyAssignedFilesWaitingBar.Name = "uxMyAssignedFilesWaitingBar"
        Me.uxMyAssignedFilesWaitingBar.Size = New Size(70, 70)
        Me.uxMyAssignedFilesWaitingBar.TabIndex = 1
        Me.uxMyAssignedFilesWaitingBar.Text = "RadWaitingBar2"
        Me.uxMyAssignedFilesWaitingBar.Visible = False
        Me.uxMyAssignedFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement8)
        Me.uxMyAssignedFilesWaitingBar.WaitingSpeed = 50
        Me.uxMyAssignedFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement8
        '
        Me.DotsRingWaitingBarIndicatorElement8.Name = "DotsRingWaitingBarIndicatorElement8"
        '
        'uxMainSplitContainer
        '
        Me.uxMainSplitContainer.Controls.Add(Me.SplitPanel1)
        Me.uxMainSplitContainer.Controls.Add(Me.SplitPanel2)
        Me.uxMainSplitContainer.Dock = DockStyle.Fill
        Me.uxMainSplitContainer.Location = New Point(0, 108)
        Me.uxMainSplitContainer.Name = "uxMainSplitContainer"
        '
        '
        '
        Me.uxMainSplitContainer.RootElement.MinSize = New Size(25, 25)
        Me.uxMainSplitContainer.Size = New Size(1532, 634)
        Me.uxMainSplitContainer.TabIndex = 21
        Me.uxMainSplitContainer.TabStop = False
        '
        'SplitPanel1
        '
        Me.SplitPanel1.Controls.Add(Me.uxFilesWaitingBar)
        Me.SplitPanel1.Controls.Add(Me.uxFileNumberGridView)
        Me.SplitPanel1.Controls.Add(Me.RadLabel11)
        Me.SplitPanel1.Controls.Add(Me.uxFilesLabel)
        Me.SplitPanel1.Location = New Point(0, 0)
        Me.SplitPanel1.Name = "SplitPanel1"
        '
        '
        '
        Me.SplitPanel1.RootElement.MinSize = New Size(25, 25)
        Me.SplitPanel1.Size = New Size(458, 634)
        Me.SplitPanel1.SizeInfo.AutoSizeScale = New SizeF(-0.2002618!, 0.0!)
        Me.SplitPanel1.SizeInfo.SplitterCorrection = New Size(-275, 0)
        Me.SplitPanel1.TabIndex = 0
        Me.SplitPanel1.TabStop = False
        Me.SplitPanel1.Text = "SplitPanel1"
        '
        'uxFilesWaitingBar
        '
        Me.uxFilesWaitingBar.BackColor = Color.White
        Me.uxFilesWaitingBar.Location = New Point(185, 207)
        Me.uxFilesWaitingBar.Name = "uxFilesWaitingBar"
        Me.uxFilesWaitingBar.ShowText = True
        Me.uxFilesWaitingBar.Size = New Size(51, 51)
        Me.uxFilesWaitingBar.TabIndex = 23
        Me.uxFilesWaitingBar.Visible = False
        Me.uxFilesWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxFilesWaitingBar.WaitingSpeed = 50
        Me.uxFilesWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0), Telerik.WinControls.UI.RadWaitingBarElement).WaitingSpeed = 50
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarContentElement).WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        CType(Me.uxFilesWaitingBar.GetChildAt(0).GetChildAt(0).GetChildAt(0), Telerik.WinControls.UI.WaitingBarSeparatorElement).Dash = False
        CType(Me.DotsRingWaitingBarIndicatorElement3, Telerik.WinControls.UI.LightVisualElement).DisabledTextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        CType(Me.DotsRingWaitingBarIndicatorElement3, Telerik.WinControls.UI.LightVisualElement).TextRenderingHint = Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement3.UseCompatibleTextRendering = False
        '
        'uxFileNumberGridView
        '
        Me.uxFileNumberGridView.AllowDrop = True
        Me.uxFileNumberGridView.AutoSizeRows = True
        Me.uxFileNumberGridView.Cursor = Cursors.Default
        Me.uxFileNumberGridView.Dock = DockStyle.Fill
        Me.uxFileNumberGridView.Font = New Font("Segoe UI", 9.75!)
        Me.uxFileNumberGridView.ForeColor = Color.Black
        Me.uxFileNumberGridView.ImeMode = ImeMode.NoControl
        Me.uxFileNumberGridView.Location = New Point(0, 53)
        '
        '
        '
        Me.uxFileNumberGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxFileNumberGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn69.EnableExpressionEditor = False
        GridViewTextBoxColumn69.FieldName = "FILENO"
        GridViewTextBoxColumn69.HeaderText = "File Number"
        GridViewTextBoxColumn69.Name = "FILENO"
        GridViewTextBoxColumn69.Width = 120
        GridViewTextBoxColumn53.EnableExpressionEditor = False
        GridViewTextBoxColumn53.FieldName = "TRACKNAME"
        GridViewTextBoxColumn53.HeaderText = "Tracking Name"
        GridViewTextBoxColumn53.Name = "TRACKNAME"
        GridViewTextBoxColumn53.Width = 200
        GridViewTextBoxColumn54.EnableExpressionEditor = False
        GridViewTextBoxColumn54.FieldName = "CLOSEDATE"
        GridViewTextBoxColumn54.HeaderText = "Closing Date"
        GridViewTextBoxColumn54.Name = "CLOSEDATE"
        GridViewTextBoxColumn54.Width = 140
        GridViewTextBoxColumn68.EnableExpressionEditor = False
        GridViewTextBoxColumn68.FieldName = "FILELOCKED"
        GridViewTextBoxColumn68.HeaderText = "IsCritical"
        GridViewTextBoxColumn68.IsVisible = False
        GridViewTextBoxColumn68.Name = "IsCritical"
        Me.uxFileNumberGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn69)
        Me.uxFileNumberGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn53)
        Me.uxFileNumberGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn54)
        Me.uxFileNumberGridView.MasterTemplate.Columns.Add(GridViewTextBoxColumn68)
        Me.uxFileNumberGridView.MasterTemplate.EnableGrouping = False
        Me.uxFileNumberGridView.MasterTemplate.ShowChildViewCaptions = True
        Me.uxFileNumberGridView.MasterTemplate.ShowRowHeaderColumn = False
        GridViewSummaryItem9.Aggregate = Telerik.WinControls.UI.GridAggregateFunction.Count
        GridViewSummaryItem9.AggregateExpression = Nothing
        GridViewSummaryItem9.FormatString = "Total number of Files: {0}"
        GridViewSummaryItem9.Name = "FILENO"
        Me.uxFileNumberGridView.MasterTemplate.SummaryRowsTop.Add(New Telerik.WinControls.UI.GridViewSummaryRowItem(New Telerik.WinControls.UI.GridViewSummaryItem() {GridViewSummaryItem9}))
        Me.uxFileNumberGridView.MasterTemplate.ViewDefinition = TableViewDefinition25
        Me.uxFileNumberGridView.Name = "uxFileNumberGridView"
        Me.uxFileNumberGridView.ReadOnly = True
        Call InitializeComponentPart2()
        Call InitializeComponentPart3()
        Call InitializeComponentPart4()
    End Sub
End Class
