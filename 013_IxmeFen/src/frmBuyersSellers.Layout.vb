Partial Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Telerik Windows Form Designer
    'It can be modified using the Telerik Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim BSORDER As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim BSNAME As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim BSJOINING As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBuyersSellers))
        Me.txtTitleVestedIn = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdFinished = New Telerik.WinControls.UI.RadButton()
        Me.cmdPrevious = New Telerik.WinControls.UI.RadButton()
        Me.cmdNext = New Telerik.WinControls.UI.RadButton()
        Me.mnufile = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileSettlementStatement = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuFileExitSep = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuFinished = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuLists = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsJoiningPhrases = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsPhoneTypes = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsSalutations = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsSep0 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuListsAddressBook = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuListsSep1 = New Telerik.WinControls.UI.RadMenuSeparatorItem()
        Me.mnuHelp = New Telerik.WinControls.UI.RadMenuItem()
        Me.mnuHelpContents = New Telerik.WinControls.UI.RadMenuItem()
        Me.cmdAdd = New Telerik.WinControls.UI.RadButton()
        Me.cmdDelete = New Telerik.WinControls.UI.RadButton()
        Me.grpTop = New Telerik.WinControls.UI.RadPanel()
        Me.uxSellersButton = New Telerik.WinControls.UI.RadToggleButton()
        Me.uxBorrowersButton = New Telerik.WinControls.UI.RadToggleButton()
        Me.BSGrid = New Telerik.WinControls.UI.RadGridView()
        Me.grpBottom = New Telerik.WinControls.UI.RadPanel()
        Me.fraPronoun = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtPronounAcknowledgment = New Telerik.WinControls.UI.RadTextBox()
        Me.lblPronoun = New Telerik.WinControls.UI.RadLabel()
        Me.fraRight = New Telerik.WinControls.UI.RadGroupBox()
        Me.fraNotes = New Telerik.WinControls.UI.RadPanel()
        Me.txtNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.lblNotes = New Telerik.WinControls.UI.RadLabel()
        Me.fraJoining = New Telerik.WinControls.UI.RadPanel()
        Me._optNames_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtNames = New Telerik.WinControls.UI.RadTextBox()
        Me._optNames_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optNames_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.fraTitleVested = New Telerik.WinControls.UI.RadPanel()
        Me.cmdRefreshTitleVested = New Telerik.WinControls.UI.RadButton()
        Me.fraBuyerSellerInfo = New Telerik.WinControls.UI.RadGroupBox()
        Me.fraSignHud = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtSignHud = New Telerik.WinControls.UI.RadTextBox()
        Me.lblSignHud = New Telerik.WinControls.UI.RadLabel()
        Me.fraEmails = New Telerik.WinControls.UI.RadGroupBox()
        Me._txtEmail_2 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtEmail_1 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtEmail_0 = New Telerik.WinControls.UI.RadTextBox()
        Me._lblEmails_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblEmails_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblEmails_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblEmails_3 = New Telerik.WinControls.UI.RadLabel()
        Me.fraPhones = New Telerik.WinControls.UI.RadGroupBox()
        Me._txtExt_0 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtExt_1 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtExt_2 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtPhone_0 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._txtPhone_1 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._txtPhone_2 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._cboPhoneType_0 = New Telerik.WinControls.UI.RadDropDownList()
        Me._cboPhoneType_1 = New Telerik.WinControls.UI.RadDropDownList()
        Me._cboPhoneType_2 = New Telerik.WinControls.UI.RadDropDownList()
        Me._lblPhones_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPhones_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPhones_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPhones_4 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPhones_5 = New Telerik.WinControls.UI.RadLabel()
        Me._lblPhones_3 = New Telerik.WinControls.UI.RadLabel()
        Me.fraName = New Telerik.WinControls.UI.RadGroupBox()
        Me.chkForeignAddress = New Telerik.WinControls.UI.RadCheckBox()
        Me.txtFirstName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtMiddleName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtSuffix = New Telerik.WinControls.UI.RadTextBox()
        Me.fraEntityTypes = New Telerik.WinControls.UI.RadGroupBox()
        Me._optEntityType_1 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optEntityType_0 = New Telerik.WinControls.UI.RadRadioButton()
        Me._optEntityType_2 = New Telerik.WinControls.UI.RadRadioButton()
        Me.txtAttachment = New Telerik.WinControls.UI.RadTextBox()
        Me.txtTaxNumber = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtFullName = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboJoiningPhrases = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboSalutations = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboStates = New Telerik.WinControls.UI.RadDropDownList()
        Me.cboCity = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtStreet = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtForeignStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.lblTaxId = New Telerik.WinControls.UI.RadLabel()
        Me.lblFullName = New Telerik.WinControls.UI.RadLabel()
        Me.lblJoining = New Telerik.WinControls.UI.RadLabel()
        Me._lblNames_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblNames_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblNames_3 = New Telerik.WinControls.UI.RadLabel()
        Me._lblNames_4 = New Telerik.WinControls.UI.RadLabel()
        Me.lblForeignAddress = New Telerik.WinControls.UI.RadLabel()
        Me._lblAddress_3 = New Telerik.WinControls.UI.RadLabel()
        Me._lblAddress_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblAddress_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblAddress_0 = New Telerik.WinControls.UI.RadLabel()
        Me.lblAttachmentAKA = New Telerik.WinControls.UI.RadLabel()
        Me.fraCorporateInfo = New Telerik.WinControls.UI.RadGroupBox()
        Me._txtCorpSubName_2 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpSubName_1 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpTitle_2 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpSigning_2 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpTitle_1 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpSigning_1 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpSubName_0 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpTitle_0 = New Telerik.WinControls.UI.RadTextBox()
        Me._txtCorpSigning_0 = New Telerik.WinControls.UI.RadTextBox()
        Me.cboCorpStateOfIncorporation = New Telerik.WinControls.UI.RadDropDownList()
        Me._lblCorporateInfo_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_5 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_4 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_6 = New Telerik.WinControls.UI.RadLabel()
        Me._lblCorporateInfo_3 = New Telerik.WinControls.UI.RadLabel()
        Me.MainMenu1 = New Telerik.WinControls.UI.RadMenu()
        Me.cmdUp = New Telerik.WinControls.UI.RadButton()
        Me.cmdDown = New Telerik.WinControls.UI.RadButton()
        CType(Me.txtTitleVestedIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdPrevious, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTop.SuspendLayout()
        CType(Me.uxSellersButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBorrowersButton, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grpBottom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBottom.SuspendLayout()
        CType(Me.fraPronoun, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPronoun.SuspendLayout()
        CType(Me.txtPronounAcknowledgment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPronoun, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraRight, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraRight.SuspendLayout()
        CType(Me.fraNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraNotes.SuspendLayout()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraJoining, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraJoining.SuspendLayout()
        CType(Me._optNames_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNames, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optNames_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optNames_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraTitleVested, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraTitleVested.SuspendLayout()
        CType(Me.cmdRefreshTitleVested, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraBuyerSellerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraBuyerSellerInfo.SuspendLayout()
        CType(Me.fraSignHud, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraSignHud.SuspendLayout()
        CType(Me.txtSignHud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSignHud, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraEmails, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraEmails.SuspendLayout()
        CType(Me._txtEmail_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtEmail_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtEmail_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblEmails_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblEmails_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblEmails_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblEmails_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraPhones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraPhones.SuspendLayout()
        CType(Me._txtExt_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtExt_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtExt_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtPhone_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtPhone_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtPhone_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cboPhoneType_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cboPhoneType_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cboPhoneType_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblPhones_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraName.SuspendLayout()
        CType(Me.chkForeignAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSuffix, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraEntityTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraEntityTypes.SuspendLayout()
        CType(Me._optEntityType_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optEntityType_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._optEntityType_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAttachment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTaxNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboJoiningPhrases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboSalutations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtForeignStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTaxId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblJoining, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblNames_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblNames_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblNames_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblNames_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblForeignAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblAddress_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblAddress_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblAddress_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblAddress_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAttachmentAKA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCorporateInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCorporateInfo.SuspendLayout()
        CType(Me._txtCorpSubName_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpSubName_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpTitle_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpSigning_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpTitle_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpSigning_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpSubName_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpTitle_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._txtCorpSigning_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCorpStateOfIncorporation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblCorporateInfo_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdUp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTitleVestedIn
        '
        Me.txtTitleVestedIn.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitleVestedIn.Location = New System.Drawing.Point(7, 32)
        Me.txtTitleVestedIn.MaxLength = 0
        Me.txtTitleVestedIn.Multiline = True
        Me.txtTitleVestedIn.Name = "txtTitleVestedIn"
        Me.txtTitleVestedIn.RootElement.StretchVertically = True
        Me.txtTitleVestedIn.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTitleVestedIn.Size = New System.Drawing.Size(377, 102)
        Me.txtTitleVestedIn.TabIndex = 58
        Me.txtTitleVestedIn.TabStop = False
        '
        'cmdFinished
        '
        Me.cmdFinished.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFinished.Enabled = False
        Me.cmdFinished.Font = New System.Drawing.Font("Segoe UI", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdFinished.Location = New System.Drawing.Point(922, 443)
        Me.cmdFinished.Name = "cmdFinished"
        Me.cmdFinished.Size = New System.Drawing.Size(128, 55)
        Me.cmdFinished.TabIndex = 74
        Me.cmdFinished.Text = "&Ok"
        '
        'cmdPrevious
        '
        Me.cmdPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdPrevious.Enabled = False
        Me.cmdPrevious.Location = New System.Drawing.Point(791, 443)
        Me.cmdPrevious.Name = "cmdPrevious"
        Me.cmdPrevious.Size = New System.Drawing.Size(128, 55)
        Me.cmdPrevious.TabIndex = 75
        Me.cmdPrevious.Text = "&Back"
        '
        'cmdNext
        '
        Me.cmdNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNext.Enabled = False
        Me.cmdNext.Location = New System.Drawing.Point(1053, 443)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(128, 55)
        Me.cmdNext.TabIndex = 73
        Me.cmdNext.Text = "&Next"
        '
        'mnufile
        '
        Me.mnufile.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuFileSettlementStatement, Me.mnuFileExitSep, Me.mnuFinished})
        Me.mnufile.Name = "mnufile"
        Me.mnufile.Text = "&File"
        '
        'mnuFileSettlementStatement
        '
        Me.mnuFileSettlementStatement.Name = "mnuFileSettlementStatement"
        Me.mnuFileSettlementStatement.Text = "Settlement Statement"
        '
        'mnuFileExitSep
        '
        Me.mnuFileExitSep.Name = "mnuFileExitSep"
        Me.mnuFileExitSep.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuFinished
        '
        Me.mnuFinished.Name = "mnuFinished"
        Me.mnuFinished.Text = "E&xit"
        '
        'mnuLists
        '
        Me.mnuLists.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuListsJoiningPhrases, Me.mnuListsPhoneTypes, Me.mnuListsSalutations, Me.mnuListsSep0, Me.mnuListsAddressBook, Me.mnuListsSep1})
        Me.mnuLists.Name = "mnuLists"
        Me.mnuLists.Text = "&Lists"
        '
        'mnuListsJoiningPhrases
        '
        Me.mnuListsJoiningPhrases.Name = "mnuListsJoiningPhrases"
        Me.mnuListsJoiningPhrases.Text = "Joining Phrases"
        '
        'mnuListsPhoneTypes
        '
        Me.mnuListsPhoneTypes.Name = "mnuListsPhoneTypes"
        Me.mnuListsPhoneTypes.Text = "Phone Types"
        '
        'mnuListsSalutations
        '
        Me.mnuListsSalutations.Name = "mnuListsSalutations"
        Me.mnuListsSalutations.Text = "Salutations"
        '
        'mnuListsSep0
        '
        Me.mnuListsSep0.Name = "mnuListsSep0"
        Me.mnuListsSep0.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuListsAddressBook
        '
        Me.mnuListsAddressBook.Name = "mnuListsAddressBook"
        Me.mnuListsAddressBook.Text = "Address Book"
        '
        'mnuListsSep1
        '
        Me.mnuListsSep1.Name = "mnuListsSep1"
        Me.mnuListsSep1.TextAlignment = System.Drawing.ContentAlignment.MiddleLeft
        '
        'mnuHelp
        '
        Me.mnuHelp.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnuHelpContents})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpContents
        '
        Me.mnuHelpContents.Name = "mnuHelpContents"
        Me.mnuHelpContents.Text = "Contents..."
        '
        'cmdAdd
        '
        Me.cmdAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdAdd.Location = New System.Drawing.Point(18, 236)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(93, 29)
        Me.cmdAdd.TabIndex = 6
        Me.cmdAdd.TabStop = False
        Me.cmdAdd.Text = "&Add"
        '
        'cmdDelete
        '
        Me.cmdDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdDelete.Location = New System.Drawing.Point(18, 266)
        Me.cmdDelete.Name = "cmdDelete"
        Me.cmdDelete.Size = New System.Drawing.Size(93, 29)
        Me.cmdDelete.TabIndex = 7
        Me.cmdDelete.TabStop = False
        Me.cmdDelete.Text = "Delete"
        '
        'grpTop
        '
        Me.grpTop.Controls.Add(Me.uxSellersButton)
        Me.grpTop.Controls.Add(Me.uxBorrowersButton)
        Me.grpTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.grpTop.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTop.Location = New System.Drawing.Point(6, 26)
        Me.grpTop.Name = "grpTop"
        Me.grpTop.Size = New System.Drawing.Size(1188, 49)
        Me.grpTop.TabIndex = 2
        Me.grpTop.TabStop = False
        '
        'uxSellersButton
        '
        Me.uxSellersButton.Dock = System.Windows.Forms.DockStyle.Right
        Me.uxSellersButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxSellersButton.Location = New System.Drawing.Point(592, 0)
        Me.uxSellersButton.Name = "uxSellersButton"
        Me.uxSellersButton.Size = New System.Drawing.Size(596, 49)
        Me.uxSellersButton.TabIndex = 3
        Me.uxSellersButton.Text = "&Sellers"
        '
        'uxBorrowersButton
        '
        Me.uxBorrowersButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.uxBorrowersButton.Font = New System.Drawing.Font("Segoe UI", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxBorrowersButton.Location = New System.Drawing.Point(0, 0)
        Me.uxBorrowersButton.Name = "uxBorrowersButton"
        Me.uxBorrowersButton.Size = New System.Drawing.Size(596, 49)
        Me.uxBorrowersButton.TabIndex = 2
        Me.uxBorrowersButton.Text = "Borro&wers"
        '
        'BSGrid
        '
        Me.BSGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BSGrid.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BSGrid.Location = New System.Drawing.Point(26, 75)
        '
        '
        '
        Me.BSGrid.MasterTemplate.AllowAddNewRow = False
        Me.BSGrid.MasterTemplate.AllowColumnReorder = False
        Me.BSGrid.MasterTemplate.AllowDeleteRow = False
        Me.BSGrid.MasterTemplate.AllowEditRow = False
        Me.BSGrid.MasterTemplate.AutoGenerateColumns = False
        BSORDER.FieldName = "BSORDER"
        BSORDER.HeaderText = "#"
        BSORDER.MaxWidth = 25
        BSORDER.MinWidth = 25
        BSORDER.Name = "BSORDER"
        BSORDER.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        BSORDER.Width = 25
        BSNAME.FieldName = "BSNAME"
        BSNAME.HeaderText = "Name"
        BSNAME.Name = "BSNAME"
        BSNAME.Width = 770
        BSJOINING.FieldName = "BSJOINING"
        BSJOINING.HeaderText = "Joining Phrase"
        BSJOINING.MaxWidth = 370
        BSJOINING.MinWidth = 370
        BSJOINING.Name = "BSJOINING"
        BSJOINING.Width = 370
        Me.BSGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {BSORDER, BSNAME, BSJOINING})
        Me.BSGrid.MasterTemplate.EnableGrouping = False
        Me.BSGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.BSGrid.MasterTemplate.VerticalScrollState = Telerik.WinControls.UI.ScrollState.AlwaysShow
        Me.BSGrid.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.BSGrid.Name = "BSGrid"
        Me.BSGrid.ReadOnly = True
        Me.BSGrid.Size = New System.Drawing.Size(1166, 142)
        Me.BSGrid.TabIndex = 3
        '
        'grpBottom
        '
        Me.grpBottom.Controls.Add(Me.fraPronoun)
        Me.grpBottom.Controls.Add(Me.cmdFinished)
        Me.grpBottom.Controls.Add(Me.cmdPrevious)
        Me.grpBottom.Controls.Add(Me.cmdNext)
        Me.grpBottom.Controls.Add(Me.fraRight)
        Me.grpBottom.Controls.Add(Me.fraBuyerSellerInfo)
        Me.grpBottom.Cursor = System.Windows.Forms.Cursors.Default
        Me.grpBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.grpBottom.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBottom.Location = New System.Drawing.Point(6, 217)
        Me.grpBottom.Name = "grpBottom"
        Me.grpBottom.Size = New System.Drawing.Size(1188, 504)
        Me.grpBottom.TabIndex = 76
        Me.grpBottom.TabStop = False
        '
        'fraPronoun
        '
        Me.fraPronoun.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPronoun.Controls.Add(Me.txtPronounAcknowledgment)
        Me.fraPronoun.Controls.Add(Me.lblPronoun)
        Me.fraPronoun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPronoun.HeaderText = ""
        Me.fraPronoun.Location = New System.Drawing.Point(805, 401)
        Me.fraPronoun.Name = "fraPronoun"
        Me.fraPronoun.Size = New System.Drawing.Size(392, 33)
        Me.fraPronoun.TabIndex = 66
        '
        'txtPronounAcknowledgment
        '
        Me.txtPronounAcknowledgment.AcceptsReturn = True
        Me.txtPronounAcknowledgment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPronounAcknowledgment.Location = New System.Drawing.Point(69, 5)
        Me.txtPronounAcknowledgment.MaxLength = 0
        Me.txtPronounAcknowledgment.Name = "txtPronounAcknowledgment"
        Me.txtPronounAcknowledgment.Size = New System.Drawing.Size(316, 23)
        Me.txtPronounAcknowledgment.TabIndex = 67
        Me.txtPronounAcknowledgment.TabStop = False
        '
        'lblPronoun
        '
        Me.lblPronoun.AutoSize = False
        Me.lblPronoun.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPronoun.Location = New System.Drawing.Point(8, 8)
        Me.lblPronoun.Name = "lblPronoun"
        Me.lblPronoun.Size = New System.Drawing.Size(65, 20)
        Me.lblPronoun.TabIndex = 111
        Me.lblPronoun.Text = "Pronoun:"
        '
        'fraRight
        '
        Me.fraRight.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraRight.Controls.Add(Me.fraNotes)
        Me.fraRight.Controls.Add(Me.fraJoining)
        Me.fraRight.Controls.Add(Me.fraTitleVested)
        Me.fraRight.Dock = System.Windows.Forms.DockStyle.Left
        Me.fraRight.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraRight.HeaderText = ""
        Me.fraRight.Location = New System.Drawing.Point(790, 0)
        Me.fraRight.Name = "fraRight"
        Me.fraRight.Padding = New System.Windows.Forms.Padding(0)
        Me.fraRight.Size = New System.Drawing.Size(408, 504)
        Me.fraRight.TabIndex = 55
        '
        'fraNotes
        '
        Me.fraNotes.Controls.Add(Me.txtNotes)
        Me.fraNotes.Controls.Add(Me.lblNotes)
        Me.fraNotes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraNotes.Location = New System.Drawing.Point(15, 273)
        Me.fraNotes.Name = "fraNotes"
        Me.fraNotes.Size = New System.Drawing.Size(392, 127)
        Me.fraNotes.TabIndex = 64
        '
        'txtNotes
        '
        Me.txtNotes.AcceptsReturn = True
        Me.txtNotes.AutoSize = False
        Me.txtNotes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(7, 20)
        Me.txtNotes.MaxLength = 0
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(377, 102)
        Me.txtNotes.TabIndex = 65
        Me.txtNotes.TabStop = False
        '
        'lblNotes
        '
        Me.lblNotes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNotes.Location = New System.Drawing.Point(2, 0)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(45, 21)
        Me.lblNotes.TabIndex = 110
        Me.lblNotes.Text = "Notes:"
        '
        'fraJoining
        '
        Me.fraJoining.Controls.Add(Me._optNames_0)
        Me.fraJoining.Controls.Add(Me.txtNames)
        Me.fraJoining.Controls.Add(Me._optNames_1)
        Me.fraJoining.Controls.Add(Me._optNames_2)
        Me.fraJoining.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraJoining.Location = New System.Drawing.Point(15, 142)
        Me.fraJoining.Name = "fraJoining"
        Me.fraJoining.Size = New System.Drawing.Size(392, 129)
        Me.fraJoining.TabIndex = 59
        '
        '_optNames_0
        '
        Me._optNames_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNames_0.Location = New System.Drawing.Point(5, 2)
        Me._optNames_0.Name = "_optNames_0"
        Me._optNames_0.Size = New System.Drawing.Size(62, 21)
        Me._optNames_0.TabIndex = 60
        Me._optNames_0.TabStop = False
        Me._optNames_0.Text = "Na&mes"
        '
        'txtNames
        '
        Me.txtNames.AcceptsReturn = True
        Me.txtNames.AutoSize = False
        Me.txtNames.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNames.Location = New System.Drawing.Point(7, 23)
        Me.txtNames.MaxLength = 0
        Me.txtNames.Multiline = True
        Me.txtNames.Name = "txtNames"
        Me.txtNames.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNames.Size = New System.Drawing.Size(377, 102)
        Me.txtNames.TabIndex = 63
        Me.txtNames.TabStop = False
        '
        '_optNames_1
        '
        Me._optNames_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNames_1.Location = New System.Drawing.Point(112, 2)
        Me._optNames_1.Name = "_optNames_1"
        Me._optNames_1.Size = New System.Drawing.Size(104, 21)
        Me._optNames_1.TabIndex = 61
        Me._optNames_1.TabStop = False
        Me._optNames_1.Text = "Names &Joined"
        '
        '_optNames_2
        '
        Me._optNames_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optNames_2.Location = New System.Drawing.Point(261, 2)
        Me._optNames_2.Name = "_optNames_2"
        Me._optNames_2.Size = New System.Drawing.Size(102, 21)
        Me._optNames_2.TabIndex = 62
        Me._optNames_2.TabStop = False
        Me._optNames_2.Text = "Joined w/ a&ka"
        '
        'fraTitleVested
        '
        Me.fraTitleVested.Controls.Add(Me.txtTitleVestedIn)
        Me.fraTitleVested.Controls.Add(Me.cmdRefreshTitleVested)
        Me.fraTitleVested.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTitleVested.Location = New System.Drawing.Point(15, 3)
        Me.fraTitleVested.Name = "fraTitleVested"
        Me.fraTitleVested.Size = New System.Drawing.Size(392, 137)
        Me.fraTitleVested.TabIndex = 56
        '
        'cmdRefreshTitleVested
        '
        Me.cmdRefreshTitleVested.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRefreshTitleVested.Location = New System.Drawing.Point(5, 3)
        Me.cmdRefreshTitleVested.Name = "cmdRefreshTitleVested"
        Me.cmdRefreshTitleVested.Size = New System.Drawing.Size(223, 28)
        Me.cmdRefreshTitleVested.TabIndex = 57
        Me.cmdRefreshTitleVested.TabStop = False
        Me.cmdRefreshTitleVested.Text = "Title &Vested in Borrowers:"
        '
        'fraBuyerSellerInfo
        '
        Me.fraBuyerSellerInfo.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraBuyerSellerInfo.Controls.Add(Me.fraSignHud)
        Me.fraBuyerSellerInfo.Controls.Add(Me.fraEmails)
        Me.fraBuyerSellerInfo.Controls.Add(Me.fraPhones)
        Me.fraBuyerSellerInfo.Controls.Add(Me.fraName)
        Me.fraBuyerSellerInfo.Controls.Add(Me.fraCorporateInfo)
        Me.fraBuyerSellerInfo.Dock = System.Windows.Forms.DockStyle.Left
        Me.fraBuyerSellerInfo.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraBuyerSellerInfo.HeaderText = "Buyer / Seller Name"
        Me.fraBuyerSellerInfo.Location = New System.Drawing.Point(0, 0)
        Me.fraBuyerSellerInfo.Name = "fraBuyerSellerInfo"
        Me.fraBuyerSellerInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.fraBuyerSellerInfo.Size = New System.Drawing.Size(790, 504)
        Me.fraBuyerSellerInfo.TabIndex = 4
        Me.fraBuyerSellerInfo.Text = "Buyer / Seller Name"
        '
        'fraSignHud
        '
        Me.fraSignHud.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraSignHud.Controls.Add(Me.txtSignHud)
        Me.fraSignHud.Controls.Add(Me.lblSignHud)
        Me.fraSignHud.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraSignHud.HeaderText = ""
        Me.fraSignHud.Location = New System.Drawing.Point(5, 342)
        Me.fraSignHud.Name = "fraSignHud"
        Me.fraSignHud.Padding = New System.Windows.Forms.Padding(0)
        Me.fraSignHud.Size = New System.Drawing.Size(780, 44)
        Me.fraSignHud.TabIndex = 42
        '
        'txtSignHud
        '
        Me.txtSignHud.AcceptsReturn = True
        Me.txtSignHud.AutoSize = False
        Me.txtSignHud.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSignHud.Location = New System.Drawing.Point(74, 5)
        Me.txtSignHud.MaxLength = 0
        Me.txtSignHud.Multiline = True
        Me.txtSignHud.Name = "txtSignHud"
        Me.txtSignHud.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSignHud.Size = New System.Drawing.Size(701, 34)
        Me.txtSignHud.TabIndex = 43
        Me.txtSignHud.Text = "txtSignHud" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'lblSignHud
        '
        Me.lblSignHud.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSignHud.Location = New System.Drawing.Point(3, 12)
        Me.lblSignHud.Name = "lblSignHud"
        Me.lblSignHud.Size = New System.Drawing.Size(67, 21)
        Me.lblSignHud.TabIndex = 109
        Me.lblSignHud.Text = "Sign HUD:"
        '
        'fraEmails
        '
        Me.fraEmails.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraEmails.Controls.Add(Me._txtEmail_2)
        Me.fraEmails.Controls.Add(Me._txtEmail_1)
        Me.fraEmails.Controls.Add(Me._txtEmail_0)
        Me.fraEmails.Controls.Add(Me._lblEmails_2)
        Me.fraEmails.Controls.Add(Me._lblEmails_1)
        Me.fraEmails.Controls.Add(Me._lblEmails_0)
        Me.fraEmails.Controls.Add(Me._lblEmails_3)
        Me.fraEmails.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEmails.HeaderText = ""
        Me.fraEmails.Location = New System.Drawing.Point(439, 244)
        Me.fraEmails.Name = "fraEmails"
        Me.fraEmails.Padding = New System.Windows.Forms.Padding(0)
        Me.fraEmails.Size = New System.Drawing.Size(346, 97)
        Me.fraEmails.TabIndex = 38
        '
        '_txtEmail_2
        '
        Me._txtEmail_2.AcceptsReturn = True
        Me._txtEmail_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEmail_2.Location = New System.Drawing.Point(25, 68)
        Me._txtEmail_2.MaxLength = 40
        Me._txtEmail_2.Name = "_txtEmail_2"
        Me._txtEmail_2.Size = New System.Drawing.Size(316, 23)
        Me._txtEmail_2.TabIndex = 41
        '
        '_txtEmail_1
        '
        Me._txtEmail_1.AcceptsReturn = True
        Me._txtEmail_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEmail_1.Location = New System.Drawing.Point(25, 46)
        Me._txtEmail_1.MaxLength = 40
        Me._txtEmail_1.Name = "_txtEmail_1"
        Me._txtEmail_1.Size = New System.Drawing.Size(316, 23)
        Me._txtEmail_1.TabIndex = 40
        '
        '_txtEmail_0
        '
        Me._txtEmail_0.AcceptsReturn = True
        Me._txtEmail_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtEmail_0.Location = New System.Drawing.Point(25, 24)
        Me._txtEmail_0.MaxLength = 40
        Me._txtEmail_0.Name = "_txtEmail_0"
        Me._txtEmail_0.Size = New System.Drawing.Size(316, 23)
        Me._txtEmail_0.TabIndex = 39
        '
        '_lblEmails_2
        '
        Me._lblEmails_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEmails_2.Location = New System.Drawing.Point(8, 70)
        Me._lblEmails_2.Name = "_lblEmails_2"
        Me._lblEmails_2.Size = New System.Drawing.Size(17, 21)
        Me._lblEmails_2.TabIndex = 108
        Me._lblEmails_2.Text = "3."
        '
        '_lblEmails_1
        '
        Me._lblEmails_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEmails_1.Location = New System.Drawing.Point(8, 48)
        Me._lblEmails_1.Name = "_lblEmails_1"
        Me._lblEmails_1.Size = New System.Drawing.Size(17, 21)
        Me._lblEmails_1.TabIndex = 107
        Me._lblEmails_1.Text = "2."
        '
        '_lblEmails_0
        '
        Me._lblEmails_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEmails_0.Location = New System.Drawing.Point(8, 26)
        Me._lblEmails_0.Name = "_lblEmails_0"
        Me._lblEmails_0.Size = New System.Drawing.Size(17, 21)
        Me._lblEmails_0.TabIndex = 106
        Me._lblEmails_0.Text = "1."
        '
        '_lblEmails_3
        '
        Me._lblEmails_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblEmails_3.Location = New System.Drawing.Point(25, 2)
        Me._lblEmails_3.Name = "_lblEmails_3"
        Me._lblEmails_3.Size = New System.Drawing.Size(105, 21)
        Me._lblEmails_3.TabIndex = 105
        Me._lblEmails_3.Text = "Email Addresses:"
        '
        'fraPhones
        '
        Me.fraPhones.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraPhones.Controls.Add(Me._txtExt_0)
        Me.fraPhones.Controls.Add(Me._txtExt_1)
        Me.fraPhones.Controls.Add(Me._txtExt_2)
        Me.fraPhones.Controls.Add(Me._txtPhone_0)
        Me.fraPhones.Controls.Add(Me._txtPhone_1)
        Me.fraPhones.Controls.Add(Me._txtPhone_2)
        Me.fraPhones.Controls.Add(Me._cboPhoneType_0)
        Me.fraPhones.Controls.Add(Me._cboPhoneType_1)
        Me.fraPhones.Controls.Add(Me._cboPhoneType_2)
        Me.fraPhones.Controls.Add(Me._lblPhones_2)
        Me.fraPhones.Controls.Add(Me._lblPhones_1)
        Me.fraPhones.Controls.Add(Me._lblPhones_0)
        Me.fraPhones.Controls.Add(Me._lblPhones_4)
        Me.fraPhones.Controls.Add(Me._lblPhones_5)
        Me.fraPhones.Controls.Add(Me._lblPhones_3)
        Me.fraPhones.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraPhones.HeaderText = ""
        Me.fraPhones.Location = New System.Drawing.Point(5, 244)
        Me.fraPhones.Name = "fraPhones"
        Me.fraPhones.Padding = New System.Windows.Forms.Padding(0)
        Me.fraPhones.Size = New System.Drawing.Size(432, 97)
        Me.fraPhones.TabIndex = 28
        '
        '_txtExt_0
        '
        Me._txtExt_0.AcceptsReturn = True
        Me._txtExt_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtExt_0.Location = New System.Drawing.Point(195, 24)
        Me._txtExt_0.MaxLength = 5
        Me._txtExt_0.Name = "_txtExt_0"
        Me._txtExt_0.Size = New System.Drawing.Size(64, 23)
        Me._txtExt_0.TabIndex = 30
        '
        '_txtExt_1
        '
        Me._txtExt_1.AcceptsReturn = True
        Me._txtExt_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtExt_1.Location = New System.Drawing.Point(195, 46)
        Me._txtExt_1.MaxLength = 5
        Me._txtExt_1.Name = "_txtExt_1"
        Me._txtExt_1.Size = New System.Drawing.Size(64, 23)
        Me._txtExt_1.TabIndex = 33
        '
        '_txtExt_2
        '
        Me._txtExt_2.AcceptsReturn = True
        Me._txtExt_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtExt_2.Location = New System.Drawing.Point(195, 68)
        Me._txtExt_2.MaxLength = 5
        Me._txtExt_2.Name = "_txtExt_2"
        Me._txtExt_2.Size = New System.Drawing.Size(64, 23)
        Me._txtExt_2.TabIndex = 36
        '
        '_txtPhone_0
        '
        Me._txtPhone_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPhone_0.Location = New System.Drawing.Point(25, 24)
        Me._txtPhone_0.Name = "_txtPhone_0"
        Me._txtPhone_0.Size = New System.Drawing.Size(173, 23)
        Me._txtPhone_0.TabIndex = 29
        Me._txtPhone_0.TabStop = False
        '
        '_txtPhone_1
        '
        Me._txtPhone_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPhone_1.Location = New System.Drawing.Point(25, 46)
        Me._txtPhone_1.Name = "_txtPhone_1"
        Me._txtPhone_1.Size = New System.Drawing.Size(173, 23)
        Me._txtPhone_1.TabIndex = 32
        Me._txtPhone_1.TabStop = False
        '
        '_txtPhone_2
        '
        Me._txtPhone_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtPhone_2.Location = New System.Drawing.Point(25, 68)
        Me._txtPhone_2.Name = "_txtPhone_2"
        Me._txtPhone_2.Size = New System.Drawing.Size(173, 23)
        Me._txtPhone_2.TabIndex = 35
        Me._txtPhone_2.TabStop = False
        '
        '_cboPhoneType_0
        '
        Me._cboPhoneType_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboPhoneType_0.Location = New System.Drawing.Point(258, 24)
        Me._cboPhoneType_0.Name = "_cboPhoneType_0"
        Me._cboPhoneType_0.Size = New System.Drawing.Size(165, 23)
        Me._cboPhoneType_0.TabIndex = 31
        '
        '_cboPhoneType_1
        '
        Me._cboPhoneType_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboPhoneType_1.Location = New System.Drawing.Point(258, 46)
        Me._cboPhoneType_1.Name = "_cboPhoneType_1"
        Me._cboPhoneType_1.Size = New System.Drawing.Size(165, 23)
        Me._cboPhoneType_1.TabIndex = 34
        '
        '_cboPhoneType_2
        '
        Me._cboPhoneType_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cboPhoneType_2.Location = New System.Drawing.Point(258, 68)
        Me._cboPhoneType_2.Name = "_cboPhoneType_2"
        Me._cboPhoneType_2.Size = New System.Drawing.Size(165, 23)
        Me._cboPhoneType_2.TabIndex = 37
        '
        '_lblPhones_2
        '
        Me._lblPhones_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_2.Location = New System.Drawing.Point(8, 70)
        Me._lblPhones_2.Name = "_lblPhones_2"
        Me._lblPhones_2.Size = New System.Drawing.Size(17, 21)
        Me._lblPhones_2.TabIndex = 104
        Me._lblPhones_2.Text = "3."
        '
        '_lblPhones_1
        '
        Me._lblPhones_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_1.Location = New System.Drawing.Point(8, 48)
        Me._lblPhones_1.Name = "_lblPhones_1"
        Me._lblPhones_1.Size = New System.Drawing.Size(17, 21)
        Me._lblPhones_1.TabIndex = 103
        Me._lblPhones_1.Text = "2."
        '
        '_lblPhones_0
        '
        Me._lblPhones_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_0.Location = New System.Drawing.Point(8, 26)
        Me._lblPhones_0.Name = "_lblPhones_0"
        Me._lblPhones_0.Size = New System.Drawing.Size(17, 21)
        Me._lblPhones_0.TabIndex = 102
        Me._lblPhones_0.Text = "1."
        '
        '_lblPhones_4
        '
        Me._lblPhones_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_4.Location = New System.Drawing.Point(198, 2)
        Me._lblPhones_4.Name = "_lblPhones_4"
        Me._lblPhones_4.Size = New System.Drawing.Size(27, 21)
        Me._lblPhones_4.TabIndex = 101
        Me._lblPhones_4.Text = "Ext:"
        '
        '_lblPhones_5
        '
        Me._lblPhones_5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_5.Location = New System.Drawing.Point(262, 2)
        Me._lblPhones_5.Name = "_lblPhones_5"
        Me._lblPhones_5.Size = New System.Drawing.Size(44, 21)
        Me._lblPhones_5.TabIndex = 100
        Me._lblPhones_5.Text = "Types:"
        '
        '_lblPhones_3
        '
        Me._lblPhones_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblPhones_3.Location = New System.Drawing.Point(25, 2)
        Me._lblPhones_3.Name = "_lblPhones_3"
        Me._lblPhones_3.Size = New System.Drawing.Size(105, 21)
        Me._lblPhones_3.TabIndex = 99
        Me._lblPhones_3.Text = "Phone Numbers:"
        '
        'fraName
        '
        Me.fraName.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraName.Controls.Add(Me.chkForeignAddress)
        Me.fraName.Controls.Add(Me.txtFirstName)
        Me.fraName.Controls.Add(Me.txtMiddleName)
        Me.fraName.Controls.Add(Me.txtLastName)
        Me.fraName.Controls.Add(Me.txtSuffix)
        Me.fraName.Controls.Add(Me.fraEntityTypes)
        Me.fraName.Controls.Add(Me.txtAttachment)
        Me.fraName.Controls.Add(Me.txtTaxNumber)
        Me.fraName.Controls.Add(Me.txtFullName)
        Me.fraName.Controls.Add(Me.cboJoiningPhrases)
        Me.fraName.Controls.Add(Me.cboSalutations)
        Me.fraName.Controls.Add(Me.cboStates)
        Me.fraName.Controls.Add(Me.cboCity)
        Me.fraName.Controls.Add(Me.txtStreet)
        Me.fraName.Controls.Add(Me.txtZip)
        Me.fraName.Controls.Add(Me.txtForeignStreet)
        Me.fraName.Controls.Add(Me.lblTaxId)
        Me.fraName.Controls.Add(Me.lblFullName)
        Me.fraName.Controls.Add(Me.lblJoining)
        Me.fraName.Controls.Add(Me._lblNames_1)
        Me.fraName.Controls.Add(Me._lblNames_2)
        Me.fraName.Controls.Add(Me._lblNames_3)
        Me.fraName.Controls.Add(Me._lblNames_4)
        Me.fraName.Controls.Add(Me.lblForeignAddress)
        Me.fraName.Controls.Add(Me._lblAddress_3)
        Me.fraName.Controls.Add(Me._lblAddress_2)
        Me.fraName.Controls.Add(Me._lblAddress_1)
        Me.fraName.Controls.Add(Me._lblAddress_0)
        Me.fraName.Controls.Add(Me.lblAttachmentAKA)
        Me.fraName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraName.HeaderText = ""
        Me.fraName.Location = New System.Drawing.Point(5, 21)
        Me.fraName.Name = "fraName"
        Me.fraName.Padding = New System.Windows.Forms.Padding(0)
        Me.fraName.Size = New System.Drawing.Size(780, 222)
        Me.fraName.TabIndex = 5
        '
        'chkForeignAddress
        '
        Me.chkForeignAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkForeignAddress.Location = New System.Drawing.Point(102, 141)
        Me.chkForeignAddress.Name = "chkForeignAddress"
        Me.chkForeignAddress.Size = New System.Drawing.Size(117, 21)
        Me.chkForeignAddress.TabIndex = 21
        Me.chkForeignAddress.TabStop = False
        Me.chkForeignAddress.Text = "Foreign Address"
        '
        'txtFirstName
        '
        Me.txtFirstName.AcceptsReturn = True
        Me.txtFirstName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(102, 72)
        Me.txtFirstName.MaxLength = 30
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(202, 23)
        Me.txtFirstName.TabIndex = 14
        '
        'txtMiddleName
        '
        Me.txtMiddleName.AcceptsReturn = True
        Me.txtMiddleName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMiddleName.Location = New System.Drawing.Point(302, 72)
        Me.txtMiddleName.MaxLength = 30
        Me.txtMiddleName.Name = "txtMiddleName"
        Me.txtMiddleName.Size = New System.Drawing.Size(202, 23)
        Me.txtMiddleName.TabIndex = 15
        '
        'txtLastName
        '
        Me.txtLastName.AcceptsReturn = True
        Me.txtLastName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(502, 72)
        Me.txtLastName.MaxLength = 30
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(202, 23)
        Me.txtLastName.TabIndex = 16
        '
        'txtSuffix
        '
        Me.txtSuffix.AcceptsReturn = True
        Me.txtSuffix.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuffix.Location = New System.Drawing.Point(702, 72)
        Me.txtSuffix.MaxLength = 15
        Me.txtSuffix.Name = "txtSuffix"
        Me.txtSuffix.Size = New System.Drawing.Size(73, 23)
        Me.txtSuffix.TabIndex = 17
        '
        'fraEntityTypes
        '
        Me.fraEntityTypes.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraEntityTypes.Controls.Add(Me._optEntityType_1)
        Me.fraEntityTypes.Controls.Add(Me._optEntityType_0)
        Me.fraEntityTypes.Controls.Add(Me._optEntityType_2)
        Me.fraEntityTypes.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraEntityTypes.HeaderText = "Type:"
        Me.fraEntityTypes.Location = New System.Drawing.Point(104, 3)
        Me.fraEntityTypes.Name = "fraEntityTypes"
        Me.fraEntityTypes.Padding = New System.Windows.Forms.Padding(0)
        Me.fraEntityTypes.Size = New System.Drawing.Size(671, 47)
        Me.fraEntityTypes.TabIndex = 8
        Me.fraEntityTypes.Text = "Type:"
        '
        '_optEntityType_1
        '
        Me._optEntityType_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optEntityType_1.Location = New System.Drawing.Point(430, 18)
        Me._optEntityType_1.Name = "_optEntityType_1"
        Me._optEntityType_1.Size = New System.Drawing.Size(67, 21)
        Me._optEntityType_1.TabIndex = 11
        Me._optEntityType_1.Text = "Woman"
        '
        '_optEntityType_0
        '
        Me._optEntityType_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optEntityType_0.Location = New System.Drawing.Point(280, 18)
        Me._optEntityType_0.Name = "_optEntityType_0"
        Me._optEntityType_0.Size = New System.Drawing.Size(47, 21)
        Me._optEntityType_0.TabIndex = 10
        Me._optEntityType_0.Text = "Man"
        '
        '_optEntityType_2
        '
        Me._optEntityType_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optEntityType_2.Location = New System.Drawing.Point(55, 18)
        Me._optEntityType_2.Name = "_optEntityType_2"
        Me._optEntityType_2.Size = New System.Drawing.Size(140, 21)
        Me._optEntityType_2.TabIndex = 9
        Me._optEntityType_2.Text = "Corporation / Estate"
        '
        'txtAttachment
        '
        Me.txtAttachment.AcceptsReturn = True
        Me.txtAttachment.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAttachment.Location = New System.Drawing.Point(180, 191)
        Me.txtAttachment.MaxLength = 80
        Me.txtAttachment.Name = "txtAttachment"
        Me.txtAttachment.Size = New System.Drawing.Size(595, 23)
        Me.txtAttachment.TabIndex = 27
        '
        'txtTaxNumber
        '
        Me.txtTaxNumber.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTaxNumber.Location = New System.Drawing.Point(653, 116)
        Me.txtTaxNumber.Name = "txtTaxNumber"
        Me.txtTaxNumber.Size = New System.Drawing.Size(122, 23)
        Me.txtTaxNumber.TabIndex = 20
        Me.txtTaxNumber.TabStop = False
        '
        'txtFullName
        '
        Me.txtFullName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFullName.Location = New System.Drawing.Point(102, 94)
        Me.txtFullName.Name = "txtFullName"
        Me.txtFullName.Size = New System.Drawing.Size(673, 23)
        Me.txtFullName.TabIndex = 18
        '
        'cboJoiningPhrases
        '
        Me.cboJoiningPhrases.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboJoiningPhrases.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboJoiningPhrases.Location = New System.Drawing.Point(102, 116)
        Me.cboJoiningPhrases.Name = "cboJoiningPhrases"
        Me.cboJoiningPhrases.Size = New System.Drawing.Size(425, 23)
        Me.cboJoiningPhrases.TabIndex = 19
        '
        'cboSalutations
        '
        Me.cboSalutations.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboSalutations.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSalutations.Location = New System.Drawing.Point(7, 72)
        Me.cboSalutations.Name = "cboSalutations"
        Me.cboSalutations.Size = New System.Drawing.Size(96, 23)
        Me.cboSalutations.TabIndex = 13
        '
        'cboStates
        '
        Me.cboStates.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboStates.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboStates.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboStates.Location = New System.Drawing.Point(644, 162)
        Me.cboStates.Name = "cboStates"
        Me.cboStates.Size = New System.Drawing.Size(131, 23)
        Me.cboStates.TabIndex = 26
        '
        'cboCity
        '
        Me.cboCity.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCity.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCity.Location = New System.Drawing.Point(458, 162)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(188, 23)
        Me.cboCity.TabIndex = 25
        '
        'txtStreet
        '
        Me.txtStreet.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txtStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStreet.Location = New System.Drawing.Point(102, 162)
        Me.txtStreet.Name = "txtStreet"
        Me.txtStreet.Size = New System.Drawing.Size(249, 23)
        Me.txtStreet.TabIndex = 23
        '
        'txtZip
        '
        Me.txtZip.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtZip.Location = New System.Drawing.Point(349, 162)
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(110, 23)
        Me.txtZip.TabIndex = 24
        Me.txtZip.TabStop = False
        '
        'txtForeignStreet
        '
        Me.txtForeignStreet.AcceptsReturn = True
        Me.txtForeignStreet.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtForeignStreet.Location = New System.Drawing.Point(102, 162)
        Me.txtForeignStreet.MaxLength = 100
        Me.txtForeignStreet.Name = "txtForeignStreet"
        Me.txtForeignStreet.Size = New System.Drawing.Size(673, 23)
        Me.txtForeignStreet.TabIndex = 22
        Me.txtForeignStreet.Text = "txtForeignAddress"
        Me.txtForeignStreet.Visible = False
        '
        'lblTaxId
        '
        Me.lblTaxId.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTaxId.Location = New System.Drawing.Point(559, 118)
        Me.lblTaxId.Name = "lblTaxId"
        Me.lblTaxId.Size = New System.Drawing.Size(92, 21)
        Me.lblTaxId.TabIndex = 98
        Me.lblTaxId.Text = "Federal Tax Id:"
        '
        'lblFullName
        '
        Me.lblFullName.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFullName.Location = New System.Drawing.Point(31, 96)
        Me.lblFullName.Name = "lblFullName"
        Me.lblFullName.Size = New System.Drawing.Size(69, 21)
        Me.lblFullName.TabIndex = 97
        Me.lblFullName.Text = "Full Name:"
        '
        'lblJoining
        '
        Me.lblJoining.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJoining.Location = New System.Drawing.Point(5, 118)
        Me.lblJoining.Name = "lblJoining"
        Me.lblJoining.Size = New System.Drawing.Size(95, 21)
        Me.lblJoining.TabIndex = 96
        Me.lblJoining.Text = "Joining Phrase:"
        '
        '_lblNames_1
        '
        Me._lblNames_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNames_1.Location = New System.Drawing.Point(103, 52)
        Me._lblNames_1.Name = "_lblNames_1"
        Me._lblNames_1.Size = New System.Drawing.Size(73, 21)
        Me._lblNames_1.TabIndex = 95
        Me._lblNames_1.Text = "First Name:"
        '
        '_lblNames_2
        '
        Me._lblNames_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNames_2.Location = New System.Drawing.Point(303, 52)
        Me._lblNames_2.Name = "_lblNames_2"
        Me._lblNames_2.Size = New System.Drawing.Size(51, 21)
        Me._lblNames_2.TabIndex = 94
        Me._lblNames_2.Text = "Middle:"
        '
        '_lblNames_3
        '
        Me._lblNames_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNames_3.Location = New System.Drawing.Point(502, 52)
        Me._lblNames_3.Name = "_lblNames_3"
        Me._lblNames_3.Size = New System.Drawing.Size(72, 21)
        Me._lblNames_3.TabIndex = 93
        Me._lblNames_3.Text = "Last Name:"
        '
        '_lblNames_4
        '
        Me._lblNames_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblNames_4.Location = New System.Drawing.Point(701, 52)
        Me._lblNames_4.Name = "_lblNames_4"
        Me._lblNames_4.Size = New System.Drawing.Size(42, 21)
        Me._lblNames_4.TabIndex = 92
        Me._lblNames_4.Text = "Suffix:"
        '
        'lblForeignAddress
        '
        Me.lblForeignAddress.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblForeignAddress.Location = New System.Drawing.Point(43, 163)
        Me.lblForeignAddress.Name = "lblForeignAddress"
        Me.lblForeignAddress.Size = New System.Drawing.Size(57, 21)
        Me.lblForeignAddress.TabIndex = 91
        Me.lblForeignAddress.Text = "Address:"
        Me.lblForeignAddress.Visible = False
        '
        '_lblAddress_3
        '
        Me._lblAddress_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAddress_3.Location = New System.Drawing.Point(353, 141)
        Me._lblAddress_3.Name = "_lblAddress_3"
        Me._lblAddress_3.Size = New System.Drawing.Size(28, 21)
        Me._lblAddress_3.TabIndex = 90
        Me._lblAddress_3.Text = "Zip:"
        '
        '_lblAddress_2
        '
        Me._lblAddress_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAddress_2.Location = New System.Drawing.Point(647, 141)
        Me._lblAddress_2.Name = "_lblAddress_2"
        Me._lblAddress_2.Size = New System.Drawing.Size(40, 21)
        Me._lblAddress_2.TabIndex = 89
        Me._lblAddress_2.Text = "State:"
        '
        '_lblAddress_1
        '
        Me._lblAddress_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAddress_1.Location = New System.Drawing.Point(460, 141)
        Me._lblAddress_1.Name = "_lblAddress_1"
        Me._lblAddress_1.Size = New System.Drawing.Size(32, 21)
        Me._lblAddress_1.TabIndex = 88
        Me._lblAddress_1.Text = "City:"
        '
        '_lblAddress_0
        '
        Me._lblAddress_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblAddress_0.Location = New System.Drawing.Point(82, 163)
        Me._lblAddress_0.Name = "_lblAddress_0"
        Me._lblAddress_0.Size = New System.Drawing.Size(45, 21)
        Me._lblAddress_0.TabIndex = 87
        Me._lblAddress_0.Text = "Street:"
        '
        'lblAttachmentAKA
        '
        Me.lblAttachmentAKA.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAttachmentAKA.Location = New System.Drawing.Point(5, 193)
        Me.lblAttachmentAKA.Name = "lblAttachmentAKA"
        Me.lblAttachmentAKA.Size = New System.Drawing.Size(172, 21)
        Me.lblAttachmentAKA.TabIndex = 86
        Me.lblAttachmentAKA.Text = "Name attachment (fka, aka):"
        '
        'fraCorporateInfo
        '
        Me.fraCorporateInfo.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSubName_2)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSubName_1)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpTitle_2)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSigning_2)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpTitle_1)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSigning_1)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSubName_0)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpTitle_0)
        Me.fraCorporateInfo.Controls.Add(Me._txtCorpSigning_0)
        Me.fraCorporateInfo.Controls.Add(Me.cboCorpStateOfIncorporation)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_2)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_1)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_0)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_5)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_4)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_6)
        Me.fraCorporateInfo.Controls.Add(Me._lblCorporateInfo_3)
        Me.fraCorporateInfo.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCorporateInfo.HeaderText = "Corporate Information:"
        Me.fraCorporateInfo.Location = New System.Drawing.Point(5, 389)
        Me.fraCorporateInfo.Name = "fraCorporateInfo"
        Me.fraCorporateInfo.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCorporateInfo.Size = New System.Drawing.Size(780, 112)
        Me.fraCorporateInfo.TabIndex = 44
        Me.fraCorporateInfo.Text = "Corporate Information:"
        '
        '_txtCorpSubName_2
        '
        Me._txtCorpSubName_2.AcceptsReturn = True
        Me._txtCorpSubName_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSubName_2.Location = New System.Drawing.Point(385, 81)
        Me._txtCorpSubName_2.MaxLength = 70
        Me._txtCorpSubName_2.Name = "_txtCorpSubName_2"
        Me._txtCorpSubName_2.Size = New System.Drawing.Size(198, 23)
        Me._txtCorpSubName_2.TabIndex = 53
        '
        '_txtCorpSubName_1
        '
        Me._txtCorpSubName_1.AcceptsReturn = True
        Me._txtCorpSubName_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSubName_1.Location = New System.Drawing.Point(385, 59)
        Me._txtCorpSubName_1.MaxLength = 70
        Me._txtCorpSubName_1.Name = "_txtCorpSubName_1"
        Me._txtCorpSubName_1.Size = New System.Drawing.Size(198, 23)
        Me._txtCorpSubName_1.TabIndex = 50
        '
        '_txtCorpTitle_2
        '
        Me._txtCorpTitle_2.AcceptsReturn = True
        Me._txtCorpTitle_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpTitle_2.Location = New System.Drawing.Point(208, 81)
        Me._txtCorpTitle_2.MaxLength = 70
        Me._txtCorpTitle_2.Name = "_txtCorpTitle_2"
        Me._txtCorpTitle_2.Size = New System.Drawing.Size(180, 23)
        Me._txtCorpTitle_2.TabIndex = 52
        '
        '_txtCorpSigning_2
        '
        Me._txtCorpSigning_2.AcceptsReturn = True
        Me._txtCorpSigning_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSigning_2.Location = New System.Drawing.Point(25, 81)
        Me._txtCorpSigning_2.MaxLength = 70
        Me._txtCorpSigning_2.Name = "_txtCorpSigning_2"
        Me._txtCorpSigning_2.Size = New System.Drawing.Size(185, 23)
        Me._txtCorpSigning_2.TabIndex = 51
        '
        '_txtCorpTitle_1
        '
        Me._txtCorpTitle_1.AcceptsReturn = True
        Me._txtCorpTitle_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpTitle_1.Location = New System.Drawing.Point(208, 59)
        Me._txtCorpTitle_1.MaxLength = 70
        Me._txtCorpTitle_1.Name = "_txtCorpTitle_1"
        Me._txtCorpTitle_1.Size = New System.Drawing.Size(180, 23)
        Me._txtCorpTitle_1.TabIndex = 49
        '
        '_txtCorpSigning_1
        '
        Me._txtCorpSigning_1.AcceptsReturn = True
        Me._txtCorpSigning_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSigning_1.Location = New System.Drawing.Point(25, 59)
        Me._txtCorpSigning_1.MaxLength = 70
        Me._txtCorpSigning_1.Name = "_txtCorpSigning_1"
        Me._txtCorpSigning_1.Size = New System.Drawing.Size(185, 23)
        Me._txtCorpSigning_1.TabIndex = 48
        '
        '_txtCorpSubName_0
        '
        Me._txtCorpSubName_0.AcceptsReturn = True
        Me._txtCorpSubName_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSubName_0.Location = New System.Drawing.Point(385, 37)
        Me._txtCorpSubName_0.MaxLength = 70
        Me._txtCorpSubName_0.Name = "_txtCorpSubName_0"
        Me._txtCorpSubName_0.Size = New System.Drawing.Size(198, 23)
        Me._txtCorpSubName_0.TabIndex = 47
        '
        '_txtCorpTitle_0
        '
        Me._txtCorpTitle_0.AcceptsReturn = True
        Me._txtCorpTitle_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpTitle_0.Location = New System.Drawing.Point(208, 37)
        Me._txtCorpTitle_0.MaxLength = 70
        Me._txtCorpTitle_0.Name = "_txtCorpTitle_0"
        Me._txtCorpTitle_0.Size = New System.Drawing.Size(180, 23)
        Me._txtCorpTitle_0.TabIndex = 46
        '
        '_txtCorpSigning_0
        '
        Me._txtCorpSigning_0.AcceptsReturn = True
        Me._txtCorpSigning_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtCorpSigning_0.Location = New System.Drawing.Point(25, 37)
        Me._txtCorpSigning_0.MaxLength = 70
        Me._txtCorpSigning_0.Name = "_txtCorpSigning_0"
        Me._txtCorpSigning_0.Size = New System.Drawing.Size(185, 23)
        Me._txtCorpSigning_0.TabIndex = 45
        '
        'cboCorpStateOfIncorporation
        '
        Me.cboCorpStateOfIncorporation.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cboCorpStateOfIncorporation.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCorpStateOfIncorporation.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboCorpStateOfIncorporation.Location = New System.Drawing.Point(590, 38)
        Me.cboCorpStateOfIncorporation.Name = "cboCorpStateOfIncorporation"
        Me.cboCorpStateOfIncorporation.Size = New System.Drawing.Size(185, 23)
        Me.cboCorpStateOfIncorporation.TabIndex = 54
        '
        '_lblCorporateInfo_2
        '
        Me._lblCorporateInfo_2.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_2.Location = New System.Drawing.Point(8, 83)
        Me._lblCorporateInfo_2.Name = "_lblCorporateInfo_2"
        Me._lblCorporateInfo_2.Size = New System.Drawing.Size(17, 21)
        Me._lblCorporateInfo_2.TabIndex = 83
        Me._lblCorporateInfo_2.Text = "3."
        '
        '_lblCorporateInfo_1
        '
        Me._lblCorporateInfo_1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_1.Location = New System.Drawing.Point(8, 61)
        Me._lblCorporateInfo_1.Name = "_lblCorporateInfo_1"
        Me._lblCorporateInfo_1.Size = New System.Drawing.Size(17, 21)
        Me._lblCorporateInfo_1.TabIndex = 82
        Me._lblCorporateInfo_1.Text = "2."
        '
        '_lblCorporateInfo_0
        '
        Me._lblCorporateInfo_0.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_0.Location = New System.Drawing.Point(8, 39)
        Me._lblCorporateInfo_0.Name = "_lblCorporateInfo_0"
        Me._lblCorporateInfo_0.Size = New System.Drawing.Size(17, 21)
        Me._lblCorporateInfo_0.TabIndex = 81
        Me._lblCorporateInfo_0.Text = "1."
        '
        '_lblCorporateInfo_5
        '
        Me._lblCorporateInfo_5.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_5.Location = New System.Drawing.Point(390, 17)
        Me._lblCorporateInfo_5.Name = "_lblCorporateInfo_5"
        Me._lblCorporateInfo_5.Size = New System.Drawing.Size(71, 21)
        Me._lblCorporateInfo_5.TabIndex = 80
        Me._lblCorporateInfo_5.Text = "Sub Name:"
        '
        '_lblCorporateInfo_4
        '
        Me._lblCorporateInfo_4.AutoSize = False
        Me._lblCorporateInfo_4.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_4.Location = New System.Drawing.Point(210, 18)
        Me._lblCorporateInfo_4.Name = "_lblCorporateInfo_4"
        Me._lblCorporateInfo_4.Size = New System.Drawing.Size(40, 22)
        Me._lblCorporateInfo_4.TabIndex = 79
        Me._lblCorporateInfo_4.Text = "Title:"
        '
        '_lblCorporateInfo_6
        '
        Me._lblCorporateInfo_6.AutoSize = False
        Me._lblCorporateInfo_6.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_6.Location = New System.Drawing.Point(593, 17)
        Me._lblCorporateInfo_6.Name = "_lblCorporateInfo_6"
        Me._lblCorporateInfo_6.Size = New System.Drawing.Size(159, 20)
        Me._lblCorporateInfo_6.TabIndex = 78
        Me._lblCorporateInfo_6.Text = "State of Incorporation:"
        '
        '_lblCorporateInfo_3
        '
        Me._lblCorporateInfo_3.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._lblCorporateInfo_3.Location = New System.Drawing.Point(28, 18)
        Me._lblCorporateInfo_3.Name = "_lblCorporateInfo_3"
        Me._lblCorporateInfo_3.Size = New System.Drawing.Size(88, 21)
        Me._lblCorporateInfo_3.TabIndex = 77
        Me._lblCorporateInfo_3.Text = "Officer Name:"
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.mnufile, Me.mnuLists, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(6, 6)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(1188, 20)
        Me.MainMenu1.TabIndex = 113
        '
        'cmdUp
        '
        Me.cmdUp.Image = My.Resources.Resources.up
        Me.cmdUp.Location = New System.Drawing.Point(-1, 109)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(21, 36)
        Me.cmdUp.TabIndex = 114
        CType(Me.cmdUp.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.up
        CType(Me.cmdUp.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.cmdUp.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'cmdDown
        '
        Me.cmdDown.Image = My.Resources.Resources.down
        Me.cmdDown.Location = New System.Drawing.Point(-1, 151)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(21, 36)
        Me.cmdDown.TabIndex = 115
        CType(Me.cmdDown.GetChildAt(0), Telerik.WinControls.UI.RadButtonElement).Image = My.Resources.Resources.down
        CType(Me.cmdDown.GetChildAt(0).GetChildAt(0), Telerik.WinControls.Primitives.FillPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CType(Me.cmdDown.GetChildAt(0).GetChildAt(2), Telerik.WinControls.Primitives.BorderPrimitive).Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        '
        'frmBuyersSellers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1200, 729)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.cmdAdd)
        Me.Controls.Add(Me.cmdDelete)
        Me.Controls.Add(Me.BSGrid)
        Me.Controls.Add(Me.grpBottom)
        Me.Controls.Add(Me.grpTop)
        Me.Controls.Add(Me.MainMenu1)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(25, 79)
        Me.Name = "frmBuyersSellers"
        Me.Padding = New System.Windows.Forms.Padding(6, 6, 6, 8)
        Me.RootElement.ApplyShapeToControl = True
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Borrowers / Sellers"
        CType(Me.txtTitleVestedIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdFinished, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdPrevious, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdNext, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdAdd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDelete, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTop.ResumeLayout(False)
        CType(Me.uxSellersButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBorrowersButton, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grpBottom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBottom.ResumeLayout(False)
        CType(Me.fraPronoun, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPronoun.ResumeLayout(False)
        Me.fraPronoun.PerformLayout()
        CType(Me.txtPronounAcknowledgment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPronoun, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraRight, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraRight.ResumeLayout(False)
        CType(Me.fraNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraNotes.ResumeLayout(False)
        Me.fraNotes.PerformLayout()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraJoining, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraJoining.ResumeLayout(False)
        Me.fraJoining.PerformLayout()
        CType(Me._optNames_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNames, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optNames_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optNames_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraTitleVested, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraTitleVested.ResumeLayout(False)
        Me.fraTitleVested.PerformLayout()
        CType(Me.cmdRefreshTitleVested, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraBuyerSellerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraBuyerSellerInfo.ResumeLayout(False)
        CType(Me.fraSignHud, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraSignHud.ResumeLayout(False)
        Me.fraSignHud.PerformLayout()
        CType(Me.txtSignHud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSignHud, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraEmails, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEmails.ResumeLayout(False)
        Me.fraEmails.PerformLayout()
        CType(Me._txtEmail_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtEmail_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtEmail_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblEmails_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblEmails_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblEmails_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblEmails_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraPhones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraPhones.ResumeLayout(False)
        Me.fraPhones.PerformLayout()
        CType(Me._txtExt_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtExt_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtExt_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtPhone_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtPhone_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtPhone_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cboPhoneType_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cboPhoneType_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cboPhoneType_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblPhones_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraName.ResumeLayout(False)
        Me.fraName.PerformLayout()
        CType(Me.chkForeignAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMiddleName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSuffix, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraEntityTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraEntityTypes.ResumeLayout(False)
        Me.fraEntityTypes.PerformLayout()
        CType(Me._optEntityType_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optEntityType_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._optEntityType_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAttachment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTaxNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboJoiningPhrases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboSalutations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStates, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtForeignStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTaxId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblJoining, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblNames_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblNames_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblNames_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblNames_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblForeignAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblAddress_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblAddress_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblAddress_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblAddress_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAttachmentAKA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCorporateInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCorporateInfo.ResumeLayout(False)
        Me.fraCorporateInfo.PerformLayout()
        CType(Me._txtCorpSubName_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpSubName_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpTitle_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpSigning_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpTitle_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpSigning_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpSubName_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpTitle_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._txtCorpSigning_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCorpStateOfIncorporation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblCorporateInfo_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MainMenu1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdUp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
