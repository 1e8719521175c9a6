Partial Class frmErnstRates
    Inherits Telerik.WinControls.UI.RadForm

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
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim ColumnGroupsViewDefinition1 As Telerik.WinControls.UI.ColumnGroupsViewDefinition = New Telerik.WinControls.UI.ColumnGroupsViewDefinition()
        Dim GridViewColumnGroup1 As Telerik.WinControls.UI.GridViewColumnGroup = New Telerik.WinControls.UI.GridViewColumnGroup()
        Dim GridViewColumnGroupRow1 As Telerik.WinControls.UI.GridViewColumnGroupRow = New Telerik.WinControls.UI.GridViewColumnGroupRow()
        Dim GridViewColumnGroup2 As Telerik.WinControls.UI.GridViewColumnGroup = New Telerik.WinControls.UI.GridViewColumnGroup()
        Dim GridViewColumnGroupRow2 As Telerik.WinControls.UI.GridViewColumnGroupRow = New Telerik.WinControls.UI.GridViewColumnGroupRow()
        Dim GridViewColumnGroup3 As Telerik.WinControls.UI.GridViewColumnGroup = New Telerik.WinControls.UI.GridViewColumnGroup()
        Dim GridViewColumnGroupRow3 As Telerik.WinControls.UI.GridViewColumnGroupRow = New Telerik.WinControls.UI.GridViewColumnGroupRow()
        Dim GridViewColumnGroup4 As Telerik.WinControls.UI.GridViewColumnGroup = New Telerik.WinControls.UI.GridViewColumnGroup()
        Dim GridViewColumnGroupRow4 As Telerik.WinControls.UI.GridViewColumnGroupRow = New Telerik.WinControls.UI.GridViewColumnGroupRow()
        Dim GridViewColumnGroup5 As Telerik.WinControls.UI.GridViewColumnGroup = New Telerik.WinControls.UI.GridViewColumnGroup()
        Dim GridViewColumnGroupRow5 As Telerik.WinControls.UI.GridViewColumnGroupRow = New Telerik.WinControls.UI.GridViewColumnGroupRow()
        Dim GridViewTextBoxColumn9 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn10 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn11 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn12 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn13 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmErnstRates))
        Me.RadWizard1 = New Telerik.WinControls.UI.RadWizard()
        Me.WizardCompletionPage1 = New Telerik.WinControls.UI.WizardCompletionPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.uxCourier = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMailing = New Telerik.WinControls.UI.RadTextBox()
        Me.uxCashierCheck = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.lblChecksPayable = New Telerik.WinControls.UI.RadLabel()
        Me.Website = New System.Windows.Forms.LinkLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtFax = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.CFPBResultsGrid = New Telerik.WinControls.UI.RadGridView()
        Me.rgHudData = New Telerik.WinControls.UI.RadGridView()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.btnPriorRequests = New Telerik.WinControls.UI.RadButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.RadPanel1 = New Telerik.WinControls.UI.RadPanel()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.chkAssignment = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxRateType = New Telerik.WinControls.UI.RadDropDownList()
        Me.pnlAssingments = New Telerik.WinControls.UI.RadPanel()
        Me.txtNoOfAssignments = New IxmeFen.NumericControl()
        Me.txtAssignmentPages = New IxmeFen.NumericControl()
        Me.uxJurisdiction = New Telerik.WinControls.UI.RadDropDownList()
        Me.chkRelease = New Telerik.WinControls.UI.RadCheckBox()
        Me.rgMortgage = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPgesMtg = New IxmeFen.NumericControl()
        Me.txtLoanAmount = New IxmeFen.NumericControl()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.pnlReleases = New Telerik.WinControls.UI.RadPanel()
        Me.txtNoOfReleases = New IxmeFen.NumericControl()
        Me.txtReleasePages = New IxmeFen.NumericControl()
        Me.chkSubordination = New Telerik.WinControls.UI.RadCheckBox()
        Me.rgDeed = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.txtSalesPrice = New IxmeFen.NumericControl()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.txtPgesDeed = New IxmeFen.NumericControl()
        Me.pnlSubordination = New Telerik.WinControls.UI.RadPanel()
        Me.txtNoOfSubordination = New IxmeFen.NumericControl()
        Me.txtSubordPags = New IxmeFen.NumericControl()
        Me.pnlPOA = New Telerik.WinControls.UI.RadPanel()
        Me.txtPOAPages = New IxmeFen.NumericControl()
        Me.chkPOA = New Telerik.WinControls.UI.RadCheckBox()
        Me.pnlQuestions = New System.Windows.Forms.Panel()
        Me.tableQuestions = New System.Windows.Forms.TableLayoutPanel()
        Me.WizardWelcomePage1 = New Telerik.WinControls.UI.WizardWelcomePage()
        Me.WizardPage1 = New Telerik.WinControls.UI.WizardPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUserName = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.RadLabelElement2 = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        CType(Me.RadWizard1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadWizard1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.uxCourier, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMailing, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCashierCheck, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChecksPayable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFPBResultsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CFPBResultsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgHudData, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgHudData.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPriorRequests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadPanel1.SuspendLayout()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAssignment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRateType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlAssingments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAssingments.SuspendLayout()
        CType(Me.txtNoOfAssignments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssignmentPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJurisdiction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRelease, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgMortgage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgMortgage.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPgesMtg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlReleases, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReleases.SuspendLayout()
        CType(Me.txtNoOfReleases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReleasePages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSubordination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgDeed.SuspendLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPgesDeed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlSubordination, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSubordination.SuspendLayout()
        CType(Me.txtNoOfSubordination, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubordPags, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlPOA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPOA.SuspendLayout()
        CType(Me.txtPOAPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPOA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlQuestions.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RadWizard1
        '
        Me.RadWizard1.CausesValidation = False
        Me.RadWizard1.CompletionPage = Me.WizardCompletionPage1
        Me.RadWizard1.Controls.Add(Me.btnCredentials)
        Me.RadWizard1.Controls.Add(Me.btnPriorRequests)
        Me.RadWizard1.Controls.Add(Me.Panel1)
        Me.RadWizard1.Controls.Add(Me.pnlQuestions)
        Me.RadWizard1.Controls.Add(Me.Panel3)
        Me.RadWizard1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadWizard1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadWizard1.HideCompletionImage = True
        Me.RadWizard1.HideWelcomeImage = True
        Me.RadWizard1.Location = New System.Drawing.Point(3, 3)
        Me.RadWizard1.Name = "RadWizard1"
        Me.RadWizard1.PageHeaderIcon = CType(resources.GetObject("RadWizard1.PageHeaderIcon"), System.Drawing.Image)
        Me.RadWizard1.Pages.Add(Me.WizardWelcomePage1)
        Me.RadWizard1.Pages.Add(Me.WizardPage1)
        Me.RadWizard1.Pages.Add(Me.WizardCompletionPage1)
        Me.RadWizard1.Size = New System.Drawing.Size(804, 551)
        Me.RadWizard1.TabIndex = 0
        Me.RadWizard1.WelcomePage = Me.WizardWelcomePage1
        '
        'WizardCompletionPage1
        '
        Me.WizardCompletionPage1.ContentArea = Me.Panel3
        Me.WizardCompletionPage1.CustomizePageHeader = False
        Me.WizardCompletionPage1.Header = "Page header"
        Me.WizardCompletionPage1.Name = "WizardCompletionPage1"
        Me.WizardCompletionPage1.Title = ""
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.uxCourier)
        Me.Panel3.Controls.Add(Me.uxMailing)
        Me.Panel3.Controls.Add(Me.uxCashierCheck)
        Me.Panel3.Controls.Add(Me.RadLabel8)
        Me.Panel3.Controls.Add(Me.RadLabel5)
        Me.Panel3.Controls.Add(Me.lblChecksPayable)
        Me.Panel3.Controls.Add(Me.Website)
        Me.Panel3.Controls.Add(Me.RadLabel4)
        Me.Panel3.Controls.Add(Me.RadLabel3)
        Me.Panel3.Controls.Add(Me.txtFax)
        Me.Panel3.Controls.Add(Me.txtPhone)
        Me.Panel3.Controls.Add(Me.RadLabel2)
        Me.Panel3.Controls.Add(Me.RadLabel1)
        Me.Panel3.Controls.Add(Me.CFPBResultsGrid)
        Me.Panel3.Controls.Add(Me.rgHudData)
        Me.Panel3.Location = New System.Drawing.Point(0, 30)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(804, 473)
        Me.Panel3.TabIndex = 2
        '
        'uxCourier
        '
        Me.uxCourier.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxCourier.Location = New System.Drawing.Point(326, 21)
        Me.uxCourier.Multiline = True
        Me.uxCourier.Name = "uxCourier"
        Me.uxCourier.ReadOnly = True
        Me.uxCourier.RootElement.StretchVertically = True
        Me.uxCourier.Size = New System.Drawing.Size(263, 106)
        Me.uxCourier.TabIndex = 13
        CType(Me.uxCourier.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'uxMailing
        '
        Me.uxMailing.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxMailing.Location = New System.Drawing.Point(22, 19)
        Me.uxMailing.Multiline = True
        Me.uxMailing.Name = "uxMailing"
        Me.uxMailing.ReadOnly = True
        Me.uxMailing.RootElement.StretchVertically = True
        Me.uxMailing.Size = New System.Drawing.Size(263, 106)
        Me.uxMailing.TabIndex = 12
        CType(Me.uxMailing.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Hidden
        '
        'uxCashierCheck
        '
        Me.uxCashierCheck.Location = New System.Drawing.Point(8, 192)
        Me.uxCashierCheck.Multiline = True
        Me.uxCashierCheck.Name = "uxCashierCheck"
        Me.uxCashierCheck.ReadOnly = True
        Me.uxCashierCheck.RootElement.StretchVertically = True
        Me.uxCashierCheck.Size = New System.Drawing.Size(788, 49)
        Me.uxCashierCheck.TabIndex = 46
        CType(Me.uxCashierCheck.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel8.Location = New System.Drawing.Point(329, 1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(175, 22)
        Me.RadLabel8.TabIndex = 45
        Me.RadLabel8.Text = "Courier Delivery Address:"
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel5.Location = New System.Drawing.Point(22, 1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(161, 22)
        Me.RadLabel5.TabIndex = 14
        Me.RadLabel5.Text = "USPS Delivery Address:"
        '
        'lblChecksPayable
        '
        Me.lblChecksPayable.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.lblChecksPayable.Location = New System.Drawing.Point(373, 161)
        Me.lblChecksPayable.Name = "lblChecksPayable"
        Me.lblChecksPayable.Size = New System.Drawing.Size(71, 22)
        Me.lblChecksPayable.TabIndex = 11
        Me.lblChecksPayable.Text = "RadLabel5"
        '
        'Website
        '
        Me.Website.AutoSize = True
        Me.Website.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.Website.Location = New System.Drawing.Point(308, 135)
        Me.Website.Name = "Website"
        Me.Website.Size = New System.Drawing.Size(74, 19)
        Me.Website.TabIndex = 10
        Me.Website.TabStop = True
        Me.Website.Text = "LinkLabel1"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel4.Location = New System.Drawing.Point(236, 161)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(130, 22)
        Me.RadLabel4.TabIndex = 9
        Me.RadLabel4.Text = "Checks Payable to:"
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel3.Location = New System.Drawing.Point(236, 133)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(65, 22)
        Me.RadLabel3.TabIndex = 8
        Me.RadLabel3.Text = "Website:"
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtFax.Location = New System.Drawing.Point(64, 161)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(125, 26)
        Me.txtFax.TabIndex = 7
        CType(Me.txtFax.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'txtPhone
        '
        Me.txtPhone.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtPhone.Location = New System.Drawing.Point(64, 129)
        Me.txtPhone.Name = "txtPhone"
        Me.txtPhone.ReadOnly = True
        Me.txtPhone.Size = New System.Drawing.Size(125, 26)
        Me.txtPhone.TabIndex = 6
        CType(Me.txtPhone.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel2.Location = New System.Drawing.Point(8, 161)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(34, 22)
        Me.RadLabel2.TabIndex = 5
        Me.RadLabel2.Text = "Fax:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabel1.Location = New System.Drawing.Point(8, 133)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(53, 22)
        Me.RadLabel1.TabIndex = 4
        Me.RadLabel1.Text = "Phone:"
        '
        'CFPBResultsGrid
        '
        Me.CFPBResultsGrid.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CFPBResultsGrid.BackColor = System.Drawing.Color.White
        Me.CFPBResultsGrid.Cursor = System.Windows.Forms.Cursors.Default
        Me.CFPBResultsGrid.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.CFPBResultsGrid.ForeColor = System.Drawing.Color.Black
        Me.CFPBResultsGrid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.CFPBResultsGrid.Location = New System.Drawing.Point(8, 259)
        Me.CFPBResultsGrid.Margin = New System.Windows.Forms.Padding(8)
        '
        'CFPBResultsGrid.MasterTemplate
        '
        Me.CFPBResultsGrid.MasterTemplate.AllowAddNewRow = False
        Me.CFPBResultsGrid.MasterTemplate.AllowDeleteRow = False
        Me.CFPBResultsGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "DESCNAME"
        GridViewTextBoxColumn1.HeaderText = "E. Government Taxes and Fees"
        GridViewTextBoxColumn1.MinWidth = 12
        GridViewTextBoxColumn1.Name = "column1"
        GridViewTextBoxColumn1.ReadOnly = True
        GridViewTextBoxColumn1.Width = 278
        GridViewTextBoxColumn2.EnableExpressionEditor = False
        GridViewTextBoxColumn2.FieldName = "PAIDTOTAL"
        GridViewTextBoxColumn2.FormatString = "{0:C}"
        GridViewTextBoxColumn2.HeaderText = "Total"
        GridViewTextBoxColumn2.Name = "Total"
        GridViewTextBoxColumn2.ReadOnly = True
        GridViewTextBoxColumn3.EnableExpressionEditor = False
        GridViewTextBoxColumn3.FieldName = "PAIDATBUY"
        GridViewTextBoxColumn3.FormatString = "{0:C}"
        GridViewTextBoxColumn3.HeaderText = "At Closing"
        GridViewTextBoxColumn3.MinWidth = 12
        GridViewTextBoxColumn3.Name = "BuyerPaidAt"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 72
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PAIDPOCBUY"
        GridViewTextBoxColumn4.FormatString = "{0:C}"
        GridViewTextBoxColumn4.HeaderText = "Before Closing"
        GridViewTextBoxColumn4.MinWidth = 12
        GridViewTextBoxColumn4.Name = "BuyerPaidBefore"
        GridViewTextBoxColumn4.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn4.Width = 89
        GridViewTextBoxColumn5.EnableExpressionEditor = False
        GridViewTextBoxColumn5.FieldName = "PAIDATSEL"
        GridViewTextBoxColumn5.FormatString = "{0:C}"
        GridViewTextBoxColumn5.HeaderText = "At Closing"
        GridViewTextBoxColumn5.MinWidth = 12
        GridViewTextBoxColumn5.Name = "SellerPaidAt"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn5.Width = 72
        GridViewTextBoxColumn6.EnableExpressionEditor = False
        GridViewTextBoxColumn6.FieldName = "PAIDPOCSEL"
        GridViewTextBoxColumn6.FormatString = "{0:C}"
        GridViewTextBoxColumn6.HeaderText = "Before Closing"
        GridViewTextBoxColumn6.MinWidth = 12
        GridViewTextBoxColumn6.Name = "SellerPaidBefore"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn6.Width = 89
        GridViewTextBoxColumn7.EnableExpressionEditor = False
        GridViewTextBoxColumn7.FieldName = "PAIDLENDER"
        GridViewTextBoxColumn7.FormatString = "{0:C}"
        GridViewTextBoxColumn7.MinWidth = 12
        GridViewTextBoxColumn7.Name = "PaidByOthers"
        GridViewTextBoxColumn7.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn7.Width = 114
        GridViewTextBoxColumn8.EnableExpressionEditor = False
        GridViewTextBoxColumn8.FieldName = "Total"
        GridViewTextBoxColumn8.HeaderText = "column2"
        GridViewTextBoxColumn8.Name = "column2"
        Me.CFPBResultsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8})
        Me.CFPBResultsGrid.MasterTemplate.EnableGrouping = False
        GridViewColumnGroup1.Name = "group1"
        GridViewColumnGroupRow1.ColumnNames.Add("column1")
        GridViewColumnGroup1.Rows.Add(GridViewColumnGroupRow1)
        GridViewColumnGroup1.Text = ""
        GridViewColumnGroup2.Name = "group2"
        GridViewColumnGroupRow2.ColumnNames.Add("column2")
        GridViewColumnGroup2.Rows.Add(GridViewColumnGroupRow2)
        GridViewColumnGroup2.Text = "Group 1"
        GridViewColumnGroup3.Name = "BuyerPaid"
        GridViewColumnGroupRow3.ColumnNames.Add("BuyerPaidAt")
        GridViewColumnGroupRow3.ColumnNames.Add("BuyerPaidBefore")
        GridViewColumnGroup3.Rows.Add(GridViewColumnGroupRow3)
        GridViewColumnGroup3.Text = "Buyer Paid"
        GridViewColumnGroup4.Name = "SellerPaid"
        GridViewColumnGroupRow4.ColumnNames.Add("SellerPaidAt")
        GridViewColumnGroupRow4.ColumnNames.Add("SellerPaidBefore")
        GridViewColumnGroup4.Rows.Add(GridViewColumnGroupRow4)
        GridViewColumnGroup4.Text = "Seller Paid"
        GridViewColumnGroup5.Name = "group4"
        GridViewColumnGroupRow5.ColumnNames.Add("PaidByOthers")
        GridViewColumnGroup5.Rows.Add(GridViewColumnGroupRow5)
        GridViewColumnGroup5.Text = "Paid By Lender"
        ColumnGroupsViewDefinition1.ColumnGroups.Add(GridViewColumnGroup1)
        ColumnGroupsViewDefinition1.ColumnGroups.Add(GridViewColumnGroup2)
        ColumnGroupsViewDefinition1.ColumnGroups.Add(GridViewColumnGroup3)
        ColumnGroupsViewDefinition1.ColumnGroups.Add(GridViewColumnGroup4)
        ColumnGroupsViewDefinition1.ColumnGroups.Add(GridViewColumnGroup5)
        Me.CFPBResultsGrid.MasterTemplate.ViewDefinition = ColumnGroupsViewDefinition1
        Me.CFPBResultsGrid.Name = "CFPBResultsGrid"
        Me.CFPBResultsGrid.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CFPBResultsGrid.Size = New System.Drawing.Size(788, 210)
        Me.CFPBResultsGrid.TabIndex = 0
        '
        'rgHudData
        '
        Me.rgHudData.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.rgHudData.Location = New System.Drawing.Point(3, 247)
        '
        'rgHudData.MasterTemplate
        '
        Me.rgHudData.MasterTemplate.AllowAddNewRow = False
        Me.rgHudData.MasterTemplate.AllowDeleteRow = False
        Me.rgHudData.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn9.FieldName = "LineNo"
        GridViewTextBoxColumn9.HeaderText = "Line"
        GridViewTextBoxColumn9.Name = "LineNo"
        GridViewTextBoxColumn9.ReadOnly = True
        GridViewTextBoxColumn9.Width = 52
        GridViewTextBoxColumn10.FieldName = "Description"
        GridViewTextBoxColumn10.HeaderText = "Description"
        GridViewTextBoxColumn10.Name = "Description"
        GridViewTextBoxColumn10.ReadOnly = True
        GridViewTextBoxColumn10.Width = 475
        GridViewTextBoxColumn11.FieldName = "Amount"
        GridViewTextBoxColumn11.FormatString = "{0:C}"
        GridViewTextBoxColumn11.HeaderText = "Total"
        GridViewTextBoxColumn11.Name = "Amount"
        GridViewTextBoxColumn11.ReadOnly = True
        GridViewTextBoxColumn11.Width = 86
        GridViewTextBoxColumn12.FieldName = "BuyerPaid"
        GridViewTextBoxColumn12.FormatString = "{0:C}"
        GridViewTextBoxColumn12.HeaderText = "Buyer"
        GridViewTextBoxColumn12.Name = "BuyerPaid"
        GridViewTextBoxColumn12.Width = 86
        GridViewTextBoxColumn13.FieldName = "SellerPaid"
        GridViewTextBoxColumn13.FormatString = "{0:C}"
        GridViewTextBoxColumn13.HeaderText = "Seller"
        GridViewTextBoxColumn13.Name = "SellerPaid"
        GridViewTextBoxColumn13.Width = 81
        Me.rgHudData.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn9, GridViewTextBoxColumn10, GridViewTextBoxColumn11, GridViewTextBoxColumn12, GridViewTextBoxColumn13})
        Me.rgHudData.MasterTemplate.EnableGrouping = False
        Me.rgHudData.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.rgHudData.Name = "rgHudData"
        Me.rgHudData.Size = New System.Drawing.Size(797, 244)
        Me.rgHudData.TabIndex = 1
        '
        'btnCredentials
        '
        Me.btnCredentials.BackColor = System.Drawing.Color.Transparent
        Me.btnCredentials.Image = CType(resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.Location = New System.Drawing.Point(772, -1)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(35, 36)
        Me.btnCredentials.TabIndex = 4
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = CType(resources.GetObject("resource.Image"), System.Drawing.Image)
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Text = ""
        CType(Me.btnCredentials.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).ToolTipText = "View/Update Ernst Credentials"
        CType(Me.btnCredentials.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'btnPriorRequests
        '
        Me.btnPriorRequests.Location = New System.Drawing.Point(3, 520)
        Me.btnPriorRequests.Name = "btnPriorRequests"
        Me.btnPriorRequests.Size = New System.Drawing.Size(110, 24)
        Me.btnPriorRequests.TabIndex = 3
        Me.btnPriorRequests.Text = "Prior Requests"
        Me.btnPriorRequests.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.RadPanel1)
        Me.Panel1.Location = New System.Drawing.Point(0, 56)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(804, 447)
        Me.Panel1.TabIndex = 0
        '
        'RadPanel1
        '
        Me.RadPanel1.Controls.Add(Me.RadLabel12)
        Me.RadPanel1.Controls.Add(Me.RadLabel15)
        Me.RadPanel1.Controls.Add(Me.chkAssignment)
        Me.RadPanel1.Controls.Add(Me.uxRateType)
        Me.RadPanel1.Controls.Add(Me.pnlAssingments)
        Me.RadPanel1.Controls.Add(Me.uxJurisdiction)
        Me.RadPanel1.Controls.Add(Me.chkRelease)
        Me.RadPanel1.Controls.Add(Me.rgMortgage)
        Me.RadPanel1.Controls.Add(Me.pnlReleases)
        Me.RadPanel1.Controls.Add(Me.chkSubordination)
        Me.RadPanel1.Controls.Add(Me.rgDeed)
        Me.RadPanel1.Controls.Add(Me.pnlSubordination)
        Me.RadPanel1.Controls.Add(Me.pnlPOA)
        Me.RadPanel1.Controls.Add(Me.chkPOA)
        Me.RadPanel1.Location = New System.Drawing.Point(20, 18)
        Me.RadPanel1.Name = "RadPanel1"
        Me.RadPanel1.Size = New System.Drawing.Size(764, 412)
        Me.RadPanel1.TabIndex = 44
        '
        'RadLabel12
        '
        Me.RadLabel12.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel12.Location = New System.Drawing.Point(3, 3)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(80, 22)
        Me.RadLabel12.TabIndex = 29
        Me.RadLabel12.Text = "Jurisdiction:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel15.Location = New System.Drawing.Point(300, 4)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(71, 22)
        Me.RadLabel15.TabIndex = 43
        Me.RadLabel15.Text = "Rate Type:"
        '
        'chkAssignment
        '
        Me.chkAssignment.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.chkAssignment.Location = New System.Drawing.Point(14, 193)
        Me.chkAssignment.Name = "chkAssignment"
        Me.chkAssignment.Size = New System.Drawing.Size(94, 22)
        Me.chkAssignment.TabIndex = 31
        Me.chkAssignment.Text = "Assignment"
        '
        'uxRateType
        '
        Me.uxRateType.DropDownAnimationEnabled = False
        Me.uxRateType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxRateType.Location = New System.Drawing.Point(376, 4)
        Me.uxRateType.Name = "uxRateType"
        Me.uxRateType.Size = New System.Drawing.Size(156, 20)
        Me.uxRateType.TabIndex = 42
        Me.uxRateType.Text = "RadDropDownList1"
        '
        'pnlAssingments
        '
        Me.pnlAssingments.Controls.Add(Me.txtNoOfAssignments)
        Me.pnlAssingments.Controls.Add(Me.txtAssignmentPages)
        Me.pnlAssingments.Location = New System.Drawing.Point(128, 190)
        Me.pnlAssingments.Name = "pnlAssingments"
        Me.pnlAssingments.Size = New System.Drawing.Size(234, 32)
        Me.pnlAssingments.TabIndex = 32
        Me.pnlAssingments.Visible = False
        '
        'txtNoOfAssignments
        '
        Me.txtNoOfAssignments.BlankifZero = True
        Me.txtNoOfAssignments.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfAssignments.Location = New System.Drawing.Point(123, 7)
        Me.txtNoOfAssignments.Mask = "d"
        Me.txtNoOfAssignments.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtNoOfAssignments.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtNoOfAssignments.Name = "txtNoOfAssignments"
        Me.txtNoOfAssignments.NullText = "# of Assignments"
        Me.txtNoOfAssignments.RedIfNegative = True
        Me.txtNoOfAssignments.RightJustified = True
        Me.txtNoOfAssignments.Size = New System.Drawing.Size(99, 20)
        Me.txtNoOfAssignments.TabIndex = 13
        Me.txtNoOfAssignments.TabStop = False
        Me.txtNoOfAssignments.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAssignmentPages
        '
        Me.txtAssignmentPages.BlankifZero = True
        Me.txtAssignmentPages.ForeColor = System.Drawing.Color.Black
        Me.txtAssignmentPages.Location = New System.Drawing.Point(10, 7)
        Me.txtAssignmentPages.Mask = "d"
        Me.txtAssignmentPages.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtAssignmentPages.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtAssignmentPages.Name = "txtAssignmentPages"
        Me.txtAssignmentPages.NullText = "Pages"
        Me.txtAssignmentPages.RedIfNegative = True
        Me.txtAssignmentPages.RightJustified = True
        Me.txtAssignmentPages.Size = New System.Drawing.Size(99, 20)
        Me.txtAssignmentPages.TabIndex = 11
        Me.txtAssignmentPages.TabStop = False
        Me.txtAssignmentPages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'uxJurisdiction
        '
        Me.uxJurisdiction.DropDownAnimationEnabled = False
        Me.uxJurisdiction.Location = New System.Drawing.Point(89, 2)
        Me.uxJurisdiction.Name = "uxJurisdiction"
        Me.uxJurisdiction.ReadOnly = True
        Me.uxJurisdiction.Size = New System.Drawing.Size(195, 20)
        Me.uxJurisdiction.TabIndex = 30
        '
        'chkRelease
        '
        Me.chkRelease.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.chkRelease.Location = New System.Drawing.Point(15, 248)
        Me.chkRelease.Name = "chkRelease"
        Me.chkRelease.Size = New System.Drawing.Size(68, 22)
        Me.chkRelease.TabIndex = 33
        Me.chkRelease.Text = "Release"
        '
        'rgMortgage
        '
        Me.rgMortgage.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgMortgage.Controls.Add(Me.RadLabel6)
        Me.rgMortgage.Controls.Add(Me.txtPgesMtg)
        Me.rgMortgage.Controls.Add(Me.txtLoanAmount)
        Me.rgMortgage.Controls.Add(Me.RadLabel7)
        Me.rgMortgage.HeaderText = "Mortgage"
        Me.rgMortgage.Location = New System.Drawing.Point(3, 44)
        Me.rgMortgage.Name = "rgMortgage"
        Me.rgMortgage.Size = New System.Drawing.Size(517, 65)
        Me.rgMortgage.TabIndex = 41
        Me.rgMortgage.Text = "Mortgage"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel6.Location = New System.Drawing.Point(11, 23)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel6.TabIndex = 2
        Me.RadLabel6.Text = "No. Of Pages:"
        '
        'txtPgesMtg
        '
        Me.txtPgesMtg.BlankifZero = True
        Me.txtPgesMtg.ForeColor = System.Drawing.Color.Black
        Me.txtPgesMtg.Location = New System.Drawing.Point(109, 23)
        Me.txtPgesMtg.Mask = "d"
        Me.txtPgesMtg.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtPgesMtg.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtPgesMtg.Name = "txtPgesMtg"
        Me.txtPgesMtg.RedIfNegative = True
        Me.txtPgesMtg.RightJustified = True
        Me.txtPgesMtg.Size = New System.Drawing.Size(99, 20)
        Me.txtPgesMtg.TabIndex = 3
        Me.txtPgesMtg.TabStop = False
        Me.txtPgesMtg.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLoanAmount
        '
        Me.txtLoanAmount.BlankifZero = True
        Me.txtLoanAmount.ForeColor = System.Drawing.Color.Black
        Me.txtLoanAmount.Location = New System.Drawing.Point(353, 24)
        Me.txtLoanAmount.Mask = "n"
        Me.txtLoanAmount.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtLoanAmount.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtLoanAmount.Name = "txtLoanAmount"
        Me.txtLoanAmount.RedIfNegative = True
        Me.txtLoanAmount.RightJustified = True
        Me.txtLoanAmount.Size = New System.Drawing.Size(134, 20)
        Me.txtLoanAmount.TabIndex = 5
        Me.txtLoanAmount.TabStop = False
        Me.txtLoanAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel7.Location = New System.Drawing.Point(224, 24)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(126, 22)
        Me.RadLabel7.TabIndex = 4
        Me.RadLabel7.Text = "Mortgage Amount:"
        '
        'pnlReleases
        '
        Me.pnlReleases.Controls.Add(Me.txtNoOfReleases)
        Me.pnlReleases.Controls.Add(Me.txtReleasePages)
        Me.pnlReleases.Location = New System.Drawing.Point(127, 241)
        Me.pnlReleases.Name = "pnlReleases"
        Me.pnlReleases.Size = New System.Drawing.Size(234, 36)
        Me.pnlReleases.TabIndex = 34
        Me.pnlReleases.Visible = False
        '
        'txtNoOfReleases
        '
        Me.txtNoOfReleases.BlankifZero = True
        Me.txtNoOfReleases.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfReleases.Location = New System.Drawing.Point(123, 7)
        Me.txtNoOfReleases.Mask = "d"
        Me.txtNoOfReleases.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtNoOfReleases.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtNoOfReleases.Name = "txtNoOfReleases"
        Me.txtNoOfReleases.NullText = "# of Releases"
        Me.txtNoOfReleases.RedIfNegative = True
        Me.txtNoOfReleases.RightJustified = True
        Me.txtNoOfReleases.Size = New System.Drawing.Size(99, 20)
        Me.txtNoOfReleases.TabIndex = 9
        Me.txtNoOfReleases.TabStop = False
        Me.txtNoOfReleases.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtReleasePages
        '
        Me.txtReleasePages.BlankifZero = True
        Me.txtReleasePages.ForeColor = System.Drawing.Color.Black
        Me.txtReleasePages.Location = New System.Drawing.Point(10, 7)
        Me.txtReleasePages.Mask = "d"
        Me.txtReleasePages.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtReleasePages.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtReleasePages.Name = "txtReleasePages"
        Me.txtReleasePages.NullText = "Pages"
        Me.txtReleasePages.RedIfNegative = True
        Me.txtReleasePages.RightJustified = True
        Me.txtReleasePages.Size = New System.Drawing.Size(99, 20)
        Me.txtReleasePages.TabIndex = 7
        Me.txtReleasePages.TabStop = False
        Me.txtReleasePages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkSubordination
        '
        Me.chkSubordination.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.chkSubordination.Location = New System.Drawing.Point(15, 305)
        Me.chkSubordination.Name = "chkSubordination"
        Me.chkSubordination.Size = New System.Drawing.Size(109, 22)
        Me.chkSubordination.TabIndex = 36
        Me.chkSubordination.Text = "Subordination"
        '
        'rgDeed
        '
        Me.rgDeed.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgDeed.Controls.Add(Me.RadLabel14)
        Me.rgDeed.Controls.Add(Me.txtSalesPrice)
        Me.rgDeed.Controls.Add(Me.RadLabel13)
        Me.rgDeed.Controls.Add(Me.txtPgesDeed)
        Me.rgDeed.HeaderText = "Deed"
        Me.rgDeed.Location = New System.Drawing.Point(3, 117)
        Me.rgDeed.Name = "rgDeed"
        Me.rgDeed.Size = New System.Drawing.Size(517, 59)
        Me.rgDeed.TabIndex = 40
        Me.rgDeed.Text = "Deed"
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel14.Location = New System.Drawing.Point(243, 20)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(72, 22)
        Me.RadLabel14.TabIndex = 4
        Me.RadLabel14.Text = "Sales Price"
        '
        'txtSalesPrice
        '
        Me.txtSalesPrice.BlankifZero = True
        Me.txtSalesPrice.ForeColor = System.Drawing.Color.Black
        Me.txtSalesPrice.Location = New System.Drawing.Point(321, 23)
        Me.txtSalesPrice.Mask = "n"
        Me.txtSalesPrice.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtSalesPrice.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtSalesPrice.Name = "txtSalesPrice"
        Me.txtSalesPrice.RedIfNegative = True
        Me.txtSalesPrice.RightJustified = True
        Me.txtSalesPrice.Size = New System.Drawing.Size(133, 20)
        Me.txtSalesPrice.TabIndex = 5
        Me.txtSalesPrice.TabStop = False
        Me.txtSalesPrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel13.Location = New System.Drawing.Point(11, 20)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(91, 22)
        Me.RadLabel13.TabIndex = 2
        Me.RadLabel13.Text = "No. Of Pages:"
        '
        'txtPgesDeed
        '
        Me.txtPgesDeed.BlankifZero = True
        Me.txtPgesDeed.ForeColor = System.Drawing.Color.Black
        Me.txtPgesDeed.Location = New System.Drawing.Point(109, 20)
        Me.txtPgesDeed.Mask = "d"
        Me.txtPgesDeed.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtPgesDeed.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtPgesDeed.Name = "txtPgesDeed"
        Me.txtPgesDeed.RedIfNegative = True
        Me.txtPgesDeed.RightJustified = True
        Me.txtPgesDeed.Size = New System.Drawing.Size(99, 20)
        Me.txtPgesDeed.TabIndex = 3
        Me.txtPgesDeed.TabStop = False
        Me.txtPgesDeed.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlSubordination
        '
        Me.pnlSubordination.Controls.Add(Me.txtNoOfSubordination)
        Me.pnlSubordination.Controls.Add(Me.txtSubordPags)
        Me.pnlSubordination.Location = New System.Drawing.Point(126, 296)
        Me.pnlSubordination.Name = "pnlSubordination"
        Me.pnlSubordination.Size = New System.Drawing.Size(248, 34)
        Me.pnlSubordination.TabIndex = 37
        Me.pnlSubordination.Visible = False
        '
        'txtNoOfSubordination
        '
        Me.txtNoOfSubordination.BlankifZero = True
        Me.txtNoOfSubordination.ForeColor = System.Drawing.Color.Black
        Me.txtNoOfSubordination.Location = New System.Drawing.Point(115, 7)
        Me.txtNoOfSubordination.Mask = "d"
        Me.txtNoOfSubordination.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtNoOfSubordination.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtNoOfSubordination.Name = "txtNoOfSubordination"
        Me.txtNoOfSubordination.NullText = "# of Subordination"
        Me.txtNoOfSubordination.RedIfNegative = True
        Me.txtNoOfSubordination.RightJustified = True
        Me.txtNoOfSubordination.Size = New System.Drawing.Size(119, 20)
        Me.txtNoOfSubordination.TabIndex = 9
        Me.txtNoOfSubordination.TabStop = False
        Me.txtNoOfSubordination.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSubordPags
        '
        Me.txtSubordPags.BlankifZero = True
        Me.txtSubordPags.ForeColor = System.Drawing.Color.Black
        Me.txtSubordPags.Location = New System.Drawing.Point(10, 7)
        Me.txtSubordPags.Mask = "d"
        Me.txtSubordPags.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtSubordPags.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtSubordPags.Name = "txtSubordPags"
        Me.txtSubordPags.NullText = "Pages"
        Me.txtSubordPags.RedIfNegative = True
        Me.txtSubordPags.RightJustified = True
        Me.txtSubordPags.Size = New System.Drawing.Size(99, 20)
        Me.txtSubordPags.TabIndex = 7
        Me.txtSubordPags.TabStop = False
        Me.txtSubordPags.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'pnlPOA
        '
        Me.pnlPOA.Controls.Add(Me.txtPOAPages)
        Me.pnlPOA.Location = New System.Drawing.Point(126, 348)
        Me.pnlPOA.Name = "pnlPOA"
        Me.pnlPOA.Size = New System.Drawing.Size(118, 35)
        Me.pnlPOA.TabIndex = 39
        Me.pnlPOA.Visible = False
        '
        'txtPOAPages
        '
        Me.txtPOAPages.BlankifZero = True
        Me.txtPOAPages.ForeColor = System.Drawing.Color.Black
        Me.txtPOAPages.Location = New System.Drawing.Point(10, 7)
        Me.txtPOAPages.Mask = "d"
        Me.txtPOAPages.MaskType = Telerik.WinControls.UI.MaskType.Numeric
        Me.txtPOAPages.MaxValue = New Decimal(New Integer() {1215752191, 23, 0, 131072})
        Me.txtPOAPages.Name = "txtPOAPages"
        Me.txtPOAPages.NullText = "Pages"
        Me.txtPOAPages.RedIfNegative = True
        Me.txtPOAPages.RightJustified = True
        Me.txtPOAPages.Size = New System.Drawing.Size(99, 20)
        Me.txtPOAPages.TabIndex = 7
        Me.txtPOAPages.TabStop = False
        Me.txtPOAPages.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'chkPOA
        '
        Me.chkPOA.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.chkPOA.Location = New System.Drawing.Point(14, 343)
        Me.chkPOA.Name = "chkPOA"
        Me.chkPOA.Size = New System.Drawing.Size(86, 40)
        Me.chkPOA.TabIndex = 38
        Me.chkPOA.Text = "Power of " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Attorney"
        '
        'pnlQuestions
        '
        Me.pnlQuestions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlQuestions.AutoScroll = True
        Me.pnlQuestions.BackColor = System.Drawing.Color.White
        Me.pnlQuestions.Controls.Add(Me.tableQuestions)
        Me.pnlQuestions.Location = New System.Drawing.Point(0, 64)
        Me.pnlQuestions.Name = "pnlQuestions"
        Me.pnlQuestions.Size = New System.Drawing.Size(804, 439)
        Me.pnlQuestions.TabIndex = 1
        '
        'tableQuestions
        '
        Me.tableQuestions.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tableQuestions.AutoScroll = True
        Me.tableQuestions.AutoSize = True
        Me.tableQuestions.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tableQuestions.BackColor = System.Drawing.Color.White
        Me.tableQuestions.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tableQuestions.ColumnCount = 3
        Me.tableQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 88.88889!))
        Me.tableQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 11.11111!))
        Me.tableQuestions.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 58.0!))
        Me.tableQuestions.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.tableQuestions.Location = New System.Drawing.Point(0, 2)
        Me.tableQuestions.MinimumSize = New System.Drawing.Size(200, 100)
        Me.tableQuestions.Name = "tableQuestions"
        Me.tableQuestions.RowCount = 6
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableQuestions.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tableQuestions.Size = New System.Drawing.Size(733, 100)
        Me.tableQuestions.TabIndex = 13
        '
        'WizardWelcomePage1
        '
        Me.WizardWelcomePage1.ContentArea = Me.Panel1
        Me.WizardWelcomePage1.Header = "Page header"
        Me.WizardWelcomePage1.Name = "WizardWelcomePage1"
        Me.WizardWelcomePage1.Title = "Ernst Rates"
        '
        'WizardPage1
        '
        Me.WizardPage1.ContentArea = Me.pnlQuestions
        Me.WizardPage1.Header = ""
        Me.WizardPage1.Name = "WizardPage1"
        Me.WizardPage1.Title = "Questions"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.RadStatusStrip1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.RadWizard1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(810, 587)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.RadLabelElement1, Me.uxUserName, Me.CommandBarSeparator1, Me.RadLabelElement2, Me.uxPartnerLogin})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(3, 560)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(804, 30)
        Me.RadStatusStrip1.TabIndex = 0
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, False)
        Me.RadLabelElement1.Text = "User:"
        Me.RadLabelElement1.TextWrap = True
        '
        'uxUserName
        '
        Me.uxUserName.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxUserName.Name = "uxUserName"
        Me.RadStatusStrip1.SetSpring(Me.uxUserName, False)
        Me.uxUserName.Text = ""
        Me.uxUserName.TextWrap = True
        '
        'CommandBarSeparator1
        '
        Me.CommandBarSeparator1.Name = "CommandBarSeparator1"
        Me.RadStatusStrip1.SetSpring(Me.CommandBarSeparator1, False)
        Me.CommandBarSeparator1.VisibleInOverflowMenu = False
        '
        'RadLabelElement2
        '
        Me.RadLabelElement2.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.RadLabelElement2.Name = "RadLabelElement2"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement2, False)
        Me.RadLabelElement2.Text = "Login:"
        Me.RadLabelElement2.TextWrap = True
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = ""
        Me.uxPartnerLogin.TextWrap = True
        '
        'frmErnstRates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(810, 587)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.MaximizeBox = False
        Me.Name = "frmErnstRates"
        Me.RootElement.ApplyShapeToControl = True
        Me.Text = "Ernst Rates"
        CType(Me.RadWizard1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadWizard1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.uxCourier, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMailing, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCashierCheck, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChecksPayable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CFPBResultsGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CFPBResultsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgHudData.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgHudData, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPriorRequests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.RadPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadPanel1.ResumeLayout(False)
        Me.RadPanel1.PerformLayout()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAssignment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRateType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlAssingments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAssingments.ResumeLayout(False)
        Me.pnlAssingments.PerformLayout()
        CType(Me.txtNoOfAssignments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssignmentPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJurisdiction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRelease, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgMortgage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgMortgage.ResumeLayout(False)
        Me.rgMortgage.PerformLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPgesMtg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlReleases, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReleases.ResumeLayout(False)
        Me.pnlReleases.PerformLayout()
        CType(Me.txtNoOfReleases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReleasePages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSubordination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgDeed, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgDeed.ResumeLayout(False)
        Me.rgDeed.PerformLayout()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPgesDeed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlSubordination, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSubordination.ResumeLayout(False)
        Me.pnlSubordination.PerformLayout()
        CType(Me.txtNoOfSubordination, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubordPags, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlPOA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPOA.ResumeLayout(False)
        Me.pnlPOA.PerformLayout()
        CType(Me.txtPOAPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPOA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQuestions.ResumeLayout(False)
        Me.pnlQuestions.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
