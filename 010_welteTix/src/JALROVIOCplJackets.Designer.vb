Partial Public Class JALROVIOCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(JALROVIOCplJackets))
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn2 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor1 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewDateTimeColumn = New Telerik.WinControls.UI.GridViewDateTimeColumn()
        Dim GridViewTextBoxColumn5 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn6 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn7 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn8 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn3 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn4 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn5 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim GridViewCommandColumn6 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim SortDescriptor2 As Telerik.WinControls.Data.SortDescriptor = New Telerik.WinControls.Data.SortDescriptor()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.uxCplRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.uxJacketsRadioButton = New Telerik.WinControls.UI.RadRadioButton()
        Me.btnGetCPL = New Telerik.WinControls.UI.RadButton()
        Me.ckMissouriCPL = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxInitializeWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.rgCPLAddtlParties = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnClearAttorney = New Telerik.WinControls.UI.RadButton()
        Me.btnClearSecondParty = New Telerik.WinControls.UI.RadButton()
        Me.lblCPL2ndParty = New Telerik.WinControls.UI.RadLabel()
        Me.btnSelectApprovedAttorney = New Telerik.WinControls.UI.RadButton()
        Me.lblApprovedAttorneyText = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingAttorney = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblClosingAtty = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.btn2ndParty = New Telerik.WinControls.UI.RadButton()
        Me.rgSignatories = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxSignatories = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxCoveredParties = New Telerik.WinControls.UI.RadCheckedListBox()
        Me.lblClosingDate = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.uxLetterType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentsGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxDocsWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxOrdersGroupBox = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrdersGridView = New Telerik.WinControls.UI.RadGridView()
        Me.uxOrdersWaitingBar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip()
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.s = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator()
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement()
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement()
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAddtlInfo = New System.Windows.Forms.WebBrowser()
        Me.uxJacketSignatory = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxJacketTypes = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.UxFirm = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxUnderwriter = New Telerik.WinControls.UI.RadDropDownList()
        Me.uxOffice = New Telerik.WinControls.UI.RadDropDownList()
        Me.btnGetJacket = New Telerik.WinControls.UI.RadButton()
        Me.pnlJacket = New Telerik.WinControls.UI.RadPanel()
        Me.txtVestedBorrowers = New Telerik.WinControls.UI.RadTextBox()
        Me.ckUseVestedBorrower = New Telerik.WinControls.UI.RadCheckBox()
        Me.pnlJacketInfo = New Telerik.WinControls.UI.RadPanel()
        Me.popupVoid = New Telerik.WinControls.UI.RadPopupContainer()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.btnCancelVoid = New Telerik.WinControls.UI.RadButton()
        Me.btnVoid = New Telerik.WinControls.UI.RadButton()
        Me.txtVoidReason = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.wbEndorsements = New System.Windows.Forms.WebBrowser()
        Me.pnlCPL = New Telerik.WinControls.UI.RadPanel()
        Me.btnCredsCPL = New Telerik.WinControls.UI.RadButton()
        Me.clSavetoAgentNet = New Telerik.WinControls.UI.RadCheckBox()
        Me.uxLenders = New Telerik.WinControls.UI.RadButton()
        Me.uxLenderParty = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.txtLoanNum = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.txtCPLAddress = New Telerik.WinControls.UI.RadTextBox()
        Me.ckUseCPLAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnRemit = New Telerik.WinControls.UI.RadButton()
        Me.pnlCPLLender = New Telerik.WinControls.UI.RadPanel()
        Me.uxUWR = New Telerik.WinControls.UI.RadRadioButton()
        Me.pnlUWR = New Telerik.WinControls.UI.RadPanel()
        Me.btnViewRequest = New Telerik.WinControls.UI.RadButton()
        Me.uxUWRWaitingbar = New Telerik.WinControls.UI.RadWaitingBar()
        Me.DotsRingWaitingBarIndicatorElement4 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxCreateRequest = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.txtRequestName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxTotalLiability = New Telerik.WinControls.UI.RadSpinEditor()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingdateUWR = New Telerik.WinControls.UI.RadDateTimePicker()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnGetCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckMissouriCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgCPLAddtlParties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgCPLAddtlParties.SuspendLayout()
        CType(Me.btnClearAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnClearSecondParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCPL2ndParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSelectApprovedAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblApprovedAttorneyText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingAttorney, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosingAtty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btn2ndParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rgSignatories, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.rgSignatories.SuspendLayout()
        CType(Me.uxSignatories, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.uxCoveredParties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLetterType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxDocumentsGridView.SuspendLayout()
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGroupBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGroupBox.SuspendLayout()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxOrdersGridView.SuspendLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketSignatory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxJacketTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.UxFirm, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnGetJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlJacket, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJacket.SuspendLayout()
        CType(Me.txtVestedBorrowers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseVestedBorrower, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlJacketInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlJacketInfo.SuspendLayout()
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupVoid.PanelContainer.SuspendLayout()
        Me.popupVoid.SuspendLayout()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVoidReason, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCPL.SuspendLayout()
        CType(Me.btnCredsCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.clSavetoAgentNet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenders, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderParty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanNum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnRemit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlCPLLender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCPLLender.SuspendLayout()
        CType(Me.uxUWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlUWR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlUWR.SuspendLayout()
        CType(Me.btnViewRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxUWRWaitingbar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxCreateRequest, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRequestName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxTotalLiability, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingdateUWR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'uxCplRadioButton
        '
        Me.uxCplRadioButton.AutoSize = False
        Me.uxCplRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxCplRadioButton.Location = New System.Drawing.Point(304, 12)
        Me.uxCplRadioButton.Name = "uxCplRadioButton"
        Me.uxCplRadioButton.Size = New System.Drawing.Size(84, 21)
        Me.uxCplRadioButton.TabIndex = 33
        Me.uxCplRadioButton.TabStop = False
        Me.uxCplRadioButton.Text = "CPLs"
        '
        'uxJacketsRadioButton
        '
        Me.uxJacketsRadioButton.AutoSize = False
        Me.uxJacketsRadioButton.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxJacketsRadioButton.Location = New System.Drawing.Point(394, 13)
        Me.uxJacketsRadioButton.Name = "uxJacketsRadioButton"
        Me.uxJacketsRadioButton.Size = New System.Drawing.Size(95, 21)
        Me.uxJacketsRadioButton.TabIndex = 34
        Me.uxJacketsRadioButton.TabStop = False
        Me.uxJacketsRadioButton.Text = "Jackets"
        '
        'btnGetCPL
        '
        Me.btnGetCPL.Location = New System.Drawing.Point(335, 189)
        Me.btnGetCPL.Name = "btnGetCPL"
        Me.btnGetCPL.Size = New System.Drawing.Size(89, 41)
        Me.btnGetCPL.TabIndex = 69
        Me.btnGetCPL.Text = "Get CPL"
        '
        'ckMissouriCPL
        '
        Me.ckMissouriCPL.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ckMissouriCPL.Location = New System.Drawing.Point(101, 38)
        Me.ckMissouriCPL.Name = "ckMissouriCPL"
        Me.ckMissouriCPL.Size = New System.Drawing.Size(125, 21)
        Me.ckMissouriCPL.TabIndex = 68
        Me.ckMissouriCPL.Text = "Use Missouri CPL"
        '
        'uxInitializeWaitingBar
        '
        Me.uxInitializeWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxInitializeWaitingBar.Location = New System.Drawing.Point(470, 85)
        Me.uxInitializeWaitingBar.Name = "uxInitializeWaitingBar"
        Me.uxInitializeWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxInitializeWaitingBar.TabIndex = 80
        Me.uxInitializeWaitingBar.Text = "RadWaitingBar1"
        Me.uxInitializeWaitingBar.Visible = False
        Me.uxInitializeWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement3)
        Me.uxInitializeWaitingBar.WaitingSpeed = 50
        Me.uxInitializeWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement3
        '
        Me.DotsRingWaitingBarIndicatorElement3.Name = "DotsRingWaitingBarIndicatorElement3"
        '
        'rgCPLAddtlParties
        '
        Me.rgCPLAddtlParties.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgCPLAddtlParties.Controls.Add(Me.btnClearAttorney)
        Me.rgCPLAddtlParties.Controls.Add(Me.btnClearSecondParty)
        Me.rgCPLAddtlParties.Controls.Add(Me.lblCPL2ndParty)
        Me.rgCPLAddtlParties.Controls.Add(Me.btnSelectApprovedAttorney)
        Me.rgCPLAddtlParties.Controls.Add(Me.lblApprovedAttorneyText)
        Me.rgCPLAddtlParties.Controls.Add(Me.RadLabel11)
        Me.rgCPLAddtlParties.Controls.Add(Me.uxClosingAttorney)
        Me.rgCPLAddtlParties.Controls.Add(Me.lblClosingAtty)
        Me.rgCPLAddtlParties.Controls.Add(Me.RadLabel4)
        Me.rgCPLAddtlParties.Controls.Add(Me.btn2ndParty)
        Me.rgCPLAddtlParties.HeaderText = "Additional Parties"
        Me.rgCPLAddtlParties.Location = New System.Drawing.Point(5, 300)
        Me.rgCPLAddtlParties.Name = "rgCPLAddtlParties"
        Me.rgCPLAddtlParties.Size = New System.Drawing.Size(1057, 112)
        Me.rgCPLAddtlParties.TabIndex = 66
        Me.rgCPLAddtlParties.Text = "Additional Parties"
        '
        'btnClearAttorney
        '
        Me.btnClearAttorney.Location = New System.Drawing.Point(754, 47)
        Me.btnClearAttorney.Name = "btnClearAttorney"
        Me.btnClearAttorney.Size = New System.Drawing.Size(59, 24)
        Me.btnClearAttorney.TabIndex = 68
        Me.btnClearAttorney.Text = "Clear"
        '
        'btnClearSecondParty
        '
        Me.btnClearSecondParty.Location = New System.Drawing.Point(755, 76)
        Me.btnClearSecondParty.Name = "btnClearSecondParty"
        Me.btnClearSecondParty.Size = New System.Drawing.Size(58, 24)
        Me.btnClearSecondParty.TabIndex = 67
        Me.btnClearSecondParty.Text = "Clear"
        '
        'lblCPL2ndParty
        '
        Me.lblCPL2ndParty.Location = New System.Drawing.Point(118, 78)
        Me.lblCPL2ndParty.Name = "lblCPL2ndParty"
        Me.lblCPL2ndParty.Size = New System.Drawing.Size(2, 2)
        Me.lblCPL2ndParty.TabIndex = 66
        '
        'btnSelectApprovedAttorney
        '
        Me.btnSelectApprovedAttorney.Location = New System.Drawing.Point(626, 46)
        Me.btnSelectApprovedAttorney.Name = "btnSelectApprovedAttorney"
        Me.btnSelectApprovedAttorney.Size = New System.Drawing.Size(123, 24)
        Me.btnSelectApprovedAttorney.TabIndex = 64
        Me.btnSelectApprovedAttorney.Text = "Select Attorney"
        '
        'lblApprovedAttorneyText
        '
        Me.lblApprovedAttorneyText.Location = New System.Drawing.Point(130, 49)
        Me.lblApprovedAttorneyText.Name = "lblApprovedAttorneyText"
        Me.lblApprovedAttorneyText.Size = New System.Drawing.Size(428, 18)
        Me.lblApprovedAttorneyText.TabIndex = 63
        Me.lblApprovedAttorneyText.Text = "If an Approved Attorney is not selected, AgentNet will use the firm’s default att" &
    "orney"
        '
        'RadLabel11
        '
        Me.RadLabel11.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel11.Location = New System.Drawing.Point(8, 47)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(126, 21)
        Me.RadLabel11.TabIndex = 62
        Me.RadLabel11.Text = "Approved Attorney:"
        '
        'uxClosingAttorney
        '
        Me.uxClosingAttorney.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxClosingAttorney.Location = New System.Drawing.Point(130, 20)
        Me.uxClosingAttorney.Name = "uxClosingAttorney"
        Me.uxClosingAttorney.Size = New System.Drawing.Size(365, 20)
        Me.uxClosingAttorney.TabIndex = 61
        '
        'lblClosingAtty
        '
        Me.lblClosingAtty.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblClosingAtty.Location = New System.Drawing.Point(8, 20)
        Me.lblClosingAtty.Margin = New System.Windows.Forms.Padding(1)
        Me.lblClosingAtty.Name = "lblClosingAtty"
        Me.lblClosingAtty.Size = New System.Drawing.Size(111, 21)
        Me.lblClosingAtty.TabIndex = 60
        Me.lblClosingAtty.Text = "Closing Attorney:"
        '
        'RadLabel4
        '
        Me.RadLabel4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel4.Location = New System.Drawing.Point(8, 76)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(107, 21)
        Me.RadLabel4.TabIndex = 54
        Me.RadLabel4.Text = "Additional Party:"
        '
        'btn2ndParty
        '
        Me.btn2ndParty.Location = New System.Drawing.Point(626, 76)
        Me.btn2ndParty.Name = "btn2ndParty"
        Me.btn2ndParty.Size = New System.Drawing.Size(123, 24)
        Me.btn2ndParty.TabIndex = 58
        Me.btn2ndParty.Text = "Select 2nd Party"
        '
        'rgSignatories
        '
        Me.rgSignatories.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.rgSignatories.Controls.Add(Me.uxSignatories)
        Me.rgSignatories.HeaderText = "Firm Signatories:"
        Me.rgSignatories.Location = New System.Drawing.Point(206, 60)
        Me.rgSignatories.Name = "rgSignatories"
        Me.rgSignatories.Size = New System.Drawing.Size(215, 123)
        Me.rgSignatories.TabIndex = 67
        Me.rgSignatories.Text = "Firm Signatories:"
        '
        'uxSignatories
        '
        Me.uxSignatories.Location = New System.Drawing.Point(5, 18)
        Me.uxSignatories.Name = "uxSignatories"
        Me.uxSignatories.Size = New System.Drawing.Size(205, 98)
        Me.uxSignatories.TabIndex = 63
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.uxCoveredParties)
        Me.RadGroupBox1.HeaderText = "Covered Parties:"
        Me.RadGroupBox1.Location = New System.Drawing.Point(6, 60)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(194, 123)
        Me.RadGroupBox1.TabIndex = 66
        Me.RadGroupBox1.Text = "Covered Parties:"
        '
        'uxCoveredParties
        '
        Me.uxCoveredParties.Location = New System.Drawing.Point(5, 21)
        Me.uxCoveredParties.Name = "uxCoveredParties"
        Me.uxCoveredParties.Size = New System.Drawing.Size(183, 97)
        Me.uxCoveredParties.TabIndex = 63
        '
        'lblClosingDate
        '
        Me.lblClosingDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.lblClosingDate.Location = New System.Drawing.Point(243, 68)
        Me.lblClosingDate.Margin = New System.Windows.Forms.Padding(1)
        Me.lblClosingDate.Name = "lblClosingDate"
        Me.lblClosingDate.Size = New System.Drawing.Size(89, 20)
        Me.lblClosingDate.TabIndex = 53
        Me.lblClosingDate.Text = "<html>Closing Date:<color=Red>*</html>"
        '
        'uxClosingDate
        '
        Me.uxClosingDate.CustomFormat = "MM/dd/yyyy"
        Me.uxClosingDate.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxClosingDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.uxClosingDate.Location = New System.Drawing.Point(243, 90)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.Size = New System.Drawing.Size(108, 23)
        Me.uxClosingDate.TabIndex = 52
        Me.uxClosingDate.TabStop = False
        Me.uxClosingDate.Text = "08/20/2019"
        Me.uxClosingDate.Value = New Date(2019, 8, 20, 12, 16, 41, 148)
        '
        'uxLetterType
        '
        Me.uxLetterType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLetterType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLetterType.Location = New System.Drawing.Point(101, 10)
        Me.uxLetterType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLetterType.Name = "uxLetterType"
        Me.uxLetterType.Size = New System.Drawing.Size(166, 23)
        Me.uxLetterType.TabIndex = 47
        '
        'RadLabel1
        '
        Me.RadLabel1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel1.Location = New System.Drawing.Point(19, 10)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(80, 20)
        Me.RadLabel1.TabIndex = 48
        Me.RadLabel1.Text = "<html>Letter Type:<color=Red>*</html>"
        '
        'btnCredentials
        '
        Me.btnCredentials.AutoSize = True
        Me.btnCredentials.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredentials.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredentials.Image = CType(resources.GetObject("btnCredentials.Image"), System.Drawing.Image)
        Me.btnCredentials.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredentials.Location = New System.Drawing.Point(325, 82)
        Me.btnCredentials.Name = "btnCredentials"
        Me.btnCredentials.Size = New System.Drawing.Size(34, 34)
        Me.btnCredentials.TabIndex = 70
        Me.btnCredentials.TabStop = False
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.uxDocumentsGridView)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadGroupBox4.HeaderText = "Documents"
        Me.RadGroupBox4.Location = New System.Drawing.Point(0, 568)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Padding = New System.Windows.Forms.Padding(2, 23, 2, 2)
        Me.RadGroupBox4.Size = New System.Drawing.Size(1146, 172)
        Me.RadGroupBox4.TabIndex = 38
        Me.RadGroupBox4.Text = "Documents"
        '
        'uxDocumentsGridView
        '
        Me.uxDocumentsGridView.AutoSizeRows = True
        Me.uxDocumentsGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxDocumentsGridView.Controls.Add(Me.uxDocsWaitingBar)
        Me.uxDocumentsGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxDocumentsGridView.ForeColor = System.Drawing.Color.Black
        Me.uxDocumentsGridView.HideSelection = True
        Me.uxDocumentsGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxDocumentsGridView.Location = New System.Drawing.Point(2, 23)
        Me.uxDocumentsGridView.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        '
        '
        '
        Me.uxDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentsGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentsGridView.MasterTemplate.AllowRowResize = False
        Me.uxDocumentsGridView.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.EnableExpressionEditor = False
        GridViewTextBoxColumn1.FieldName = "DocumentName"
        GridViewTextBoxColumn1.HeaderText = "Document Name"
        GridViewTextBoxColumn1.Name = "DocumentName"
        GridViewTextBoxColumn1.Width = 210
        GridViewDateTimeColumn1.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn1.HeaderText = "Saved Date"
        GridViewDateTimeColumn1.MaxWidth = 160
        GridViewDateTimeColumn1.MinWidth = 160
        GridViewDateTimeColumn1.Name = "CreatedDateTime"
        GridViewDateTimeColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn1.Width = 160
        GridViewTextBoxColumn2.FieldName = "DocType"
        GridViewTextBoxColumn2.HeaderText = "Document Type"
        GridViewTextBoxColumn2.MaxWidth = 120
        GridViewTextBoxColumn2.MinWidth = 120
        GridViewTextBoxColumn2.Name = "DocType"
        GridViewTextBoxColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn2.Width = 120
        GridViewTextBoxColumn3.FieldName = "FileSize"
        GridViewTextBoxColumn3.HeaderText = "Size"
        GridViewTextBoxColumn3.MaxWidth = 80
        GridViewTextBoxColumn3.MinWidth = 80
        GridViewTextBoxColumn3.Name = "Size"
        GridViewTextBoxColumn3.TextAlignment = System.Drawing.ContentAlignment.MiddleRight
        GridViewTextBoxColumn3.Width = 80
        GridViewCommandColumn1.AllowResize = False
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.EnableExpressionEditor = False
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        GridViewCommandColumn1.Width = 40
        GridViewCommandColumn2.AllowResize = False
        GridViewCommandColumn2.DefaultText = "Save"
        GridViewCommandColumn2.EnableExpressionEditor = False
        GridViewCommandColumn2.HeaderText = ""
        GridViewCommandColumn2.IsVisible = False
        GridViewCommandColumn2.Name = "Save"
        GridViewCommandColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn2.UseDefaultText = True
        GridViewCommandColumn2.Width = 40
        Me.uxDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2, GridViewTextBoxColumn3, GridViewCommandColumn1, GridViewCommandColumn2})
        Me.uxDocumentsGridView.MasterTemplate.EnableGrouping = False
        Me.uxDocumentsGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor1.PropertyName = "column1"
        Me.uxDocumentsGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor1})
        Me.uxDocumentsGridView.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxDocumentsGridView.Name = "uxDocumentsGridView"
        Me.uxDocumentsGridView.ReadOnly = True
        Me.uxDocumentsGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxDocumentsGridView.RootElement.AutoSize = False
        Me.uxDocumentsGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxDocumentsGridView.ShowGroupPanel = False
        Me.uxDocumentsGridView.Size = New System.Drawing.Size(1135, 143)
        Me.uxDocumentsGridView.TabIndex = 19
        '
        'uxDocsWaitingBar
        '
        Me.uxDocsWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxDocsWaitingBar.Location = New System.Drawing.Point(394, 41)
        Me.uxDocsWaitingBar.Name = "uxDocsWaitingBar"
        Me.uxDocsWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxDocsWaitingBar.TabIndex = 2
        Me.uxDocsWaitingBar.Text = "RadWaitingBar1"
        Me.uxDocsWaitingBar.Visible = False
        Me.uxDocsWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement2)
        Me.uxDocsWaitingBar.WaitingSpeed = 50
        Me.uxDocsWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement2
        '
        Me.DotsRingWaitingBarIndicatorElement2.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.Name = "DotsRingWaitingBarIndicatorElement2"
        Me.DotsRingWaitingBarIndicatorElement2.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.DotsRingWaitingBarIndicatorElement2.UseCompatibleTextRendering = False
        '
        'uxOrdersGroupBox
        '
        Me.uxOrdersGroupBox.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.uxOrdersGroupBox.Controls.Add(Me.uxOrdersGridView)
        Me.uxOrdersGroupBox.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGroupBox.HeaderText = "Orders"
        Me.uxOrdersGroupBox.Location = New System.Drawing.Point(0, 415)
        Me.uxOrdersGroupBox.Name = "uxOrdersGroupBox"
        Me.uxOrdersGroupBox.Size = New System.Drawing.Size(1146, 147)
        Me.uxOrdersGroupBox.TabIndex = 37
        Me.uxOrdersGroupBox.Text = "Orders"
        '
        'uxOrdersGridView
        '
        Me.uxOrdersGridView.AutoSizeRows = True
        Me.uxOrdersGridView.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.uxOrdersGridView.Controls.Add(Me.uxOrdersWaitingBar)
        Me.uxOrdersGridView.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxOrdersGridView.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxOrdersGridView.ForeColor = System.Drawing.Color.Black
        Me.uxOrdersGridView.HideSelection = True
        Me.uxOrdersGridView.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.uxOrdersGridView.Location = New System.Drawing.Point(2, 18)
        Me.uxOrdersGridView.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        '
        '
        '
        Me.uxOrdersGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxOrdersGridView.MasterTemplate.AllowColumnReorder = False
        Me.uxOrdersGridView.MasterTemplate.AllowRowResize = False
        Me.uxOrdersGridView.MasterTemplate.AutoGenerateColumns = False
        Me.uxOrdersGridView.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn4.EnableExpressionEditor = False
        GridViewTextBoxColumn4.FieldName = "PolicyNumber"
        GridViewTextBoxColumn4.HeaderText = "Policy Number"
        GridViewTextBoxColumn4.Name = "PolicyNumber"
        GridViewTextBoxColumn4.Width = 317
        GridViewDateTimeColumn2.FieldName = "CreatedDateTime"
        GridViewDateTimeColumn2.HeaderText = "Date Created"
        GridViewDateTimeColumn2.MaxWidth = 160
        GridViewDateTimeColumn2.MinWidth = 160
        GridViewDateTimeColumn2.Name = "CreatedDateTime"
        GridViewDateTimeColumn2.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewDateTimeColumn2.Width = 160
        GridViewTextBoxColumn5.FieldName = "CreatedBy"
        GridViewTextBoxColumn5.HeaderText = "Ordered By"
        GridViewTextBoxColumn5.Name = "OrderedBy"
        GridViewTextBoxColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn5.Width = 150
        GridViewTextBoxColumn6.FieldName = "CPLorJacket"
        GridViewTextBoxColumn6.HeaderText = "Order Type"
        GridViewTextBoxColumn6.MaxWidth = 110
        GridViewTextBoxColumn6.MinWidth = 110
        GridViewTextBoxColumn6.Name = "OrderType"
        GridViewTextBoxColumn6.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewTextBoxColumn6.Width = 110
        GridViewTextBoxColumn7.FieldName = "status"
        GridViewTextBoxColumn7.HeaderText = "Status"
        GridViewTextBoxColumn7.Name = "Status"
        GridViewTextBoxColumn7.Width = 65
        GridViewTextBoxColumn8.FieldName = "PolicyType"
        GridViewTextBoxColumn8.HeaderText = "Policy Type"
        GridViewTextBoxColumn8.Name = "PolicyType"
        GridViewTextBoxColumn8.Width = 129
        GridViewCommandColumn3.DefaultText = "Void"
        GridViewCommandColumn3.HeaderText = ""
        GridViewCommandColumn3.Name = "Void"
        GridViewCommandColumn3.UseDefaultText = True
        GridViewCommandColumn3.Width = 121
        GridViewCommandColumn4.DefaultText = "Edit"
        GridViewCommandColumn4.FieldName = "Edit"
        GridViewCommandColumn4.HeaderText = ""
        GridViewCommandColumn4.Name = "Edit"
        GridViewCommandColumn4.UseDefaultText = True
        GridViewCommandColumn4.Width = 96
        GridViewCommandColumn5.DefaultText = "Refresh"
        GridViewCommandColumn5.HeaderText = ""
        GridViewCommandColumn5.IsVisible = False
        GridViewCommandColumn5.Name = "Refresh"
        GridViewCommandColumn5.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn5.UseDefaultText = True
        GridViewCommandColumn5.Width = 80
        GridViewCommandColumn6.HeaderText = ""
        GridViewCommandColumn6.Image = My.Resources.Resources.xml
        GridViewCommandColumn6.IsVisible = False
        GridViewCommandColumn6.Name = "xml"
        Me.uxOrdersGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn4, GridViewDateTimeColumn2, GridViewTextBoxColumn5, GridViewTextBoxColumn6, GridViewTextBoxColumn7, GridViewTextBoxColumn8, GridViewCommandColumn3, GridViewCommandColumn4, GridViewCommandColumn5, GridViewCommandColumn6})
        Me.uxOrdersGridView.MasterTemplate.EnableGrouping = False
        Me.uxOrdersGridView.MasterTemplate.ShowRowHeaderColumn = False
        SortDescriptor2.PropertyName = "column1"
        Me.uxOrdersGridView.MasterTemplate.SortDescriptors.AddRange(New Telerik.WinControls.Data.SortDescriptor() {SortDescriptor2})
        Me.uxOrdersGridView.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxOrdersGridView.Name = "uxOrdersGridView"
        Me.uxOrdersGridView.ReadOnly = True
        Me.uxOrdersGridView.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.uxOrdersGridView.RootElement.AutoSize = False
        Me.uxOrdersGridView.RootElement.AutoSizeMode = Telerik.WinControls.RadAutoSizeMode.WrapAroundChildren
        Me.uxOrdersGridView.ShowGroupPanel = False
        Me.uxOrdersGridView.Size = New System.Drawing.Size(1142, 127)
        Me.uxOrdersGridView.TabIndex = 22
        '
        'uxOrdersWaitingBar
        '
        Me.uxOrdersWaitingBar.BackColor = System.Drawing.Color.White
        Me.uxOrdersWaitingBar.Location = New System.Drawing.Point(391, 38)
        Me.uxOrdersWaitingBar.Name = "uxOrdersWaitingBar"
        Me.uxOrdersWaitingBar.Size = New System.Drawing.Size(70, 70)
        Me.uxOrdersWaitingBar.TabIndex = 1
        Me.uxOrdersWaitingBar.Text = "RadWaitingBar1"
        Me.uxOrdersWaitingBar.Visible = False
        Me.uxOrdersWaitingBar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement1)
        Me.uxOrdersWaitingBar.WaitingSpeed = 50
        Me.uxOrdersWaitingBar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement1
        '
        Me.DotsRingWaitingBarIndicatorElement1.Name = "DotsRingWaitingBarIndicatorElement1"
        '
        'RadStatusStrip1
        '
        Me.RadStatusStrip1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.s, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1})
        Me.RadStatusStrip1.Location = New System.Drawing.Point(0, 750)
        Me.RadStatusStrip1.Name = "RadStatusStrip1"
        Me.RadStatusStrip1.Size = New System.Drawing.Size(1149, 29)
        Me.RadStatusStrip1.SizingGrip = False
        Me.RadStatusStrip1.TabIndex = 64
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
        's
        '
        Me.s.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.s.Name = "s"
        Me.RadStatusStrip1.SetSpring(Me.s, False)
        Me.s.Text = "Docs In Cloud:"
        Me.s.TextWrap = True
        Me.s.UseCompatibleTextRendering = False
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
        Me.uxPartnerLoginSep.DisabledTextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.Name = "uxPartnerLoginSep"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginSep, False)
        Me.uxPartnerLoginSep.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SystemDefault
        Me.uxPartnerLoginSep.UseCompatibleTextRendering = False
        Me.uxPartnerLoginSep.VisibleInOverflowMenu = False
        '
        'uxPartnerLoginLabel
        '
        Me.uxPartnerLoginLabel.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxPartnerLoginLabel.Name = "uxPartnerLoginLabel"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLoginLabel, False)
        Me.uxPartnerLoginLabel.Text = "Login:"
        Me.uxPartnerLoginLabel.TextWrap = True
        Me.uxPartnerLoginLabel.UseCompatibleTextRendering = False
        '
        'uxPartnerLogin
        '
        Me.uxPartnerLogin.Name = "uxPartnerLogin"
        Me.RadStatusStrip1.SetSpring(Me.uxPartnerLogin, False)
        Me.uxPartnerLogin.Text = "uxPartnerLogin"
        Me.uxPartnerLogin.TextWrap = True
        Me.uxPartnerLogin.UseCompatibleTextRendering = False
        '
        'RadLabelElement1
        '
        Me.RadLabelElement1.Name = "RadLabelElement1"
        Me.RadStatusStrip1.SetSpring(Me.RadLabelElement1, True)
        Me.RadLabelElement1.Text = ""
        Me.RadLabelElement1.TextWrap = True
        Me.RadLabelElement1.UseCompatibleTextRendering = False
        '
        'RadLabel16
        '
        Me.RadLabel16.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel16.Location = New System.Drawing.Point(1, 4)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(329, 21)
        Me.RadLabel16.TabIndex = 81
        Me.RadLabel16.Text = "Additional Policy, Property and Loan Information:"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAddtlInfo
        '
        Me.uxAddtlInfo.Location = New System.Drawing.Point(1, 29)
        Me.uxAddtlInfo.MinimumSize = New System.Drawing.Size(20, 20)
        Me.uxAddtlInfo.Name = "uxAddtlInfo"
        Me.uxAddtlInfo.Size = New System.Drawing.Size(519, 202)
        Me.uxAddtlInfo.TabIndex = 80
        '
        'uxJacketSignatory
        '
        Me.uxJacketSignatory.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketSignatory.Enabled = False
        Me.uxJacketSignatory.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketSignatory.Location = New System.Drawing.Point(95, 45)
        Me.uxJacketSignatory.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketSignatory.Name = "uxJacketSignatory"
        Me.uxJacketSignatory.Size = New System.Drawing.Size(316, 23)
        Me.uxJacketSignatory.TabIndex = 78
        '
        'RadLabel13
        '
        Me.RadLabel13.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel13.Location = New System.Drawing.Point(23, 45)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(68, 21)
        Me.RadLabel13.TabIndex = 79
        Me.RadLabel13.Text = "Signatory:"
        '
        'RadLabel15
        '
        Me.RadLabel15.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.RadLabel15.Location = New System.Drawing.Point(526, 4)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(102, 21)
        Me.RadLabel15.TabIndex = 75
        Me.RadLabel15.Text = "Endorsements:"
        Me.RadLabel15.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxJacketTypes
        '
        Me.uxJacketTypes.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxJacketTypes.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxJacketTypes.Location = New System.Drawing.Point(97, 7)
        Me.uxJacketTypes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxJacketTypes.Name = "uxJacketTypes"
        Me.uxJacketTypes.Size = New System.Drawing.Size(352, 23)
        Me.uxJacketTypes.TabIndex = 70
        '
        'RadLabel14
        '
        Me.RadLabel14.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel14.Location = New System.Drawing.Point(3, 7)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(89, 20)
        Me.RadLabel14.TabIndex = 71
        Me.RadLabel14.Text = "<html>Product Type<color=Red>*</html>"
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox5.Controls.Add(Me.UxFirm)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox5.Controls.Add(Me.uxUnderwriter)
        Me.RadGroupBox5.Controls.Add(Me.uxOffice)
        Me.RadGroupBox5.HeaderText = "Firm"
        Me.RadGroupBox5.Location = New System.Drawing.Point(759, 29)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(380, 104)
        Me.RadGroupBox5.TabIndex = 67
        Me.RadGroupBox5.Text = "Firm"
        '
        'RadLabel6
        '
        Me.RadLabel6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel6.Location = New System.Drawing.Point(9, 18)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(39, 20)
        Me.RadLabel6.TabIndex = 74
        Me.RadLabel6.Text = "<html>Firm:<color=Red>*</html>"
        '
        'UxFirm
        '
        Me.UxFirm.DropDownMinSize = New System.Drawing.Size(380, 0)
        Me.UxFirm.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.UxFirm.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.UxFirm.Location = New System.Drawing.Point(59, 17)
        Me.UxFirm.Margin = New System.Windows.Forms.Padding(1)
        Me.UxFirm.Name = "UxFirm"
        Me.UxFirm.Size = New System.Drawing.Size(315, 21)
        Me.UxFirm.TabIndex = 73
        CType(Me.UxFirm.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel2.Location = New System.Drawing.Point(11, 75)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(82, 21)
        Me.RadLabel2.TabIndex = 72
        Me.RadLabel2.Text = "Underwriter:"
        '
        'RadLabel8
        '
        Me.RadLabel8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel8.Location = New System.Drawing.Point(11, 46)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(48, 20)
        Me.RadLabel8.TabIndex = 46
        Me.RadLabel8.Text = "<html>Office:<color=Red>*</html>"
        '
        'uxUnderwriter
        '
        Me.uxUnderwriter.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxUnderwriter.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.uxUnderwriter.Location = New System.Drawing.Point(95, 70)
        Me.uxUnderwriter.Margin = New System.Windows.Forms.Padding(1)
        Me.uxUnderwriter.Name = "uxUnderwriter"
        Me.uxUnderwriter.Size = New System.Drawing.Size(281, 21)
        Me.uxUnderwriter.TabIndex = 71
        '
        'uxOffice
        '
        Me.uxOffice.DropDownMinSize = New System.Drawing.Size(380, 0)
        Me.uxOffice.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxOffice.Font = New System.Drawing.Font("Segoe UI", 8.5!)
        Me.uxOffice.Location = New System.Drawing.Point(61, 44)
        Me.uxOffice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOffice.Name = "uxOffice"
        Me.uxOffice.Size = New System.Drawing.Size(315, 21)
        Me.uxOffice.TabIndex = 44
        CType(Me.uxOffice.GetChildAt(0), Telerik.WinControls.UI.RadDropDownListElement).DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        '
        'btnGetJacket
        '
        Me.btnGetJacket.Location = New System.Drawing.Point(366, 82)
        Me.btnGetJacket.Name = "btnGetJacket"
        Me.btnGetJacket.Size = New System.Drawing.Size(96, 34)
        Me.btnGetJacket.TabIndex = 82
        Me.btnGetJacket.Text = "Get Jacket"
        '
        'pnlJacket
        '
        Me.pnlJacket.Controls.Add(Me.txtVestedBorrowers)
        Me.pnlJacket.Controls.Add(Me.ckUseVestedBorrower)
        Me.pnlJacket.Controls.Add(Me.btnGetJacket)
        Me.pnlJacket.Controls.Add(Me.uxJacketTypes)
        Me.pnlJacket.Controls.Add(Me.btnCredentials)
        Me.pnlJacket.Controls.Add(Me.RadLabel14)
        Me.pnlJacket.Controls.Add(Me.RadLabel13)
        Me.pnlJacket.Controls.Add(Me.uxJacketSignatory)
        Me.pnlJacket.Location = New System.Drawing.Point(268, 41)
        Me.pnlJacket.Name = "pnlJacket"
        Me.pnlJacket.Size = New System.Drawing.Size(477, 123)
        Me.pnlJacket.TabIndex = 81
        '
        'txtVestedBorrowers
        '
        Me.txtVestedBorrowers.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVestedBorrowers.Location = New System.Drawing.Point(100, 73)
        Me.txtVestedBorrowers.Multiline = True
        Me.txtVestedBorrowers.Name = "txtVestedBorrowers"
        Me.txtVestedBorrowers.ReadOnly = True
        Me.txtVestedBorrowers.RootElement.StretchVertically = True
        Me.txtVestedBorrowers.Size = New System.Drawing.Size(219, 42)
        Me.txtVestedBorrowers.TabIndex = 90
        '
        'ckUseVestedBorrower
        '
        Me.ckUseVestedBorrower.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ckUseVestedBorrower.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ckUseVestedBorrower.Location = New System.Drawing.Point(11, 72)
        Me.ckUseVestedBorrower.Name = "ckUseVestedBorrower"
        Me.ckUseVestedBorrower.Size = New System.Drawing.Size(98, 39)
        Me.ckUseVestedBorrower.TabIndex = 89
        Me.ckUseVestedBorrower.Text = "Use Vested " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Borrowers"
        Me.ckUseVestedBorrower.ToggleState = Telerik.WinControls.Enumerations.ToggleState.[On]
        '
        'pnlJacketInfo
        '
        Me.pnlJacketInfo.Controls.Add(Me.popupVoid)
        Me.pnlJacketInfo.Controls.Add(Me.wbEndorsements)
        Me.pnlJacketInfo.Controls.Add(Me.RadLabel16)
        Me.pnlJacketInfo.Controls.Add(Me.uxAddtlInfo)
        Me.pnlJacketInfo.Controls.Add(Me.RadLabel15)
        Me.pnlJacketInfo.Location = New System.Drawing.Point(2, 178)
        Me.pnlJacketInfo.Name = "pnlJacketInfo"
        Me.pnlJacketInfo.Size = New System.Drawing.Size(1147, 236)
        Me.pnlJacketInfo.TabIndex = 82
        '
        'popupVoid
        '
        Me.popupVoid.Location = New System.Drawing.Point(401, 29)
        Me.popupVoid.Name = "popupVoid"
        '
        'popupVoid.PanelContainer
        '
        Me.popupVoid.PanelContainer.Controls.Add(Me.RadGroupBox3)
        Me.popupVoid.PanelContainer.Size = New System.Drawing.Size(410, 215)
        Me.popupVoid.Size = New System.Drawing.Size(412, 217)
        Me.popupVoid.TabIndex = 83
        Me.popupVoid.Visible = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.btnCancelVoid)
        Me.RadGroupBox3.Controls.Add(Me.btnVoid)
        Me.RadGroupBox3.Controls.Add(Me.txtVoidReason)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox3.HeaderText = "Void"
        Me.RadGroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(410, 215)
        Me.RadGroupBox3.TabIndex = 0
        Me.RadGroupBox3.Text = "Void"
        '
        'btnCancelVoid
        '
        Me.btnCancelVoid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.btnCancelVoid.Location = New System.Drawing.Point(295, 169)
        Me.btnCancelVoid.Name = "btnCancelVoid"
        Me.btnCancelVoid.Size = New System.Drawing.Size(110, 24)
        Me.btnCancelVoid.TabIndex = 35
        Me.btnCancelVoid.Text = "Cancel"
        '
        'btnVoid
        '
        Me.btnVoid.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.btnVoid.Location = New System.Drawing.Point(182, 169)
        Me.btnVoid.Name = "btnVoid"
        Me.btnVoid.Size = New System.Drawing.Size(103, 24)
        Me.btnVoid.TabIndex = 34
        Me.btnVoid.Text = "Void"
        '
        'txtVoidReason
        '
        Me.txtVoidReason.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtVoidReason.Location = New System.Drawing.Point(10, 40)
        Me.txtVoidReason.Multiline = True
        Me.txtVoidReason.Name = "txtVoidReason"
        Me.txtVoidReason.RootElement.StretchVertically = True
        Me.txtVoidReason.Size = New System.Drawing.Size(395, 110)
        Me.txtVoidReason.TabIndex = 1
        '
        'RadLabel17
        '
        Me.RadLabel17.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel17.Location = New System.Drawing.Point(6, 22)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(54, 21)
        Me.RadLabel17.TabIndex = 0
        Me.RadLabel17.Text = "Reason:"
        '
        'wbEndorsements
        '
        Me.wbEndorsements.Location = New System.Drawing.Point(536, 29)
        Me.wbEndorsements.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbEndorsements.Name = "wbEndorsements"
        Me.wbEndorsements.Size = New System.Drawing.Size(608, 207)
        Me.wbEndorsements.TabIndex = 82
        '
        'pnlCPL
        '
        Me.pnlCPL.Controls.Add(Me.btnCredsCPL)
        Me.pnlCPL.Controls.Add(Me.btnGetCPL)
        Me.pnlCPL.Controls.Add(Me.RadLabel1)
        Me.pnlCPL.Controls.Add(Me.uxLetterType)
        Me.pnlCPL.Controls.Add(Me.ckMissouriCPL)
        Me.pnlCPL.Controls.Add(Me.rgSignatories)
        Me.pnlCPL.Controls.Add(Me.RadGroupBox1)
        Me.pnlCPL.Location = New System.Drawing.Point(261, 38)
        Me.pnlCPL.Name = "pnlCPL"
        Me.pnlCPL.Size = New System.Drawing.Size(449, 242)
        Me.pnlCPL.TabIndex = 70
        '
        'btnCredsCPL
        '
        Me.btnCredsCPL.AutoSize = True
        Me.btnCredsCPL.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCredsCPL.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.btnCredsCPL.Image = CType(resources.GetObject("btnCredsCPL.Image"), System.Drawing.Image)
        Me.btnCredsCPL.ImageAlignment = System.Drawing.ContentAlignment.MiddleCenter
        Me.btnCredsCPL.Location = New System.Drawing.Point(295, 191)
        Me.btnCredsCPL.Name = "btnCredsCPL"
        Me.btnCredsCPL.Size = New System.Drawing.Size(34, 34)
        Me.btnCredsCPL.TabIndex = 83
        Me.btnCredsCPL.TabStop = False
        '
        'clSavetoAgentNet
        '
        Me.clSavetoAgentNet.Enabled = False
        Me.clSavetoAgentNet.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.clSavetoAgentNet.Location = New System.Drawing.Point(111, 8)
        Me.clSavetoAgentNet.Name = "clSavetoAgentNet"
        Me.clSavetoAgentNet.Size = New System.Drawing.Size(262, 21)
        Me.clSavetoAgentNet.TabIndex = 92
        Me.clSavetoAgentNet.Text = "Add Lender to My AgentNet Lender List"
        Me.clSavetoAgentNet.Visible = False
        '
        'uxLenders
        '
        Me.uxLenders.Location = New System.Drawing.Point(355, 29)
        Me.uxLenders.Name = "uxLenders"
        Me.uxLenders.Size = New System.Drawing.Size(59, 24)
        Me.uxLenders.TabIndex = 91
        Me.uxLenders.Text = "Lenders"
        '
        'uxLenderParty
        '
        Me.uxLenderParty.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.uxLenderParty.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.uxLenderParty.Location = New System.Drawing.Point(25, 30)
        Me.uxLenderParty.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderParty.Name = "uxLenderParty"
        Me.uxLenderParty.Size = New System.Drawing.Size(326, 23)
        Me.uxLenderParty.TabIndex = 89
        '
        'RadLabel5
        '
        Me.RadLabel5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel5.Location = New System.Drawing.Point(23, 10)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(83, 21)
        Me.RadLabel5.TabIndex = 90
        Me.RadLabel5.Text = "Lender Party"
        '
        'txtLoanNum
        '
        Me.txtLoanNum.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtLoanNum.Location = New System.Drawing.Point(241, 135)
        Me.txtLoanNum.Name = "txtLoanNum"
        Me.txtLoanNum.Size = New System.Drawing.Size(184, 23)
        Me.txtLoanNum.TabIndex = 88
        '
        'RadLabel3
        '
        Me.RadLabel3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadLabel3.Location = New System.Drawing.Point(240, 112)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(93, 21)
        Me.RadLabel3.TabIndex = 87
        Me.RadLabel3.Text = "Loan Number:"
        '
        'txtCPLAddress
        '
        Me.txtCPLAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtCPLAddress.Location = New System.Drawing.Point(23, 91)
        Me.txtCPLAddress.Multiline = True
        Me.txtCPLAddress.Name = "txtCPLAddress"
        Me.txtCPLAddress.ReadOnly = True
        Me.txtCPLAddress.RootElement.StretchVertically = True
        Me.txtCPLAddress.Size = New System.Drawing.Size(214, 67)
        Me.txtCPLAddress.TabIndex = 86
        '
        'ckUseCPLAddress
        '
        Me.ckUseCPLAddress.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.ckUseCPLAddress.Location = New System.Drawing.Point(23, 67)
        Me.ckUseCPLAddress.Name = "ckUseCPLAddress"
        Me.ckUseCPLAddress.Size = New System.Drawing.Size(122, 21)
        Me.ckUseCPLAddress.TabIndex = 85
        Me.ckUseCPLAddress.Text = "Use CPL Address"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.jalsalor_250
        Me.PictureBox1.Location = New System.Drawing.Point(0, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(254, 147)
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'btnRemit
        '
        Me.btnRemit.Location = New System.Drawing.Point(995, 6)
        Me.btnRemit.Name = "btnRemit"
        Me.btnRemit.Size = New System.Drawing.Size(110, 24)
        Me.btnRemit.TabIndex = 83
        Me.btnRemit.Text = "Remit this File"
        Me.btnRemit.Visible = False
        '
        'pnlCPLLender
        '
        Me.pnlCPLLender.Controls.Add(Me.clSavetoAgentNet)
        Me.pnlCPLLender.Controls.Add(Me.RadLabel5)
        Me.pnlCPLLender.Controls.Add(Me.uxLenders)
        Me.pnlCPLLender.Controls.Add(Me.lblClosingDate)
        Me.pnlCPLLender.Controls.Add(Me.uxLenderParty)
        Me.pnlCPLLender.Controls.Add(Me.uxClosingDate)
        Me.pnlCPLLender.Controls.Add(Me.ckUseCPLAddress)
        Me.pnlCPLLender.Controls.Add(Me.txtLoanNum)
        Me.pnlCPLLender.Controls.Add(Me.txtCPLAddress)
        Me.pnlCPLLender.Controls.Add(Me.RadLabel3)
        Me.pnlCPLLender.Location = New System.Drawing.Point(712, 131)
        Me.pnlCPLLender.Name = "pnlCPLLender"
        Me.pnlCPLLender.Size = New System.Drawing.Size(437, 171)
        Me.pnlCPLLender.TabIndex = 67
        CType(Me.pnlCPLLender.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.BorderPrimitive).AutoSize = False
        '
        'uxUWR
        '
        Me.uxUWR.AutoSize = False
        Me.uxUWR.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxUWR.Location = New System.Drawing.Point(495, 13)
        Me.uxUWR.Name = "uxUWR"
        Me.uxUWR.Size = New System.Drawing.Size(136, 21)
        Me.uxUWR.TabIndex = 84
        Me.uxUWR.TabStop = False
        Me.uxUWR.Text = "Underwriting"
        Me.uxUWR.Visible = False
        '
        'pnlUWR
        '
        Me.pnlUWR.Controls.Add(Me.btnViewRequest)
        Me.pnlUWR.Controls.Add(Me.uxUWRWaitingbar)
        Me.pnlUWR.Controls.Add(Me.uxCreateRequest)
        Me.pnlUWR.Controls.Add(Me.RadLabel7)
        Me.pnlUWR.Controls.Add(Me.txtRequestName)
        Me.pnlUWR.Controls.Add(Me.uxTotalLiability)
        Me.pnlUWR.Controls.Add(Me.RadLabel9)
        Me.pnlUWR.Controls.Add(Me.uxClosingdateUWR)
        Me.pnlUWR.Controls.Add(Me.RadLabel10)
        Me.pnlUWR.Location = New System.Drawing.Point(260, 38)
        Me.pnlUWR.Name = "pnlUWR"
        Me.pnlUWR.Size = New System.Drawing.Size(494, 134)
        Me.pnlUWR.TabIndex = 85
        '
        'btnViewRequest
        '
        Me.btnViewRequest.Location = New System.Drawing.Point(332, 97)
        Me.btnViewRequest.Name = "btnViewRequest"
        Me.btnViewRequest.Size = New System.Drawing.Size(110, 27)
        Me.btnViewRequest.TabIndex = 107
        Me.btnViewRequest.Text = "View Request"
        Me.btnViewRequest.Visible = False
        '
        'uxUWRWaitingbar
        '
        Me.uxUWRWaitingbar.BackColor = System.Drawing.Color.White
        Me.uxUWRWaitingbar.Location = New System.Drawing.Point(322, 25)
        Me.uxUWRWaitingbar.Name = "uxUWRWaitingbar"
        Me.uxUWRWaitingbar.Size = New System.Drawing.Size(70, 70)
        Me.uxUWRWaitingbar.TabIndex = 106
        Me.uxUWRWaitingbar.Text = "RadWaitingBar1"
        Me.uxUWRWaitingbar.Visible = False
        Me.uxUWRWaitingbar.WaitingIndicators.Add(Me.DotsRingWaitingBarIndicatorElement4)
        Me.uxUWRWaitingbar.WaitingSpeed = 50
        Me.uxUWRWaitingbar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        '
        'DotsRingWaitingBarIndicatorElement4
        '
        Me.DotsRingWaitingBarIndicatorElement4.Name = "DotsRingWaitingBarIndicatorElement4"
        '
        'uxCreateRequest
        '
        Me.uxCreateRequest.Location = New System.Drawing.Point(333, 59)
        Me.uxCreateRequest.Name = "uxCreateRequest"
        Me.uxCreateRequest.Size = New System.Drawing.Size(110, 27)
        Me.uxCreateRequest.TabIndex = 105
        Me.uxCreateRequest.Text = "Create Request"
        Me.uxCreateRequest.Visible = False
        '
        'RadLabel7
        '
        Me.RadLabel7.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel7.Location = New System.Drawing.Point(44, 13)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(83, 19)
        Me.RadLabel7.TabIndex = 99
        Me.RadLabel7.Text = "<html><color=Red>*<color=Black>File Number: </html>"
        '
        'txtRequestName
        '
        Me.txtRequestName.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.txtRequestName.Location = New System.Drawing.Point(129, 13)
        Me.txtRequestName.Name = "txtRequestName"
        Me.txtRequestName.Size = New System.Drawing.Size(196, 22)
        Me.txtRequestName.TabIndex = 100
        '
        'uxTotalLiability
        '
        Me.uxTotalLiability.DecimalPlaces = 2
        Me.uxTotalLiability.Location = New System.Drawing.Point(129, 81)
        Me.uxTotalLiability.Maximum = New Decimal(New Integer() {1410065407, 2, 0, 0})
        Me.uxTotalLiability.Name = "uxTotalLiability"
        Me.uxTotalLiability.Size = New System.Drawing.Size(164, 20)
        Me.uxTotalLiability.TabIndex = 104
        Me.uxTotalLiability.ThousandsSeparator = True
        '
        'RadLabel9
        '
        Me.RadLabel9.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel9.Location = New System.Drawing.Point(17, 53)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(109, 19)
        Me.RadLabel9.TabIndex = 101
        Me.RadLabel9.Text = "<html><color=Red>*<color=Black>Est. Closing Date: </html>"
        '
        'uxClosingdateUWR
        '
        Me.uxClosingdateUWR.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.uxClosingdateUWR.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.uxClosingdateUWR.Location = New System.Drawing.Point(129, 52)
        Me.uxClosingdateUWR.Name = "uxClosingdateUWR"
        Me.uxClosingdateUWR.Size = New System.Drawing.Size(164, 22)
        Me.uxClosingdateUWR.TabIndex = 102
        Me.uxClosingdateUWR.TabStop = False
        Me.uxClosingdateUWR.Text = "4/12/2021"
        Me.uxClosingdateUWR.Value = New Date(2021, 4, 12, 15, 51, 22, 595)
        '
        'RadLabel10
        '
        Me.RadLabel10.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadLabel10.Location = New System.Drawing.Point(3, 79)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(128, 20)
        Me.RadLabel10.TabIndex = 103
        Me.RadLabel10.Text = "Max Liability Amount:"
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
        'JALROVIOCplJackets
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1149, 779)
        Me.Controls.Add(Me.pnlUWR)
        Me.Controls.Add(Me.uxUWR)
        Me.Controls.Add(Me.uxInitializeWaitingBar)
        Me.Controls.Add(Me.pnlJacket)
        Me.Controls.Add(Me.pnlCPLLender)
        Me.Controls.Add(Me.pnlCPL)
        Me.Controls.Add(Me.btnRemit)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.rgCPLAddtlParties)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.uxOrdersGroupBox)
        Me.Controls.Add(Me.uxCplRadioButton)
        Me.Controls.Add(Me.uxJacketsRadioButton)
        Me.Controls.Add(Me.pnlJacketInfo)
        Me.Name = "JALROVIOCplJackets"
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "JALROVIOCplJackets"
        CType(Me.uxCplRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketsRadioButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnGetCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckMissouriCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxInitializeWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgCPLAddtlParties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgCPLAddtlParties.ResumeLayout(False)
        Me.rgCPLAddtlParties.PerformLayout()
        CType(Me.btnClearAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnClearSecondParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCPL2ndParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSelectApprovedAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblApprovedAttorneyText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingAttorney, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosingAtty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btn2ndParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rgSignatories, System.ComponentModel.ISupportInitialize).EndInit()
        Me.rgSignatories.ResumeLayout(False)
        CType(Me.uxSignatories, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        CType(Me.uxCoveredParties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLetterType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCredentials, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        CType(Me.uxDocumentsGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentsGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxDocumentsGridView.ResumeLayout(False)
        Me.uxDocumentsGridView.PerformLayout()
        CType(Me.uxDocsWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGroupBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGroupBox.ResumeLayout(False)
        CType(Me.uxOrdersGridView.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrdersGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxOrdersGridView.ResumeLayout(False)
        Me.uxOrdersGridView.PerformLayout()
        CType(Me.uxOrdersWaitingBar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadStatusStrip1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketSignatory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxJacketTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.UxFirm, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUnderwriter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOffice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnGetJacket, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlJacket, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJacket.ResumeLayout(False)
        Me.pnlJacket.PerformLayout()
        CType(Me.txtVestedBorrowers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseVestedBorrower, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlJacketInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlJacketInfo.ResumeLayout(False)
        Me.pnlJacketInfo.PerformLayout()
        Me.popupVoid.PanelContainer.ResumeLayout(False)
        CType(Me.popupVoid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupVoid.ResumeLayout(False)
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.btnCancelVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVoid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVoidReason, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCPL.ResumeLayout(False)
        Me.pnlCPL.PerformLayout()
        CType(Me.btnCredsCPL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.clSavetoAgentNet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenders, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderParty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanNum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ckUseCPLAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnRemit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlCPLLender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCPLLender.ResumeLayout(False)
        Me.pnlCPLLender.PerformLayout()
        CType(Me.uxUWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlUWR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlUWR.ResumeLayout(False)
        Me.pnlUWR.PerformLayout()
        CType(Me.btnViewRequest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxUWRWaitingbar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxCreateRequest, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRequestName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxTotalLiability, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingdateUWR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
