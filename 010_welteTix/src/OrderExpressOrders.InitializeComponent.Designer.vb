Partial Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn14 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn15 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn16 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn17 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn18 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn19 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn20 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn21 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn7 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn8 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn9 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn22 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn23 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn24 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn25 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn26 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn10 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn27 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn11 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn12 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn13 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition4 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn28 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn29 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn14 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewTextBoxColumn30 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn31 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn32 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn33 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn15 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn16 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition5 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn34 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn35 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn36 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn37 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn38 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn39 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn17 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition6 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn40 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn41 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn42 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn43 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn44 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn18 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn19 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition7 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn45 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn46 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn47 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn48 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn49 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn20 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition8 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn50 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn51 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn52 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn53 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn54 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn55 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition9 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxManageUsers = New Telerik.WinControls.UI.RadButton()
        Me.uxMainPageView = New Telerik.WinControls.UI.RadPageView()
        Me.uxNewOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxNewOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxInProgressOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxInProgressOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxUpdateOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxUpdateOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxCheckDownOrderPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxCheckDownOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxCompletedOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxCompletedOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxRejectedOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxRejectedOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxReviewCancelationPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxReviewCancelationGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxCanceledOrdersPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxCanceledOrdersGrid = New Telerik.WinControls.UI.RadGridView()
        Me.uxReportsPageViewPage = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxReportsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.uxExport = New Telerik.WinControls.UI.RadButton()
        Me.uxCompletedOrdersReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCanceledOrdersReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxPrintReport = New Telerik.WinControls.UI.RadButton()
        Me.uxRunReportButton = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxThruDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxFromDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxUpdateOrdersReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxCheckDownOrdersReportRadio = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxRefreshData = New Telerik.WinControls.UI.RadButton()
        Me._textControl = New TXTextControl.TextControl()
        Me.RadPanel2 = New Telerik.WinControls.UI.RadPanel()
        Me.btnClosingCostEst = New Telerik.WinControls.UI.RadButton()
        Me.uxImport = New Telerik.WinControls.UI.RadButton()
        CType(Me.uxManageUsers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMainPageView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxMainPageView.SuspendLayout()
        Me.uxNewOrdersPageViewPage.SuspendLayout()
        CType(Me.uxNewOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNewOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxInProgressOrdersPageViewPage.SuspendLayout()
        CType(Me.uxInProgressOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInProgressOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxUpdateOrdersPageViewPage.SuspendLayout()
        CType(Me.uxUpdateOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCheckDownOrderPageViewPage.SuspendLayout()
        CType(Me.uxCheckDownOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCheckDownOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCompletedOrdersPageViewPage.SuspendLayout()
        CType(Me.uxCompletedOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompletedOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxRejectedOrdersPageViewPage.SuspendLayout()
        CType(Me.uxRejectedOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRejectedOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxReviewCancelationPageViewPage.SuspendLayout()
        CType(Me.uxReviewCancelationGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReviewCancelationGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxCanceledOrdersPageViewPage.SuspendLayout()
        CType(Me.uxCanceledOrdersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCanceledOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxReportsPageViewPage.SuspendLayout()
        CType(Me.uxReportsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReportsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.uxExport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCompletedOrdersReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCanceledOrdersReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPrintReport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRunReportButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxThruDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUpdateOrdersReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCheckDownOrdersReportRadio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefreshData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel2.SuspendLayout()
        CType(Me.btnClosingCostEst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxImport, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxManageUsers
        '
        Me.uxManageUsers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxManageUsers.Location = New System.Drawing.Point(1018, 3)
        Me.uxManageUsers.Name = "uxManageUsers"
        Me.uxManageUsers.Size = New System.Drawing.Size(110, 24)
        Me.uxManageUsers.TabIndex = 19
        Me.uxManageUsers.TabStop = False
        Me.uxManageUsers.Text = "Manage Users"
        '
        'uxMainPageView
        '
        Me.uxMainPageView.Controls.Add(Me.uxNewOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxInProgressOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxUpdateOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxCheckDownOrderPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxCompletedOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxRejectedOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxReviewCancelationPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxCanceledOrdersPageViewPage)
        Me.uxMainPageView.Controls.Add(Me.uxReportsPageViewPage)
        Me.uxMainPageView.DefaultPage = Me.uxNewOrdersPageViewPage
        Me.uxMainPageView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxMainPageView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxMainPageView.ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.EqualSize
        Me.uxMainPageView.Location = New System.Drawing.Point(0, 0)
        Me.uxMainPageView.Name = "uxMainPageView"
        Me.uxMainPageView.SelectedPage = Me.uxNewOrdersPageViewPage
        Me.uxMainPageView.Size = New System.Drawing.Size(1250, 580)
        Me.uxMainPageView.TabIndex = 0
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ShowItemPinButton = False
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.All
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ItemAlignment = Telerik.WinControls.UI.StripViewItemAlignment.Near
        CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement).ItemFitMode = Telerik.WinControls.UI.StripViewItemFitMode.Fill
        CType(CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement), Telerik.WinControls.UI.RadPageViewElement).ShowItemCloseButton = False
        CType(CType(Me.uxMainPageView.GetChildAt(0), Telerik.WinControls.UI.RadPageViewStripElement), Telerik.WinControls.UI.RadPageViewElement).ItemSizeMode = Telerik.WinControls.UI.PageViewItemSizeMode.EqualSize
        '
        'uxNewOrdersPageViewPage
        '
        Me.uxNewOrdersPageViewPage.AutoSize = True
        Me.uxNewOrdersPageViewPage.Controls.Add(Me.uxNewOrdersGrid)
        Me.uxNewOrdersPageViewPage.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxNewOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxNewOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxNewOrdersPageViewPage.Name = "uxNewOrdersPageViewPage"
        Me.uxNewOrdersPageViewPage.Size = New System.Drawing.Size(1242, 529)
        Me.uxNewOrdersPageViewPage.Text = "New Orders"
        Me.uxNewOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxNewOrdersGrid
        '
        Me.uxNewOrdersGrid.AutoSizeRows = True
        Me.uxNewOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxNewOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxNewOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxNewOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxNewOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxNewOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxNewOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxNewOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxNewOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "OrderNumber"
        GridViewTextBoxColumn1.HeaderText = "Order Number"
        GridViewTextBoxColumn1.Name = "OrderNumber"
        GridViewTextBoxColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "RequestType"
        GridViewTextBoxColumn2.HeaderText = "Order Type"
        GridViewTextBoxColumn2.Name = "column1"
        GridViewTextBoxColumn2.Width = 100
        GridViewTextBoxColumn3.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn3.HeaderText = "Submit Date"
        GridViewTextBoxColumn3.Name = "Created1"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn3.Width = 100
        GridViewTextBoxColumn4.FieldName = "createdBy"
        GridViewTextBoxColumn4.HeaderText = "Created By"
        GridViewTextBoxColumn4.Name = "CreatedBy"
        GridViewTextBoxColumn4.Width = 100
        GridViewTextBoxColumn4.WrapText = True
        GridViewTextBoxColumn5.FieldName = "PropertyAddress"
        GridViewTextBoxColumn5.HeaderText = "Property Address"
        GridViewTextBoxColumn5.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn5.Width = 120
        GridViewTextBoxColumn5.WrapText = True
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.HeaderText = "View"
        GridViewCommandColumn1.MaxWidth = 40
        GridViewCommandColumn1.MinWidth = 40
        GridViewCommandColumn1.Name = "Hold"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 40
        GridViewTextBoxColumn6.FieldName = "Id"
        GridViewTextBoxColumn6.HeaderText = "Id"
        GridViewTextBoxColumn6.IsVisible = False
        GridViewTextBoxColumn6.Name = "Id"
        GridViewTextBoxColumn7.FieldName = "HighPriority"
        GridViewTextBoxColumn7.HeaderText = "HighPriority"
        GridViewTextBoxColumn7.IsVisible = False
        GridViewTextBoxColumn7.Name = "HighPriority"
        GridViewCommandColumn2.FieldName = "Updates"
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Updates"
        GridViewCommandColumn2.Width = 40
        Me.uxNewOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewCommandColumn1, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewCommandColumn2})
        Me.uxNewOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxNewOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxNewOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxNewOrdersGrid.Name = "uxNewOrdersGrid"
        Me.uxNewOrdersGrid.ReadOnly = True
        Me.uxNewOrdersGrid.ShowGroupPanel = False
        Me.uxNewOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxNewOrdersGrid.Size = New System.Drawing.Size(1239, 524)
        Me.uxNewOrdersGrid.TabIndex = 1
        '
        'uxInProgressOrdersPageViewPage
        '
        Me.uxInProgressOrdersPageViewPage.AutoSize = True
        Me.uxInProgressOrdersPageViewPage.Controls.Add(Me.uxInProgressOrdersGrid)
        Me.uxInProgressOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxInProgressOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxInProgressOrdersPageViewPage.Name = "uxInProgressOrdersPageViewPage"
        Me.uxInProgressOrdersPageViewPage.Size = New System.Drawing.Size(1229, 529)
        Me.uxInProgressOrdersPageViewPage.Text = "In-Progress Orders"
        Me.uxInProgressOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxInProgressOrdersGrid
        '
        Me.uxInProgressOrdersGrid.AutoSizeRows = True
        Me.uxInProgressOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxInProgressOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxInProgressOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxInProgressOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn8.FieldName = "AgentFileNum"
        GridViewTextBoxColumn8.HeaderText = "File Number"
        GridViewTextBoxColumn8.Name = "FileNo"
        GridViewTextBoxColumn8.Width = 100
        GridViewTextBoxColumn9.FieldName = "RequestType"
        GridViewTextBoxColumn9.HeaderText = "Order Type"
        GridViewTextBoxColumn9.Name = "Order Type"
        GridViewTextBoxColumn9.Width = 100
        GridViewTextBoxColumn10.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn10.HeaderText = "Received Date"
        GridViewTextBoxColumn10.Name = "CreatedDateTime"
        GridViewTextBoxColumn10.Width = 100
        GridViewTextBoxColumn11.FieldName = "DueDate"
        GridViewTextBoxColumn11.HeaderText = "Due Date"
        GridViewTextBoxColumn11.Name = "DueDate"
        GridViewTextBoxColumn11.Width = 100
        GridViewTextBoxColumn12.FieldName = "SearchersName"
        GridViewTextBoxColumn12.HeaderText = "Searcher"
        GridViewTextBoxColumn12.Name = "SearchersName"
        GridViewTextBoxColumn12.Width = 100
        GridViewTextBoxColumn13.FieldName = "PropertyAddress"
        GridViewTextBoxColumn13.HeaderText = "Property Address"
        GridViewTextBoxColumn13.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn13.Width = 120
        GridViewTextBoxColumn14.FieldName = "OrderAcceptedOrRejectedBy"
        GridViewTextBoxColumn14.HeaderText = "Accepted By"
        GridViewTextBoxColumn14.Name = "OrderAcceptedOrRejectedBy"
        GridViewTextBoxColumn14.Width = 200
        GridViewCommandColumn3.DefaultText = "Upload"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "Upload"
        GridViewCommandColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 60
        GridViewTextBoxColumn15.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn15.HeaderText = "Id"
        GridViewTextBoxColumn15.IsVisible = False
        GridViewTextBoxColumn15.Name = "Id"
        GridViewCommandColumn4.DefaultText = "Test"
        GridViewCommandColumn4.FieldName = "Updates"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "Updates"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 40
        GridViewCommandColumn5.DefaultText = "Cancel"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.Name = "Cancel"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 60
        Me.uxInProgressOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn8, GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13, GridViewTextBoxColumn14, GridViewCommandColumn3, GridViewTextBoxColumn15, GridViewCommandColumn4, GridViewCommandColumn5})
        Me.uxInProgressOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxInProgressOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxInProgressOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxInProgressOrdersGrid.Name = "uxInProgressOrdersGrid"
        Me.uxInProgressOrdersGrid.ReadOnly = True
        Me.uxInProgressOrdersGrid.ShowGroupPanel = False
        Me.uxInProgressOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxInProgressOrdersGrid.Size = New System.Drawing.Size(1229, 529)
        Me.uxInProgressOrdersGrid.TabIndex = 2
        '
        'uxUpdateOrdersPageViewPage
        '
        Me.uxUpdateOrdersPageViewPage.AutoSize = True
        Me.uxUpdateOrdersPageViewPage.Controls.Add(Me.uxUpdateOrdersGrid)
        Me.uxUpdateOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxUpdateOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxUpdateOrdersPageViewPage.Name = "uxUpdateOrdersPageViewPage"
        Me.uxUpdateOrdersPageViewPage.Size = New System.Drawing.Size(1239, 517)
        Me.uxUpdateOrdersPageViewPage.Text = "Modification Orders"
        Me.uxUpdateOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxUpdateOrdersGrid
        '
        Me.uxUpdateOrdersGrid.AutoSizeRows = True
        Me.uxUpdateOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxUpdateOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxUpdateOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxUpdateOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn16.FieldName = "AgentFileNum"
        GridViewTextBoxColumn16.HeaderText = "File Number"
        GridViewTextBoxColumn16.Name = "FileNo"
        GridViewTextBoxColumn16.Width = 100
        GridViewTextBoxColumn17.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn17.HeaderText = "Received Date"
        GridViewTextBoxColumn17.Name = "CreatedDateTime"
        GridViewTextBoxColumn17.Width = 100
        GridViewTextBoxColumn18.FieldName = "DueDate"
        GridViewTextBoxColumn18.HeaderText = "Due Date"
        GridViewTextBoxColumn18.Name = "DueDate"
        GridViewTextBoxColumn18.Width = 100
        GridViewTextBoxColumn19.FieldName = "SearchersName"
        GridViewTextBoxColumn19.HeaderText = "Searcher"
        GridViewTextBoxColumn19.Name = "SearchersName"
        GridViewTextBoxColumn19.Width = 100
        GridViewTextBoxColumn20.FieldName = "PropertyAddress"
        GridViewTextBoxColumn20.HeaderText = "Property Address"
        GridViewTextBoxColumn20.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn20.Width = 120
        GridViewCommandColumn6.DefaultText = "Upload"
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Name = "Upload"
        GridViewCommandColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn6.UseDefaultText = True
        GridViewCommandColumn6.Width = 60
        GridViewTextBoxColumn21.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn21.HeaderText = "Id"
        GridViewTextBoxColumn21.IsVisible = False
        GridViewTextBoxColumn21.Name = "Id"
        GridViewCommandColumn7.DefaultText = "Test"
        GridViewCommandColumn7.FieldName = "Updates"
        GridViewCommandColumn7.HeaderText = ""
        GridViewCommandColumn7.Name = "Updates"
        GridViewCommandColumn7.UseDefaultText = True
        GridViewCommandColumn7.Width = 40
        GridViewCommandColumn8.DefaultText = "Cancel"
        GridViewCommandColumn8.HeaderText = ""
        GridViewCommandColumn8.Name = "Cancel"
        GridViewCommandColumn8.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn8.UseDefaultText = True
        GridViewCommandColumn8.Width = 60
        GridViewCommandColumn9.DefaultText = "Revert"
        GridViewCommandColumn9.HeaderText = ""
        GridViewCommandColumn9.Name = "Revert"
        GridViewCommandColumn9.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn9.UseDefaultText = True
        GridViewCommandColumn9.Width = 60
        Me.uxUpdateOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn16, GridViewTextBoxColumn17, GridViewTextBoxColumn18, GridViewTextBoxColumn19, GridViewTextBoxColumn20, GridViewCommandColumn6, GridViewTextBoxColumn21, GridViewCommandColumn7, GridViewCommandColumn8, GridViewCommandColumn9})
        Me.uxUpdateOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxUpdateOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxUpdateOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxUpdateOrdersGrid.Name = "uxUpdateOrdersGrid"
        Me.uxUpdateOrdersGrid.ReadOnly = True
        Me.uxUpdateOrdersGrid.ShowGroupPanel = False
        Me.uxUpdateOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxUpdateOrdersGrid.Size = New System.Drawing.Size(1239, 517)
        Me.uxUpdateOrdersGrid.TabIndex = 3
        '
        'uxCheckDownOrderPageViewPage
        '
        Me.uxCheckDownOrderPageViewPage.AutoSize = True
        Me.uxCheckDownOrderPageViewPage.Controls.Add(Me.uxCheckDownOrdersGrid)
        Me.uxCheckDownOrderPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxCheckDownOrderPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxCheckDownOrderPageViewPage.Name = "uxCheckDownOrderPageViewPage"
        Me.uxCheckDownOrderPageViewPage.Size = New System.Drawing.Size(1239, 517)
        Me.uxCheckDownOrderPageViewPage.Text = "Update Orders"
        Me.uxCheckDownOrderPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxCheckDownOrdersGrid
        '
        Me.uxCheckDownOrdersGrid.AutoSizeRows = True
        Me.uxCheckDownOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxCheckDownOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCheckDownOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn22.FieldName = "AgentFileNum"
        GridViewTextBoxColumn22.HeaderText = "File Number"
        GridViewTextBoxColumn22.Name = "FileNo"
        GridViewTextBoxColumn22.Width = 100
        GridViewTextBoxColumn23.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn23.HeaderText = "Received Date"
        GridViewTextBoxColumn23.Name = "CreatedDateTime"
        GridViewTextBoxColumn23.Width = 100
        GridViewTextBoxColumn24.FieldName = "DueDate"
        GridViewTextBoxColumn24.HeaderText = "Due Date"
        GridViewTextBoxColumn24.Name = "DueDate"
        GridViewTextBoxColumn24.Width = 100
        GridViewTextBoxColumn25.FieldName = "SearchersName"
        GridViewTextBoxColumn25.HeaderText = "Searcher"
        GridViewTextBoxColumn25.Name = "SearchersName"
        GridViewTextBoxColumn25.Width = 100
        GridViewTextBoxColumn26.FieldName = "PropertyAddress"
        GridViewTextBoxColumn26.HeaderText = "Property Address"
        GridViewTextBoxColumn26.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn26.Width = 120
        GridViewCommandColumn10.DefaultText = "Upload"
        GridViewCommandColumn10.HeaderText = ""
        GridViewCommandColumn10.Name = "Upload"
        GridViewCommandColumn10.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn10.UseDefaultText = True
        GridViewCommandColumn10.Width = 60
        GridViewTextBoxColumn27.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn27.HeaderText = "Id"
        GridViewTextBoxColumn27.IsVisible = False
        GridViewTextBoxColumn27.Name = "Id"
        GridViewCommandColumn11.DefaultText = "Test"
        GridViewCommandColumn11.FieldName = "Updates"
        GridViewCommandColumn11.HeaderText = ""
        GridViewCommandColumn11.Name = "Updates"
        GridViewCommandColumn11.UseDefaultText = True
        GridViewCommandColumn11.Width = 40
        GridViewCommandColumn12.DefaultText = "Cancel"
        GridViewCommandColumn12.HeaderText = ""
        GridViewCommandColumn12.Name = "Cancel"
        GridViewCommandColumn12.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn12.UseDefaultText = True
        GridViewCommandColumn12.Width = 60
        GridViewCommandColumn13.DefaultText = "Revert"
        GridViewCommandColumn13.HeaderText = ""
        GridViewCommandColumn13.IsVisible = False
        GridViewCommandColumn13.Name = "Revert"
        GridViewCommandColumn13.UseDefaultText = True
        GridViewCommandColumn13.Width = 60
        Me.uxCheckDownOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn22, GridViewTextBoxColumn23, GridViewTextBoxColumn24, GridViewTextBoxColumn25, GridViewTextBoxColumn26, GridViewCommandColumn10, GridViewTextBoxColumn27, GridViewCommandColumn11, GridViewCommandColumn12, GridViewCommandColumn13})
        Me.uxCheckDownOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxCheckDownOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxCheckDownOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition4
        Me.uxCheckDownOrdersGrid.Name = "uxCheckDownOrdersGrid"
        Me.uxCheckDownOrdersGrid.ReadOnly = True
        Me.uxCheckDownOrdersGrid.ShowGroupPanel = False
        Me.uxCheckDownOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxCheckDownOrdersGrid.Size = New System.Drawing.Size(1239, 517)
        Me.uxCheckDownOrdersGrid.TabIndex = 4
        '
        'uxCompletedOrdersPageViewPage
        '
        Me.uxCompletedOrdersPageViewPage.AutoSize = True
        Me.uxCompletedOrdersPageViewPage.Controls.Add(Me.uxCompletedOrdersGrid)
        Me.uxCompletedOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxCompletedOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxCompletedOrdersPageViewPage.Name = "uxCompletedOrdersPageViewPage"
        Me.uxCompletedOrdersPageViewPage.Size = New System.Drawing.Size(1229, 529)
        Me.uxCompletedOrdersPageViewPage.Text = "Completed Orders"
        Me.uxCompletedOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxCompletedOrdersGrid
        '
        Me.uxCompletedOrdersGrid.AutoSizeRows = True
        Me.uxCompletedOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxCompletedOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCompletedOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxCompletedOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn28.FieldName = "AgentFileNum"
        GridViewTextBoxColumn28.HeaderText = "File Number"
        GridViewTextBoxColumn28.Name = "FileNo"
        GridViewTextBoxColumn28.Width = 100
        GridViewTextBoxColumn29.FieldName = "PropertyAddress"
        GridViewTextBoxColumn29.HeaderText = "Property Address"
        GridViewTextBoxColumn29.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn29.Width = 120
        GridViewCommandColumn14.DefaultText = "Upload"
        GridViewCommandColumn14.HeaderText = ""
        GridViewCommandColumn14.IsVisible = False
        GridViewCommandColumn14.Name = "Upload"
        GridViewCommandColumn14.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn14.UseDefaultText = True
        GridViewCommandColumn14.Width = 60
        GridViewTextBoxColumn30.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn30.HeaderText = "Id"
        GridViewTextBoxColumn30.IsVisible = False
        GridViewTextBoxColumn30.Name = "Id"
        GridViewTextBoxColumn31.FieldName = "CompletedDateTime"
        GridViewTextBoxColumn31.HeaderText = "Completed Date"
        GridViewTextBoxColumn31.Name = "CompletedDateTime"
        GridViewTextBoxColumn31.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn31.Width = 120
        GridViewTextBoxColumn32.FieldName = "AncillaryUserCompanyName"
        GridViewTextBoxColumn32.HeaderText = "Company Name"
        GridViewTextBoxColumn32.Name = "AncillaryUserCompanyName"
        GridViewTextBoxColumn32.Width = 120
        GridViewTextBoxColumn33.FieldName = "additionalcontactemailatcompletion"
        GridViewTextBoxColumn33.HeaderText = "Addl Recipient"
        GridViewTextBoxColumn33.Name = "AddlRecipient"
        GridViewTextBoxColumn33.Width = 120
        GridViewCommandColumn15.FieldName = "Updates"
        GridViewCommandColumn15.HeaderText = ""
        GridViewCommandColumn15.MinWidth = 40
        GridViewCommandColumn15.Name = "Updates"
        GridViewCommandColumn15.Width = 40
        GridViewCommandColumn16.DefaultText = "Re-Open"
        GridViewCommandColumn16.HeaderText = ""
        GridViewCommandColumn16.MaxWidth = 75
        GridViewCommandColumn16.MinWidth = 75
        GridViewCommandColumn16.Name = "Reopen"
        GridViewCommandColumn16.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn16.UseDefaultText = True
        GridViewCommandColumn16.Width = 75
        Me.uxCompletedOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn28, GridViewTextBoxColumn29, GridViewCommandColumn14, GridViewTextBoxColumn30, GridViewTextBoxColumn31, GridViewTextBoxColumn32, GridViewTextBoxColumn33, GridViewCommandColumn15, GridViewCommandColumn16})
        Me.uxCompletedOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxCompletedOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxCompletedOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition5
        Me.uxCompletedOrdersGrid.Name = "uxCompletedOrdersGrid"
        Me.uxCompletedOrdersGrid.ReadOnly = True
        Me.uxCompletedOrdersGrid.ShowGroupPanel = False
        Me.uxCompletedOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxCompletedOrdersGrid.Size = New System.Drawing.Size(1229, 529)
        Me.uxCompletedOrdersGrid.TabIndex = 5
        '
        'uxRejectedOrdersPageViewPage
        '
        Me.uxRejectedOrdersPageViewPage.AutoSize = True
        Me.uxRejectedOrdersPageViewPage.Controls.Add(Me.uxRejectedOrdersGrid)
        Me.uxRejectedOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxRejectedOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxRejectedOrdersPageViewPage.Name = "uxRejectedOrdersPageViewPage"
        Me.uxRejectedOrdersPageViewPage.Size = New System.Drawing.Size(1229, 529)
        Me.uxRejectedOrdersPageViewPage.Text = "Rejected Orders"
        Me.uxRejectedOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxRejectedOrdersGrid
        '
        Me.uxRejectedOrdersGrid.AutoSizeRows = True
        Me.uxRejectedOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxRejectedOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRejectedOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxRejectedOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn34.FieldName = "OrderNumber"
        GridViewTextBoxColumn34.HeaderText = "Order Number"
        GridViewTextBoxColumn34.Name = "OrderNumber"
        GridViewTextBoxColumn34.Width = 100
        GridViewTextBoxColumn35.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn35.HeaderText = "Submit Date"
        GridViewTextBoxColumn35.Name = "Created"
        GridViewTextBoxColumn35.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn35.Width = 100
        GridViewDateTimeColumn1.FieldName = "createdBy"
        GridViewDateTimeColumn1.HeaderText = "Created By"
        GridViewDateTimeColumn1.Name = "CreatedBy"
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn36.FieldName = "PropertyAddress"
        GridViewTextBoxColumn36.HeaderText = "Property Address"
        GridViewTextBoxColumn36.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn36.Width = 120
        GridViewTextBoxColumn37.FieldName = "AcceptRejectReason"
        GridViewTextBoxColumn37.HeaderText = "Reason"
        GridViewTextBoxColumn37.Name = "Reason"
        GridViewTextBoxColumn37.Width = 100
        GridViewTextBoxColumn38.FieldName = "OrderAcceptedOrRejectedBy"
        GridViewTextBoxColumn38.HeaderText = "Rejected By"
        GridViewTextBoxColumn38.Name = "OrderAcceptedOrRejectedBy"
        GridViewTextBoxColumn38.Width = 200
        GridViewTextBoxColumn39.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn39.HeaderText = "Id"
        GridViewTextBoxColumn39.IsVisible = False
        GridViewTextBoxColumn39.Name = "Id"
        GridViewCommandColumn17.DefaultText = "Revert"
        GridViewCommandColumn17.HeaderText = "Revert"
        GridViewCommandColumn17.Name = "Revert"
        GridViewCommandColumn17.UseDefaultText = True
        Me.uxRejectedOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn34, GridViewTextBoxColumn35, GridViewDateTimeColumn1, GridViewTextBoxColumn36, GridViewTextBoxColumn37, GridViewTextBoxColumn38, GridViewTextBoxColumn39, GridViewCommandColumn17})
        Me.uxRejectedOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxRejectedOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxRejectedOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition6
        Me.uxRejectedOrdersGrid.Name = "uxRejectedOrdersGrid"
        Me.uxRejectedOrdersGrid.ReadOnly = True
        Me.uxRejectedOrdersGrid.ShowGroupPanel = False
        Me.uxRejectedOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxRejectedOrdersGrid.Size = New System.Drawing.Size(1229, 529)
        Me.uxRejectedOrdersGrid.TabIndex = 6
        '
        'uxReviewCancelationPageViewPage
        '
        Me.uxReviewCancelationPageViewPage.AutoSize = True
        Me.uxReviewCancelationPageViewPage.Controls.Add(Me.uxReviewCancelationGrid)
        Me.uxReviewCancelationPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxReviewCancelationPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxReviewCancelationPageViewPage.Margin = New System.Windows.Forms.Padding(0)
        Me.uxReviewCancelationPageViewPage.Name = "uxReviewCancelationPageViewPage"
        Me.uxReviewCancelationPageViewPage.Size = New System.Drawing.Size(1239, 517)
        Me.uxReviewCancelationPageViewPage.Text = "Review Cancelation"
        Me.uxReviewCancelationPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxReviewCancelationGrid
        '
        Me.uxReviewCancelationGrid.AutoSizeRows = True
        Me.uxReviewCancelationGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxReviewCancelationGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxReviewCancelationGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxReviewCancelationGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxReviewCancelationGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxReviewCancelationGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxReviewCancelationGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxReviewCancelationGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxReviewCancelationGrid.MasterTemplate.AllowEditRow = False
        Me.uxReviewCancelationGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn40.FieldName = "AgentFileNum"
        GridViewTextBoxColumn40.HeaderText = "File Number"
        GridViewTextBoxColumn40.Name = "FileNo"
        GridViewTextBoxColumn40.Width = 100
        GridViewTextBoxColumn41.FieldName = "PropertyAddress"
        GridViewTextBoxColumn41.HeaderText = "Property Address"
        GridViewTextBoxColumn41.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn41.Width = 120
        GridViewTextBoxColumn42.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn42.HeaderText = "Id"
        GridViewTextBoxColumn42.IsVisible = False
        GridViewTextBoxColumn42.Name = "Id"
        GridViewTextBoxColumn43.FieldName = "AncillaryUserCompanyName"
        GridViewTextBoxColumn43.HeaderText = "Company Name"
        GridViewTextBoxColumn43.Name = "AncillaryUserCompanyName"
        GridViewTextBoxColumn43.Width = 120
        GridViewTextBoxColumn44.FieldName = "CancelReason"
        GridViewTextBoxColumn44.HeaderText = "Reason"
        GridViewTextBoxColumn44.Name = "CancelReason"
        GridViewTextBoxColumn44.Width = 120
        GridViewCommandColumn18.DefaultText = "Re-Open"
        GridViewCommandColumn18.HeaderText = ""
        GridViewCommandColumn18.MaxWidth = 75
        GridViewCommandColumn18.MinWidth = 75
        GridViewCommandColumn18.Name = "Reopen"
        GridViewCommandColumn18.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn18.UseDefaultText = True
        GridViewCommandColumn18.Width = 75
        GridViewCommandColumn19.DefaultText = "Cancel"
        GridViewCommandColumn19.HeaderText = ""
        GridViewCommandColumn19.MaxWidth = 75
        GridViewCommandColumn19.MinWidth = 75
        GridViewCommandColumn19.Name = "Cancel"
        GridViewCommandColumn19.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn19.UseDefaultText = True
        GridViewCommandColumn19.Width = 75
        Me.uxReviewCancelationGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn40, GridViewTextBoxColumn41, GridViewTextBoxColumn42, GridViewTextBoxColumn43, GridViewTextBoxColumn44, GridViewCommandColumn18, GridViewCommandColumn19})
        Me.uxReviewCancelationGrid.MasterTemplate.EnableFiltering = True
        Me.uxReviewCancelationGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxReviewCancelationGrid.MasterTemplate.ViewDefinition = TableViewDefinition7
        Me.uxReviewCancelationGrid.Name = "uxReviewCancelationGrid"
        Me.uxReviewCancelationGrid.ReadOnly = True
        Me.uxReviewCancelationGrid.ShowGroupPanel = False
        Me.uxReviewCancelationGrid.ShowGroupPanelScrollbars = False
        Me.uxReviewCancelationGrid.Size = New System.Drawing.Size(1239, 517)
        Me.uxReviewCancelationGrid.TabIndex = 7
        '
        'uxCanceledOrdersPageViewPage
        '
        Me.uxCanceledOrdersPageViewPage.AutoSize = True
        Me.uxCanceledOrdersPageViewPage.Controls.Add(Me.uxCanceledOrdersGrid)
        Me.uxCanceledOrdersPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxCanceledOrdersPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxCanceledOrdersPageViewPage.Name = "uxCanceledOrdersPageViewPage"
        Me.uxCanceledOrdersPageViewPage.Size = New System.Drawing.Size(1229, 529)
        Me.uxCanceledOrdersPageViewPage.Text = "Canceled Orders"
        Me.uxCanceledOrdersPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxCanceledOrdersGrid
        '
        Me.uxCanceledOrdersGrid.AutoSizeRows = True
        Me.uxCanceledOrdersGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxCanceledOrdersGrid.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxCanceledOrdersGrid.Location = New System.Drawing.Point(0, 0)
        '
        '
        '
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AllowEditRow = False
        Me.uxCanceledOrdersGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn45.FieldName = "AgentFileNum"
        GridViewTextBoxColumn45.HeaderText = "File Number"
        GridViewTextBoxColumn45.Name = "FileNo"
        GridViewTextBoxColumn45.Width = 100
        GridViewTextBoxColumn46.FieldName = "PropertyAddress"
        GridViewTextBoxColumn46.HeaderText = "Property Address"
        GridViewTextBoxColumn46.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn46.Width = 120
        GridViewTextBoxColumn47.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn47.HeaderText = "Id"
        GridViewTextBoxColumn47.IsVisible = False
        GridViewTextBoxColumn47.Name = "Id"
        GridViewTextBoxColumn48.FieldName = "AncillaryUserCompanyName"
        GridViewTextBoxColumn48.HeaderText = "Company Name"
        GridViewTextBoxColumn48.Name = "AncillaryUserCompanyName"
        GridViewTextBoxColumn48.Width = 120
        GridViewTextBoxColumn49.FieldName = "CancelReason"
        GridViewTextBoxColumn49.HeaderText = "Reason"
        GridViewTextBoxColumn49.Name = "CancelReason"
        GridViewTextBoxColumn49.Width = 120
        GridViewCommandColumn20.DefaultText = "Re-Open"
        GridViewCommandColumn20.HeaderText = ""
        GridViewCommandColumn20.MaxWidth = 75
        GridViewCommandColumn20.MinWidth = 75
        GridViewCommandColumn20.Name = "Reopen"
        GridViewCommandColumn20.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn20.UseDefaultText = True
        GridViewCommandColumn20.Width = 75
        Me.uxCanceledOrdersGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn45, GridViewTextBoxColumn46, GridViewTextBoxColumn47, GridViewTextBoxColumn48, GridViewTextBoxColumn49, GridViewCommandColumn20})
        Me.uxCanceledOrdersGrid.MasterTemplate.EnableFiltering = True
        Me.uxCanceledOrdersGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxCanceledOrdersGrid.MasterTemplate.ViewDefinition = TableViewDefinition8
        Me.uxCanceledOrdersGrid.Name = "uxCanceledOrdersGrid"
        Me.uxCanceledOrdersGrid.ReadOnly = True
        Me.uxCanceledOrdersGrid.ShowGroupPanel = False
        Me.uxCanceledOrdersGrid.ShowGroupPanelScrollbars = False
        Me.uxCanceledOrdersGrid.Size = New System.Drawing.Size(1229, 529)
        Me.uxCanceledOrdersGrid.TabIndex = 8
        '
        'uxReportsPageViewPage
        '
        Me.uxReportsPageViewPage.AutoSize = True
        Me.uxReportsPageViewPage.Controls.Add(Me.uxReportsGridView)
        Me.uxReportsPageViewPage.Controls.Add(Me.RadPanel1)
        Me.uxReportsPageViewPage.ItemSize = New System.Drawing.SizeF(137.0!, 31.0!)
        Me.uxReportsPageViewPage.Location = New System.Drawing.Point(10, 40)
        Me.uxReportsPageViewPage.Name = "uxReportsPageViewPage"
        Me.uxReportsPageViewPage.Size = New System.Drawing.Size(1229, 529)
        Me.uxReportsPageViewPage.Text = "Reports"
        Me.uxReportsPageViewPage.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        '
        'uxReportsGridView
        '
        Me.uxReportsGridView.AutoSizeRows = True
        Me.uxReportsGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxReportsGridView.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxReportsGridView.Location = New System.Drawing.Point(0, 41)
        '
        '
        '
        Me.uxReportsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxReportsGridView.MasterTemplate.AllowColumnChooser = False
        Me.uxReportsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxReportsGridView.MasterTemplate.AllowDeleteRow = False
        Me.uxReportsGridView.MasterTemplate.AllowDragToGroup = False
        Me.uxReportsGridView.MasterTemplate.AllowEditRow = False
        Me.uxReportsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn50.FieldName = "AgentFileNum"
        GridViewTextBoxColumn50.HeaderText = "File Number"
        GridViewTextBoxColumn50.Name = "FileNo"
        GridViewTextBoxColumn50.Width = 100
        GridViewTextBoxColumn51.FieldName = "CreatedDateTime"
        GridViewTextBoxColumn51.HeaderText = "Received Date"
        GridViewTextBoxColumn51.Name = "CreatedDateTime"
        GridViewTextBoxColumn51.Width = 100
        GridViewTextBoxColumn52.FieldName = "DueDate"
        GridViewTextBoxColumn52.HeaderText = "Due Date"
        GridViewTextBoxColumn52.Name = "DueDate"
        GridViewTextBoxColumn52.Width = 100
        GridViewTextBoxColumn53.FieldName = "SearchersName"
        GridViewTextBoxColumn53.HeaderText = "Searcher"
        GridViewTextBoxColumn53.Name = "SearchersName"
        GridViewTextBoxColumn53.Width = 100
        GridViewTextBoxColumn54.FieldName = "PropertyAddress"
        GridViewTextBoxColumn54.HeaderText = "Property Address"
        GridViewTextBoxColumn54.Name = "PropertyCityStateZip"
        GridViewTextBoxColumn54.Width = 120
        GridViewTextBoxColumn55.FieldName = "TitlePlantRequestID"
        GridViewTextBoxColumn55.HeaderText = "Id"
        GridViewTextBoxColumn55.IsVisible = False
        GridViewTextBoxColumn55.Name = "Id"
        Me.uxReportsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn50, GridViewTextBoxColumn51, GridViewTextBoxColumn52, GridViewTextBoxColumn53, GridViewTextBoxColumn54, GridViewTextBoxColumn55})
        Me.uxReportsGridView.MasterTemplate.EnableFiltering = True
        Me.uxReportsGridView.MasterTemplate.EnablePaging = True
        Me.uxReportsGridView.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxReportsGridView.MasterTemplate.ViewDefinition = TableViewDefinition9
        Me.uxReportsGridView.Name = "uxReportsGridView"
        Me.uxReportsGridView.ReadOnly = True
        Me.uxReportsGridView.ShowGroupPanel = False
        Me.uxReportsGridView.ShowGroupPanelScrollbars = False
        Me.uxReportsGridView.Size = New System.Drawing.Size(1229, 488)
        Me.uxReportsGridView.TabIndex = 18
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.uxExport)
        Me.RadPanel1.Controls.Add(Me.uxCompletedOrdersReportRadio)
        Me.RadPanel1.Controls.Add(Me.uxCanceledOrdersReportRadio)
        Me.RadPanel1.Controls.Add(Me.uxPrintReport)
        Me.RadPanel1.Controls.Add(Me.uxRunReportButton)
        Me.RadPanel1.Controls.Add(Me.RadLabel2)
        Me.RadPanel1.Controls.Add(Me.RadLabel1)
        Me.RadPanel1.Controls.Add(Me.uxThruDate)
        Me.RadPanel1.Controls.Add(Me.uxFromDate)
        Me.RadPanel1.Controls.Add(Me.uxUpdateOrdersReportRadio)
        Me.RadPanel1.Controls.Add(Me.uxCheckDownOrdersReportRadio)
        Me.RadPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RadPanel1.Location = New System.Drawing.Point(0, 0)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(1229, 41)
        Me.RadPanel1.TabIndex = 0
        '
        'uxExport
        '
        Me.uxExport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxExport.Location = New System.Drawing.Point(1104, 8)
        Me.uxExport.Name = "uxExport"
        Me.uxExport.Size = New System.Drawing.Size(80, 23)
        Me.uxExport.TabIndex = 17
        Me.uxExport.TabStop = False
        Me.uxExport.Text = "Export"
        '
        'uxCompletedOrdersReportRadio
        '
        Me.uxCompletedOrdersReportRadio.CheckState = System.Windows.Forms.CheckState.Checked
        Me.uxCompletedOrdersReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCompletedOrdersReportRadio.Location = New System.Drawing.Point(18, 1)
        Me.uxCompletedOrdersReportRadio.Name = "uxCompletedOrdersReportRadio"
        Me.uxCompletedOrdersReportRadio.Size = New System.Drawing.Size(173, 21)
        Me.uxCompletedOrdersReportRadio.TabIndex = 9
        Me.uxCompletedOrdersReportRadio.TabStop = False
        Me.uxCompletedOrdersReportRadio.Text = "Completed Orders Report"
        Me.uxCompletedOrdersReportRadio.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        '
        'uxCanceledOrdersReportRadio
        '
        Me.uxCanceledOrdersReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCanceledOrdersReportRadio.Location = New System.Drawing.Point(18, 18)
        Me.uxCanceledOrdersReportRadio.Name = "uxCanceledOrdersReportRadio"
        Me.uxCanceledOrdersReportRadio.Size = New System.Drawing.Size(162, 21)
        Me.uxCanceledOrdersReportRadio.TabIndex = 10
        Me.uxCanceledOrdersReportRadio.TabStop = False
        Me.uxCanceledOrdersReportRadio.Text = "Canceled Orders Report"
        '
        'uxPrintReport
        '
        Me.uxPrintReport.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPrintReport.Location = New System.Drawing.Point(1018, 8)
        Me.uxPrintReport.Name = "uxPrintReport"
        Me.uxPrintReport.Size = New System.Drawing.Size(80, 23)
        Me.uxPrintReport.TabIndex = 16
        Me.uxPrintReport.TabStop = False
        Me.uxPrintReport.Text = "Print"
        '
        'uxRunReportButton
        '
        Me.uxRunReportButton.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxRunReportButton.Location = New System.Drawing.Point(761, 8)
        Me.uxRunReportButton.Name = "uxRunReportButton"
        Me.uxRunReportButton.Size = New System.Drawing.Size(80, 23)
        Me.uxRunReportButton.TabIndex = 15
        Me.uxRunReportButton.Text = "Start"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel2.Location = New System.Drawing.Point(612, 9)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(37, 21)
        Me.RadLabel2.TabIndex = 14
        Me.RadLabel2.Text = "Thru:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadLabel1.Location = New System.Drawing.Point(457, 9)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(40, 21)
        Me.RadLabel1.TabIndex = 1
        Me.RadLabel1.Text = "From:"
        '
        'uxThruDate
        '
        Me.uxThruDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxThruDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxThruDate.Location = New System.Drawing.Point(651, 8)
        Me.uxThruDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxThruDate.Name = "uxThruDate"
        Me.uxThruDate.Size = New System.Drawing.Size(106, 23)
        Me.uxThruDate.TabIndex = 14
        Me.uxThruDate.TabStop = False
        Me.uxThruDate.Value = New Date(0L)
        '
        'uxFromDate
        '
        Me.uxFromDate.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxFromDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxFromDate.Location = New System.Drawing.Point(499, 8)
        Me.uxFromDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFromDate.Name = "uxFromDate"
        Me.uxFromDate.Size = New System.Drawing.Size(106, 23)
        Me.uxFromDate.TabIndex = 13
        Me.uxFromDate.TabStop = False
        Me.uxFromDate.Value = New Date(0L)
        '
        'uxUpdateOrdersReportRadio
        '
        Me.uxUpdateOrdersReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUpdateOrdersReportRadio.Location = New System.Drawing.Point(217, 1)
        Me.uxUpdateOrdersReportRadio.Name = "uxUpdateOrdersReportRadio"
        Me.uxUpdateOrdersReportRadio.Size = New System.Drawing.Size(183, 21)
        Me.uxUpdateOrdersReportRadio.TabIndex = 11
        Me.uxUpdateOrdersReportRadio.TabStop = False
        Me.uxUpdateOrdersReportRadio.Text = "Modification Orders Report"
        '
        'uxCheckDownOrdersReportRadio
        '
        Me.uxCheckDownOrdersReportRadio.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCheckDownOrdersReportRadio.Location = New System.Drawing.Point(217, 18)
        Me.uxCheckDownOrdersReportRadio.Name = "uxCheckDownOrdersReportRadio"
        Me.uxCheckDownOrdersReportRadio.Size = New System.Drawing.Size(151, 21)
        Me.uxCheckDownOrdersReportRadio.TabIndex = 12
        Me.uxCheckDownOrdersReportRadio.TabStop = False
        Me.uxCheckDownOrdersReportRadio.Text = "Update Orders Report"
        '
        'uxRefreshData
        '
        Me.uxRefreshData.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxRefreshData.Location = New System.Drawing.Point(1134, 3)
        Me.uxRefreshData.Name = "uxRefreshData"
        Me.uxRefreshData.Size = New System.Drawing.Size(110, 24)
        Me.uxRefreshData.TabIndex = 20
        Me.uxRefreshData.TabStop = False
        Me.uxRefreshData.Text = "Refresh Data"
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(-1281, 656)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 63
        Me._textControl.UserNames = Nothing
        '
        'RadPanel2
        '
        Me.RadPanel2.Controls.Add(Me.btnClosingCostEst)
        Me.RadPanel2.Controls.Add(Me.uxImport)
        Me.RadPanel2.Controls.Add(Me.uxRefreshData)
        Me.RadPanel2.Controls.Add(Me.uxManageUsers)
        Me.RadPanel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.RadPanel2.Location = New System.Drawing.Point(0, 580)
        Me.RadPanel2.Name = "RadPanel2"
        Me.RadPanel2.Size = New System.Drawing.Size(1250, 30)
        Me.RadPanel2.TabIndex = 64
        '
        'btnClosingCostEst
        '
        Me.btnClosingCostEst.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.btnClosingCostEst.Location = New System.Drawing.Point(736, 3)
        Me.btnClosingCostEst.Name = "btnClosingCostEst"
        Me.btnClosingCostEst.Size = New System.Drawing.Size(276, 24)
        Me.btnClosingCostEst.TabIndex = 22
        Me.btnClosingCostEst.TabStop = False
        Me.btnClosingCostEst.Text = "Get Orders from Closing Cost Estimator"
        '
        'uxImport
        '
        Me.uxImport.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxImport.Location = New System.Drawing.Point(3, 3)
        Me.uxImport.Name = "uxImport"
        Me.uxImport.Size = New System.Drawing.Size(141, 24)
        Me.uxImport.TabIndex = 21
        Me.uxImport.TabStop = False
        Me.uxImport.Text = "Import An Order"
        '
        'OrderExpressOrders
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1250, 610)
        Me.Controls.Add(Me._textControl)
        Me.Controls.Add(Me.uxMainPageView)
        Me.Controls.Add(Me.RadPanel2)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OrderExpressOrders"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Express Orders"
        CType(Me.uxManageUsers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMainPageView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxMainPageView.ResumeLayout(False)
        Me.uxMainPageView.PerformLayout()
        Me.uxNewOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxNewOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNewOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxInProgressOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxInProgressOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInProgressOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxUpdateOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxUpdateOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCheckDownOrderPageViewPage.ResumeLayout(False)
        CType(Me.uxCheckDownOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCheckDownOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCompletedOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxCompletedOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompletedOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxRejectedOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxRejectedOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRejectedOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxReviewCancelationPageViewPage.ResumeLayout(False)
        CType(Me.uxReviewCancelationGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReviewCancelationGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxCanceledOrdersPageViewPage.ResumeLayout(False)
        CType(Me.uxCanceledOrdersGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCanceledOrdersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxReportsPageViewPage.ResumeLayout(False)
        CType(Me.uxReportsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReportsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.uxExport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCompletedOrdersReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCanceledOrdersReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPrintReport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRunReportButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxThruDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFromDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUpdateOrdersReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCheckDownOrdersReportRadio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefreshData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel2.ResumeLayout(False)
        CType(Me.btnClosingCostEst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxImport, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
