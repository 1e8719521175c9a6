Partial Class frmPlayersQuickEdit
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim NameColumn As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim column1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim column2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim Delete As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim CARDNAME As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDSTRET1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDSTRET2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDCITY As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDSTATE As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDZIP As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDCOUNTY As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDPHONE1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDPHEXT1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDPHONE2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDPHEXT2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDFAX As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDCONTCT As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDEMAIL As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim CARDTAXID As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim NMLSSTLIC As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim STLIC As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim NMLSSTLICC As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim STLICC As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim RadListDataItem1 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim RadListDataItem2 As Telerik.WinControls.UI.RadListDataItem = New Telerik.WinControls.UI.RadListDataItem()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPlayersQuickEdit))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnExportAddressBook = New Telerik.WinControls.UI.RadButton()
        Me.fraCPL = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboCPLCity = New Telerik.WinControls.UI.RadDropDownList()
        Me.txtCPLStreet1 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtCPLStreet2 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtCPLName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtCPLZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._cboStates_1 = New Telerik.WinControls.UI.RadDropDownList()
        Me._lbls_38 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_21 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_24 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_26 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_30 = New Telerik.WinControls.UI.RadLabel()
        Me.fraMain = New Telerik.WinControls.UI.RadGroupBox()
        Me.cboCity = New Telerik.WinControls.UI.RadDropDownList()
        Me.fraContact = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtExt1 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtContact = New Telerik.WinControls.UI.RadTextBox()
        Me.txtContactEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.txtNMLSContact = New Telerik.WinControls.UI.RadTextBox()
        Me.txtStateLicenseContact = New Telerik.WinControls.UI.RadTextBox()
        Me.txtPhone2 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtPhone1 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.txtFax = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._lbls_3 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_32 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_33 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_34 = New Telerik.WinControls.UI.RadLabel()
        Me.lblContact = New Telerik.WinControls.UI.RadLabel()
        Me.lblAgentEmail = New Telerik.WinControls.UI.RadLabel()
        Me.lblNMLSContact = New Telerik.WinControls.UI.RadLabel()
        Me.lblStateLicenseContact = New Telerik.WinControls.UI.RadLabel()
        Me.txtStateLicenseCompany = New Telerik.WinControls.UI.RadTextBox()
        Me.txtNMLSCompany = New Telerik.WinControls.UI.RadTextBox()
        Me.cmdUpdateAddressBook = New Telerik.WinControls.UI.RadButton()
        Me.txtCode = New Telerik.WinControls.UI.RadTextBox()
        Me.txtName = New Telerik.WinControls.UI.RadTextBox()
        Me.txtStreet1 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtStreet2 = New Telerik.WinControls.UI.RadTextBox()
        Me.txtEMail = New Telerik.WinControls.UI.RadTextBox()
        Me.txtZip = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me._cboStates_0 = New Telerik.WinControls.UI.RadDropDownList()
        Me.lblStateLicenseCompany = New Telerik.WinControls.UI.RadLabel()
        Me.lblNMLSCompany = New Telerik.WinControls.UI.RadLabel()
        Me._lblLenderQuickName_0 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_42 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_8 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_2 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_1 = New Telerik.WinControls.UI.RadLabel()
        Me._lbls_0 = New Telerik.WinControls.UI.RadLabel()
        Me.lblEmail = New Telerik.WinControls.UI.RadLabel()
        Me.playersTab = New Telerik.WinControls.UI.RadPageView()
        Me.radPagePlayer = New Telerik.WinControls.UI.RadPageViewPage()
        Me.radPageAddtlContact = New Telerik.WinControls.UI.RadPageViewPage()
        Me.uxAdditionalContacts = New Telerik.WinControls.UI.RadGridView()
        Me.RadGridView1 = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.txtAddtlFax = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.lblOtherContactType = New Telerik.WinControls.UI.RadLabel()
        Me.txtOtherType = New Telerik.WinControls.UI.RadTextBox()
        Me.btnAddtlCtctNew = New Telerik.WinControls.UI.RadButton()
        Me.btnAddtlCtctSave = New Telerik.WinControls.UI.RadButton()
        Me.uxContactType = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel60 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddtlCtctEmail = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel61 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddtlCtctPhone2 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel63 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddtlCtctExtn1 = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel64 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddtlCtctPhone1 = New Telerik.WinControls.UI.RadMaskedEditBox()
        Me.RadLabel65 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel66 = New Telerik.WinControls.UI.RadLabel()
        Me.txtAddtlCtctName = New Telerik.WinControls.UI.RadTextBox()
        Me.btnDarwin = New Telerik.WinControls.UI.RadButton()
        CType(Me.btnExportAddressBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraCPL, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraCPL.SuspendLayout()
        CType(Me.cboCPLCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLStreet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLStreet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPLZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cboStates_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_38, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraMain.SuspendLayout()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fraContact, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.fraContact.SuspendLayout()
        CType(Me.txtExt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNMLSContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStateLicenseContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAgentEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNMLSContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStateLicenseContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStateLicenseCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNMLSCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cmdUpdateAddressBook, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStreet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._cboStates_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStateLicenseCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNMLSCompany, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lblLenderQuickName_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_42, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._lbls_0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.playersTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.playersTab.SuspendLayout()
        Me.radPagePlayer.SuspendLayout()
        Me.radPageAddtlContact.SuspendLayout()
        CType(Me.uxAdditionalContacts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAdditionalContacts.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.uxAdditionalContacts.SuspendLayout()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox8.SuspendLayout()
        CType(Me.txtAddtlFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOtherContactType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOtherType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddtlCtctNew, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnAddtlCtctSave, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxContactType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel60, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddtlCtctEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel61, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddtlCtctPhone2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel63, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddtlCtctExtn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel64, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddtlCtctPhone1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel65, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel66, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddtlCtctName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDarwin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExportAddressBook
        '
        Me.btnExportAddressBook.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnExportAddressBook.Image = My.Resources.Resources.excel
        Me.btnExportAddressBook.Location = New System.Drawing.Point(578, 17)
        Me.btnExportAddressBook.Name = "btnExportAddressBook"
        Me.btnExportAddressBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnExportAddressBook.Size = New System.Drawing.Size(32, 32)
        Me.btnExportAddressBook.TabIndex = 102
        Me.btnExportAddressBook.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnExportAddressBook, "Export Address Book to Excel")
        '
        'fraCPL
        '
        Me.fraCPL.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraCPL.Controls.Add(Me.cboCPLCity)
        Me.fraCPL.Controls.Add(Me.txtCPLStreet1)
        Me.fraCPL.Controls.Add(Me.txtCPLStreet2)
        Me.fraCPL.Controls.Add(Me.txtCPLName)
        Me.fraCPL.Controls.Add(Me.txtCPLZip)
        Me.fraCPL.Controls.Add(Me._cboStates_1)
        Me.fraCPL.Controls.Add(Me._lbls_38)
        Me.fraCPL.Controls.Add(Me._lbls_21)
        Me.fraCPL.Controls.Add(Me._lbls_24)
        Me.fraCPL.Controls.Add(Me._lbls_26)
        Me.fraCPL.Controls.Add(Me._lbls_30)
        Me.fraCPL.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraCPL.HeaderText = "CPL Information"
        Me.fraCPL.Location = New System.Drawing.Point(3, 392)
        Me.fraCPL.Name = "fraCPL"
        Me.fraCPL.Padding = New System.Windows.Forms.Padding(0)
        Me.fraCPL.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraCPL.Size = New System.Drawing.Size(692, 165)
        Me.fraCPL.TabIndex = 22
        Me.fraCPL.Text = "CPL Information"
        '
        'cboCPLCity
        '
        Me.cboCPLCity.AutoSize = False
        Me.cboCPLCity.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCPLCity.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboCPLCity.Location = New System.Drawing.Point(77, 123)
        Me.cboCPLCity.Name = "cboCPLCity"
        Me.cboCPLCity.Size = New System.Drawing.Size(239, 30)
        Me.cboCPLCity.TabIndex = 25
        '
        'txtCPLStreet1
        '
        Me.txtCPLStreet1.AcceptsReturn = True
        Me.txtCPLStreet1.AutoSize = False
        Me.txtCPLStreet1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPLStreet1.Location = New System.Drawing.Point(78, 58)
        Me.txtCPLStreet1.MaxLength = 70
        Me.txtCPLStreet1.Name = "txtCPLStreet1"
        Me.txtCPLStreet1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCPLStreet1.Size = New System.Drawing.Size(605, 30)
        Me.txtCPLStreet1.TabIndex = 22
        Me.txtCPLStreet1.Text = "txtStreet1"
        '
        'txtCPLStreet2
        '
        Me.txtCPLStreet2.AcceptsReturn = True
        Me.txtCPLStreet2.AutoSize = False
        Me.txtCPLStreet2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPLStreet2.Location = New System.Drawing.Point(78, 90)
        Me.txtCPLStreet2.MaxLength = 70
        Me.txtCPLStreet2.Name = "txtCPLStreet2"
        Me.txtCPLStreet2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCPLStreet2.Size = New System.Drawing.Size(605, 30)
        Me.txtCPLStreet2.TabIndex = 23
        '
        'txtCPLName
        '
        Me.txtCPLName.AcceptsReturn = True
        Me.txtCPLName.AutoSize = False
        Me.txtCPLName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPLName.Location = New System.Drawing.Point(78, 25)
        Me.txtCPLName.MaxLength = 120
        Me.txtCPLName.Name = "txtCPLName"
        Me.txtCPLName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCPLName.Size = New System.Drawing.Size(605, 30)
        Me.txtCPLName.TabIndex = 21
        Me.txtCPLName.Text = "txtCPLName"
        '
        'txtCPLZip
        '
        Me.txtCPLZip.AutoSize = False
        Me.txtCPLZip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCPLZip.Location = New System.Drawing.Point(565, 123)
        Me.txtCPLZip.Mask = "#####-####"
        Me.txtCPLZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtCPLZip.Name = "txtCPLZip"
        Me.txtCPLZip.Size = New System.Drawing.Size(118, 30)
        Me.txtCPLZip.TabIndex = 24
        Me.txtCPLZip.TabStop = False
        Me.txtCPLZip.Text = "_____-____"
        '
        '_cboStates_1
        '
        Me._cboStates_1.AutoSize = False
        Me._cboStates_1.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me._cboStates_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._cboStates_1.Location = New System.Drawing.Point(368, 123)
        Me._cboStates_1.Name = "_cboStates_1"
        Me._cboStates_1.Size = New System.Drawing.Size(165, 30)
        Me._cboStates_1.TabIndex = 26
        '
        '_lbls_38
        '
        Me._lbls_38.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_38.Location = New System.Drawing.Point(538, 128)
        Me._lbls_38.Name = "_lbls_38"
        Me._lbls_38.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_38.Size = New System.Drawing.Size(28, 21)
        Me._lbls_38.TabIndex = 40
        Me._lbls_38.Text = "Zip:"
        '
        '_lbls_21
        '
        Me._lbls_21.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_21.Location = New System.Drawing.Point(323, 128)
        Me._lbls_21.Name = "_lbls_21"
        Me._lbls_21.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_21.Size = New System.Drawing.Size(40, 21)
        Me._lbls_21.TabIndex = 39
        Me._lbls_21.Text = "State:"
        Me._lbls_21.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_24
        '
        Me._lbls_24.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_24.Location = New System.Drawing.Point(40, 128)
        Me._lbls_24.Name = "_lbls_24"
        Me._lbls_24.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_24.Size = New System.Drawing.Size(32, 21)
        Me._lbls_24.TabIndex = 38
        Me._lbls_24.Text = "City:"
        Me._lbls_24.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_26
        '
        Me._lbls_26.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_26.Location = New System.Drawing.Point(10, 63)
        Me._lbls_26.Name = "_lbls_26"
        Me._lbls_26.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_26.Size = New System.Drawing.Size(57, 21)
        Me._lbls_26.TabIndex = 37
        Me._lbls_26.Text = "Address:"
        Me._lbls_26.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_30
        '
        Me._lbls_30.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_30.Location = New System.Drawing.Point(29, 29)
        Me._lbls_30.Name = "_lbls_30"
        Me._lbls_30.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_30.Size = New System.Drawing.Size(45, 21)
        Me._lbls_30.TabIndex = 36
        Me._lbls_30.Text = "Name:"
        Me._lbls_30.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'fraMain
        '
        Me.fraMain.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraMain.Controls.Add(Me.btnDarwin)
        Me.fraMain.Controls.Add(Me.btnExportAddressBook)
        Me.fraMain.Controls.Add(Me.cboCity)
        Me.fraMain.Controls.Add(Me.fraContact)
        Me.fraMain.Controls.Add(Me.txtStateLicenseCompany)
        Me.fraMain.Controls.Add(Me.txtNMLSCompany)
        Me.fraMain.Controls.Add(Me.cmdUpdateAddressBook)
        Me.fraMain.Controls.Add(Me.txtCode)
        Me.fraMain.Controls.Add(Me.txtName)
        Me.fraMain.Controls.Add(Me.txtStreet1)
        Me.fraMain.Controls.Add(Me.txtStreet2)
        Me.fraMain.Controls.Add(Me.txtEMail)
        Me.fraMain.Controls.Add(Me.txtZip)
        Me.fraMain.Controls.Add(Me._cboStates_0)
        Me.fraMain.Controls.Add(Me.lblStateLicenseCompany)
        Me.fraMain.Controls.Add(Me.lblNMLSCompany)
        Me.fraMain.Controls.Add(Me._lblLenderQuickName_0)
        Me.fraMain.Controls.Add(Me._lbls_42)
        Me.fraMain.Controls.Add(Me._lbls_8)
        Me.fraMain.Controls.Add(Me._lbls_2)
        Me.fraMain.Controls.Add(Me._lbls_1)
        Me.fraMain.Controls.Add(Me._lbls_0)
        Me.fraMain.Controls.Add(Me.lblEmail)
        Me.fraMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMain.HeaderText = ""
        Me.fraMain.Location = New System.Drawing.Point(3, 3)
        Me.fraMain.Name = "fraMain"
        Me.fraMain.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMain.Size = New System.Drawing.Size(694, 383)
        Me.fraMain.TabIndex = 0
        '
        'cboCity
        '
        Me.cboCity.AutoSize = False
        Me.cboCity.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me.cboCity.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cboCity.Location = New System.Drawing.Point(78, 152)
        Me.cboCity.Name = "cboCity"
        Me.cboCity.Size = New System.Drawing.Size(239, 30)
        Me.cboCity.TabIndex = 7
        '
        'fraContact
        '
        Me.fraContact.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.fraContact.Controls.Add(Me.txtExt1)
        Me.fraContact.Controls.Add(Me.txtContact)
        Me.fraContact.Controls.Add(Me.txtContactEmail)
        Me.fraContact.Controls.Add(Me.txtNMLSContact)
        Me.fraContact.Controls.Add(Me.txtStateLicenseContact)
        Me.fraContact.Controls.Add(Me.txtPhone2)
        Me.fraContact.Controls.Add(Me.txtPhone1)
        Me.fraContact.Controls.Add(Me.txtFax)
        Me.fraContact.Controls.Add(Me._lbls_3)
        Me.fraContact.Controls.Add(Me._lbls_32)
        Me.fraContact.Controls.Add(Me._lbls_33)
        Me.fraContact.Controls.Add(Me._lbls_34)
        Me.fraContact.Controls.Add(Me.lblContact)
        Me.fraContact.Controls.Add(Me.lblAgentEmail)
        Me.fraContact.Controls.Add(Me.lblNMLSContact)
        Me.fraContact.Controls.Add(Me.lblStateLicenseContact)
        Me.fraContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.fraContact.HeaderText = "Contact Information"
        Me.fraContact.Location = New System.Drawing.Point(78, 218)
        Me.fraContact.Name = "fraContact"
        Me.fraContact.Padding = New System.Windows.Forms.Padding(0)
        Me.fraContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraContact.Size = New System.Drawing.Size(609, 159)
        Me.fraContact.TabIndex = 12
        Me.fraContact.Text = "Contact Information"
        '
        'txtExt1
        '
        Me.txtExt1.AcceptsReturn = True
        Me.txtExt1.AutoSize = False
        Me.txtExt1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtExt1.Location = New System.Drawing.Point(245, 58)
        Me.txtExt1.Name = "txtExt1"
        Me.txtExt1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtExt1.Size = New System.Drawing.Size(52, 30)
        Me.txtExt1.TabIndex = 15
        Me.txtExt1.TabStop = False
        Me.txtExt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtContact
        '
        Me.txtContact.AcceptsReturn = True
        Me.txtContact.AutoSize = False
        Me.txtContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtContact.Location = New System.Drawing.Point(75, 25)
        Me.txtContact.MaxLength = 40
        Me.txtContact.Name = "txtContact"
        Me.txtContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtContact.Size = New System.Drawing.Size(527, 30)
        Me.txtContact.TabIndex = 12
        '
        'txtContactEmail
        '
        Me.txtContactEmail.AcceptsReturn = True
        Me.txtContactEmail.AutoSize = False
        Me.txtContactEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtContactEmail.Location = New System.Drawing.Point(373, 58)
        Me.txtContactEmail.MaxLength = 60
        Me.txtContactEmail.Name = "txtContactEmail"
        Me.txtContactEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtContactEmail.Size = New System.Drawing.Size(229, 30)
        Me.txtContactEmail.TabIndex = 15
        '
        'txtNMLSContact
        '
        Me.txtNMLSContact.AcceptsReturn = True
        Me.txtNMLSContact.AutoSize = False
        Me.txtNMLSContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNMLSContact.Location = New System.Drawing.Point(373, 123)
        Me.txtNMLSContact.MaxLength = 20
        Me.txtNMLSContact.Name = "txtNMLSContact"
        Me.txtNMLSContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNMLSContact.Size = New System.Drawing.Size(127, 30)
        Me.txtNMLSContact.TabIndex = 20
        '
        'txtStateLicenseContact
        '
        Me.txtStateLicenseContact.AcceptsReturn = True
        Me.txtStateLicenseContact.AutoSize = False
        Me.txtStateLicenseContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStateLicenseContact.Location = New System.Drawing.Point(373, 90)
        Me.txtStateLicenseContact.MaxLength = 20
        Me.txtStateLicenseContact.Name = "txtStateLicenseContact"
        Me.txtStateLicenseContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStateLicenseContact.Size = New System.Drawing.Size(127, 30)
        Me.txtStateLicenseContact.TabIndex = 18
        '
        'txtPhone2
        '
        Me.txtPhone2.AutoSize = False
        Me.txtPhone2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPhone2.Location = New System.Drawing.Point(75, 90)
        Me.txtPhone2.Mask = "(###) ###-####"
        Me.txtPhone2.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtPhone2.Name = "txtPhone2"
        Me.txtPhone2.Size = New System.Drawing.Size(138, 30)
        Me.txtPhone2.TabIndex = 16
        Me.txtPhone2.TabStop = False
        Me.txtPhone2.Text = "(___) ___-____"
        '
        'txtPhone1
        '
        Me.txtPhone1.AutoSize = False
        Me.txtPhone1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtPhone1.Location = New System.Drawing.Point(75, 58)
        Me.txtPhone1.Mask = "(###) ###-####"
        Me.txtPhone1.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtPhone1.Name = "txtPhone1"
        Me.txtPhone1.Size = New System.Drawing.Size(138, 30)
        Me.txtPhone1.TabIndex = 14
        Me.txtPhone1.TabStop = False
        Me.txtPhone1.Text = "(___) ___-____"
        '
        'txtFax
        '
        Me.txtFax.AutoSize = False
        Me.txtFax.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtFax.Location = New System.Drawing.Point(75, 123)
        Me.txtFax.Mask = "(###) ###-####"
        Me.txtFax.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(138, 30)
        Me.txtFax.TabIndex = 19
        Me.txtFax.TabStop = False
        Me.txtFax.Text = "(___) ___-____"
        '
        '_lbls_3
        '
        Me._lbls_3.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_3.Location = New System.Drawing.Point(214, 64)
        Me._lbls_3.Name = "_lbls_3"
        Me._lbls_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_3.Size = New System.Drawing.Size(27, 21)
        Me._lbls_3.TabIndex = 51
        Me._lbls_3.Text = "Ext:"
        Me._lbls_3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_32
        '
        Me._lbls_32.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_32.Location = New System.Drawing.Point(26, 64)
        Me._lbls_32.Name = "_lbls_32"
        Me._lbls_32.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_32.Size = New System.Drawing.Size(45, 21)
        Me._lbls_32.TabIndex = 49
        Me._lbls_32.Text = "Office:"
        Me._lbls_32.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_33
        '
        Me._lbls_33.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_33.Location = New System.Drawing.Point(38, 94)
        Me._lbls_33.Name = "_lbls_33"
        Me._lbls_33.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_33.Size = New System.Drawing.Size(32, 21)
        Me._lbls_33.TabIndex = 48
        Me._lbls_33.Text = "Cell:"
        Me._lbls_33.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_34
        '
        Me._lbls_34.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_34.Location = New System.Drawing.Point(40, 129)
        Me._lbls_34.Name = "_lbls_34"
        Me._lbls_34.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_34.Size = New System.Drawing.Size(29, 21)
        Me._lbls_34.TabIndex = 47
        Me._lbls_34.Text = "Fax:"
        Me._lbls_34.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblContact
        '
        Me.lblContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblContact.Location = New System.Drawing.Point(25, 30)
        Me.lblContact.Name = "lblContact"
        Me.lblContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblContact.Size = New System.Drawing.Size(45, 21)
        Me.lblContact.TabIndex = 46
        Me.lblContact.Text = "Name:"
        Me.lblContact.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblAgentEmail
        '
        Me.lblAgentEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblAgentEmail.Location = New System.Drawing.Point(327, 64)
        Me.lblAgentEmail.Name = "lblAgentEmail"
        Me.lblAgentEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAgentEmail.Size = New System.Drawing.Size(42, 21)
        Me.lblAgentEmail.TabIndex = 45
        Me.lblAgentEmail.Text = "eMail:"
        Me.lblAgentEmail.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblNMLSContact
        '
        Me.lblNMLSContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblNMLSContact.Location = New System.Drawing.Point(300, 129)
        Me.lblNMLSContact.Name = "lblNMLSContact"
        Me.lblNMLSContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNMLSContact.Size = New System.Drawing.Size(62, 21)
        Me.lblNMLSContact.TabIndex = 44
        Me.lblNMLSContact.Text = "NMLS ID:"
        Me.lblNMLSContact.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblStateLicenseContact
        '
        Me.lblStateLicenseContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblStateLicenseContact.Location = New System.Drawing.Point(314, 97)
        Me.lblStateLicenseContact.Name = "lblStateLicenseContact"
        Me.lblStateLicenseContact.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStateLicenseContact.Size = New System.Drawing.Size(46, 21)
        Me.lblStateLicenseContact.TabIndex = 43
        Me.lblStateLicenseContact.Text = "ST Lic.:"
        Me.lblStateLicenseContact.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'txtStateLicenseCompany
        '
        Me.txtStateLicenseCompany.AcceptsReturn = True
        Me.txtStateLicenseCompany.AutoSize = False
        Me.txtStateLicenseCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStateLicenseCompany.Location = New System.Drawing.Point(78, 183)
        Me.txtStateLicenseCompany.MaxLength = 20
        Me.txtStateLicenseCompany.Name = "txtStateLicenseCompany"
        Me.txtStateLicenseCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStateLicenseCompany.Size = New System.Drawing.Size(127, 30)
        Me.txtStateLicenseCompany.TabIndex = 9
        '
        'txtNMLSCompany
        '
        Me.txtNMLSCompany.AcceptsReturn = True
        Me.txtNMLSCompany.AutoSize = False
        Me.txtNMLSCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtNMLSCompany.Location = New System.Drawing.Point(278, 183)
        Me.txtNMLSCompany.MaxLength = 20
        Me.txtNMLSCompany.Name = "txtNMLSCompany"
        Me.txtNMLSCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtNMLSCompany.Size = New System.Drawing.Size(127, 30)
        Me.txtNMLSCompany.TabIndex = 10
        '
        'cmdUpdateAddressBook
        '
        Me.cmdUpdateAddressBook.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.cmdUpdateAddressBook.Location = New System.Drawing.Point(372, 17)
        Me.cmdUpdateAddressBook.Name = "cmdUpdateAddressBook"
        Me.cmdUpdateAddressBook.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdUpdateAddressBook.Size = New System.Drawing.Size(192, 32)
        Me.cmdUpdateAddressBook.TabIndex = 27
        Me.cmdUpdateAddressBook.TabStop = False
        Me.cmdUpdateAddressBook.Text = "&Update Address Book"
        '
        'txtCode
        '
        Me.txtCode.AcceptsReturn = True
        Me.txtCode.AutoSize = False
        Me.txtCode.Enabled = False
        Me.txtCode.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtCode.Location = New System.Drawing.Point(143, 18)
        Me.txtCode.MaxLength = 20
        Me.txtCode.Name = "txtCode"
        Me.txtCode.ReadOnly = True
        Me.txtCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtCode.Size = New System.Drawing.Size(223, 30)
        Me.txtCode.TabIndex = 100
        Me.txtCode.TabStop = False
        Me.txtCode.Text = "txtCode"
        '
        'txtName
        '
        Me.txtName.AcceptsReturn = True
        Me.txtName.AutoSize = False
        Me.txtName.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtName.Location = New System.Drawing.Point(78, 53)
        Me.txtName.MaxLength = 120
        Me.txtName.Name = "txtName"
        Me.txtName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtName.Size = New System.Drawing.Size(605, 30)
        Me.txtName.TabIndex = 1
        Me.txtName.Text = "txtName"
        '
        'txtStreet1
        '
        Me.txtStreet1.AcceptsReturn = True
        Me.txtStreet1.AutoSize = False
        Me.txtStreet1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStreet1.Location = New System.Drawing.Point(78, 85)
        Me.txtStreet1.MaxLength = 70
        Me.txtStreet1.Name = "txtStreet1"
        Me.txtStreet1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStreet1.Size = New System.Drawing.Size(605, 30)
        Me.txtStreet1.TabIndex = 4
        Me.txtStreet1.Text = "txtStreet1"
        '
        'txtStreet2
        '
        Me.txtStreet2.AcceptsReturn = True
        Me.txtStreet2.AutoSize = False
        Me.txtStreet2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtStreet2.Location = New System.Drawing.Point(78, 118)
        Me.txtStreet2.MaxLength = 70
        Me.txtStreet2.Name = "txtStreet2"
        Me.txtStreet2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtStreet2.Size = New System.Drawing.Size(605, 30)
        Me.txtStreet2.TabIndex = 5
        '
        'txtEMail
        '
        Me.txtEMail.AcceptsReturn = True
        Me.txtEMail.AutoSize = False
        Me.txtEMail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtEMail.Location = New System.Drawing.Point(450, 183)
        Me.txtEMail.MaxLength = 50
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEMail.Size = New System.Drawing.Size(234, 30)
        Me.txtEMail.TabIndex = 11
        '
        'txtZip
        '
        Me.txtZip.AutoSize = False
        Me.txtZip.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.txtZip.Location = New System.Drawing.Point(565, 150)
        Me.txtZip.Mask = "#####-####"
        Me.txtZip.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtZip.Name = "txtZip"
        Me.txtZip.Size = New System.Drawing.Size(118, 30)
        Me.txtZip.TabIndex = 6
        Me.txtZip.TabStop = False
        Me.txtZip.Text = "_____-____"
        '
        '_cboStates_0
        '
        Me._cboStates_0.AutoSize = False
        Me._cboStates_0.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        Me._cboStates_0.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._cboStates_0.Location = New System.Drawing.Point(368, 150)
        Me._cboStates_0.Name = "_cboStates_0"
        Me._cboStates_0.Size = New System.Drawing.Size(165, 30)
        Me._cboStates_0.TabIndex = 8
        '
        'lblStateLicenseCompany
        '
        Me.lblStateLicenseCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblStateLicenseCompany.Location = New System.Drawing.Point(19, 188)
        Me.lblStateLicenseCompany.Name = "lblStateLicenseCompany"
        Me.lblStateLicenseCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStateLicenseCompany.Size = New System.Drawing.Size(46, 21)
        Me.lblStateLicenseCompany.TabIndex = 42
        Me.lblStateLicenseCompany.Text = "ST Lic.:"
        Me.lblStateLicenseCompany.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblNMLSCompany
        '
        Me.lblNMLSCompany.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblNMLSCompany.Location = New System.Drawing.Point(205, 188)
        Me.lblNMLSCompany.Name = "lblNMLSCompany"
        Me.lblNMLSCompany.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblNMLSCompany.Size = New System.Drawing.Size(62, 21)
        Me.lblNMLSCompany.TabIndex = 41
        Me.lblNMLSCompany.Text = "NMLS ID:"
        Me.lblNMLSCompany.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lblLenderQuickName_0
        '
        Me._lblLenderQuickName_0.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lblLenderQuickName_0.Location = New System.Drawing.Point(5, 22)
        Me._lblLenderQuickName_0.Name = "_lblLenderQuickName_0"
        Me._lblLenderQuickName_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lblLenderQuickName_0.Size = New System.Drawing.Size(136, 21)
        Me._lblLenderQuickName_0.TabIndex = 35
        Me._lblLenderQuickName_0.Text = "Member Quick Name:"
        Me._lblLenderQuickName_0.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_42
        '
        Me._lbls_42.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_42.Location = New System.Drawing.Point(538, 155)
        Me._lbls_42.Name = "_lbls_42"
        Me._lbls_42.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_42.Size = New System.Drawing.Size(28, 21)
        Me._lbls_42.TabIndex = 34
        Me._lbls_42.Text = "Zip:"
        Me._lbls_42.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_8
        '
        Me._lbls_8.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_8.Location = New System.Drawing.Point(29, 57)
        Me._lbls_8.Name = "_lbls_8"
        Me._lbls_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_8.Size = New System.Drawing.Size(45, 21)
        Me._lbls_8.TabIndex = 33
        Me._lbls_8.Text = "Name:"
        Me._lbls_8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_2
        '
        Me._lbls_2.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_2.Location = New System.Drawing.Point(323, 155)
        Me._lbls_2.Name = "_lbls_2"
        Me._lbls_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_2.Size = New System.Drawing.Size(40, 21)
        Me._lbls_2.TabIndex = 32
        Me._lbls_2.Text = "State:"
        Me._lbls_2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_1
        '
        Me._lbls_1.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_1.Location = New System.Drawing.Point(40, 155)
        Me._lbls_1.Name = "_lbls_1"
        Me._lbls_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_1.Size = New System.Drawing.Size(32, 21)
        Me._lbls_1.TabIndex = 31
        Me._lbls_1.Text = "City:"
        Me._lbls_1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        '_lbls_0
        '
        Me._lbls_0.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me._lbls_0.Location = New System.Drawing.Point(10, 90)
        Me._lbls_0.Name = "_lbls_0"
        Me._lbls_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._lbls_0.Size = New System.Drawing.Size(57, 21)
        Me._lbls_0.TabIndex = 30
        Me._lbls_0.Text = "Address:"
        Me._lbls_0.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'lblEmail
        '
        Me.lblEmail.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.lblEmail.Location = New System.Drawing.Point(404, 189)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblEmail.Size = New System.Drawing.Size(42, 21)
        Me.lblEmail.TabIndex = 29
        Me.lblEmail.Text = "eMail:"
        Me.lblEmail.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'playersTab
        '
        Me.playersTab.Controls.Add(Me.radPagePlayer)
        Me.playersTab.Controls.Add(Me.radPageAddtlContact)
        Me.playersTab.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.playersTab.Location = New System.Drawing.Point(4, 9)
        Me.playersTab.Name = "playersTab"
        Me.playersTab.SelectedPage = Me.radPagePlayer
        Me.playersTab.Size = New System.Drawing.Size(725, 615)
        Me.playersTab.TabIndex = 23
        '
        'radPagePlayer
        '
        Me.radPagePlayer.Controls.Add(Me.fraMain)
        Me.radPagePlayer.Controls.Add(Me.fraCPL)
        Me.radPagePlayer.ItemSize = New System.Drawing.SizeF(57.0!, 31.0!)
        Me.radPagePlayer.Location = New System.Drawing.Point(10, 40)
        Me.radPagePlayer.Name = "radPagePlayer"
        Me.radPagePlayer.Size = New System.Drawing.Size(704, 564)
        Me.radPagePlayer.Text = "Lender"
        '
        'radPageAddtlContact
        '
        Me.radPageAddtlContact.Controls.Add(Me.uxAdditionalContacts)
        Me.radPageAddtlContact.Controls.Add(Me.RadGroupBox8)
        Me.radPageAddtlContact.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.radPageAddtlContact.ItemSize = New System.Drawing.SizeF(133.0!, 31.0!)
        Me.radPageAddtlContact.Location = New System.Drawing.Point(10, 40)
        Me.radPageAddtlContact.Name = "radPageAddtlContact"
        Me.radPageAddtlContact.Size = New System.Drawing.Size(704, 564)
        Me.radPageAddtlContact.Text = "Additional Contacts"
        '
        'uxAdditionalContacts
        '
        Me.uxAdditionalContacts.Controls.Add(Me.RadGridView1)
        Me.uxAdditionalContacts.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.uxAdditionalContacts.Location = New System.Drawing.Point(3, 3)
        '
        '
        '
        Me.uxAdditionalContacts.MasterTemplate.AllowAddNewRow = False
        Me.uxAdditionalContacts.MasterTemplate.AllowEditRow = False
        Me.uxAdditionalContacts.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        NameColumn.FieldName = "Name"
        NameColumn.HeaderText = "Name"
        NameColumn.Name = "Name"
        NameColumn.Width = 310
        column1.FieldName = "Phone1"
        column1.HeaderText = "Phone Number 1"
        column1.Name = "Phone1"
        column1.Width = 169
        column2.FieldName = "contType"
        column2.HeaderText = "Contact Type"
        column2.Name = "contType"
        column2.Width = 142
        Delete.HeaderText = "Delete"
        Delete.Image = My.Resources.Resources.delete
        Delete.Name = "Delete"
        Delete.Width = 59
        Me.uxAdditionalContacts.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {NameColumn, column1, column2, Delete})
        Me.uxAdditionalContacts.MasterTemplate.EnableGrouping = False
        Me.uxAdditionalContacts.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxAdditionalContacts.Name = "uxAdditionalContacts"
        Me.uxAdditionalContacts.Size = New System.Drawing.Size(698, 357)
        Me.uxAdditionalContacts.TabIndex = 6
        '
        'RadGridView1
        '
        Me.RadGridView1.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadGridView1.Location = New System.Drawing.Point(159, 103)
        '
        '
        '
        Me.RadGridView1.MasterTemplate.AllowAddNewRow = False
        CARDNAME.FieldName = "CARDNAME"
        CARDNAME.HeaderText = "CARDNAME"
        CARDNAME.Name = "column1"
        CARDSTRET1.FieldName = "CARDSTRET1"
        CARDSTRET1.HeaderText = "CARDSTRET1"
        CARDSTRET1.Name = "column2"
        CARDSTRET2.FieldName = "CARDSTRET2"
        CARDSTRET2.HeaderText = "CARDSTRET2"
        CARDSTRET2.Name = "CARDSTRET2"
        CARDCITY.FieldName = "CARDCITY"
        CARDCITY.HeaderText = "CARDCITY"
        CARDCITY.Name = "CARDCITY"
        CARDSTATE.FieldName = "CARDSTATE"
        CARDSTATE.HeaderText = "CARDSTATE"
        CARDSTATE.Name = "CARDSTATE"
        CARDZIP.FieldName = "CARDZIP"
        CARDZIP.HeaderText = "CARDZIP"
        CARDZIP.Name = "CARDZIP"
        CARDCOUNTY.FieldName = "CARDCOUNTY"
        CARDCOUNTY.HeaderText = "CARDCOUNTY"
        CARDCOUNTY.Name = "CARDCOUNTY"
        CARDPHONE1.FieldName = "CARDPHONE1"
        CARDPHONE1.HeaderText = "CARDPHONE1"
        CARDPHONE1.Name = "CARDPHONE1"
        CARDPHEXT1.FieldName = "CARDPHEXT1"
        CARDPHEXT1.HeaderText = "CARDPHEXT1"
        CARDPHEXT1.Name = "CARDPHEXT1"
        CARDPHONE2.FieldName = "CARDPHONE2"
        CARDPHONE2.HeaderText = "CARDPHONE2"
        CARDPHONE2.Name = "CARDPHONE2"
        CARDPHEXT2.FieldName = "CARDPHEXT2"
        CARDPHEXT2.HeaderText = "CARDPHEXT2"
        CARDPHEXT2.Name = "CARDPHEXT2"
        CARDFAX.FieldName = "CARDFAX"
        CARDFAX.HeaderText = "CARDFAX"
        CARDFAX.Name = "CARDFAX"
        CARDCONTCT.FieldName = "CARDCONTCT"
        CARDCONTCT.HeaderText = "CARDCONTCT"
        CARDCONTCT.Name = "CARDCONTCT"
        CARDEMAIL.FieldName = "CARDEMAIL"
        CARDEMAIL.HeaderText = "CARDEMAIL"
        CARDEMAIL.Name = "CARDEMAIL"
        CARDTAXID.FieldName = "CARDTAXID"
        CARDTAXID.HeaderText = "CARDTAXID"
        CARDTAXID.Name = "CARDTAXID"
        NMLSSTLIC.FieldName = "NMLSSTLIC"
        NMLSSTLIC.HeaderText = "NMLS ID"
        NMLSSTLIC.Name = "NMLSSTLIC"
        STLIC.FieldName = "STLIC"
        STLIC.HeaderText = "State License"
        STLIC.Name = "STLIC"
        NMLSSTLICC.FieldName = "NMLSSTLICC"
        NMLSSTLICC.HeaderText = "NMLS Contact"
        NMLSSTLICC.Name = "NMLSSTLICC"
        STLICC.FieldName = "STLICC"
        STLICC.HeaderText = "State Lic Contact"
        STLICC.Name = "STLICC"
        Me.RadGridView1.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {CARDNAME, CARDSTRET1, CARDSTRET2, CARDCITY, CARDSTATE, CARDZIP, CARDCOUNTY, CARDPHONE1, CARDPHEXT1, CARDPHONE2, CARDPHEXT2, CARDFAX, CARDCONTCT, CARDEMAIL, CARDTAXID, NMLSSTLIC, STLIC, NMLSSTLICC, STLICC})
        Me.RadGridView1.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.RadGridView1.Name = "RadGridView1"
        Me.RadGridView1.Size = New System.Drawing.Size(380, 150)
        Me.RadGridView1.TabIndex = 12
        Me.RadGridView1.Visible = False
        '
        'RadGroupBox8
        '
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlFax)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox8.Controls.Add(Me.lblOtherContactType)
        Me.RadGroupBox8.Controls.Add(Me.txtOtherType)
        Me.RadGroupBox8.Controls.Add(Me.btnAddtlCtctNew)
        Me.RadGroupBox8.Controls.Add(Me.btnAddtlCtctSave)
        Me.RadGroupBox8.Controls.Add(Me.uxContactType)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel60)
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlCtctEmail)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel61)
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlCtctPhone2)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel63)
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlCtctExtn1)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel64)
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlCtctPhone1)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel65)
        Me.RadGroupBox8.Controls.Add(Me.RadLabel66)
        Me.RadGroupBox8.Controls.Add(Me.txtAddtlCtctName)
        Me.RadGroupBox8.Font = New System.Drawing.Font("Segoe UI", 9.25!)
        Me.RadGroupBox8.HeaderText = "Add/Edit"
        Me.RadGroupBox8.Location = New System.Drawing.Point(3, 366)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(698, 195)
        Me.RadGroupBox8.TabIndex = 5
        Me.RadGroupBox8.Text = "Add/Edit"
        '
        'txtAddtlFax
        '
        Me.txtAddtlFax.AutoSize = False
        Me.txtAddtlFax.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAddtlFax.Location = New System.Drawing.Point(252, 88)
        Me.txtAddtlFax.Mask = "(###)-###-####"
        Me.txtAddtlFax.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtAddtlFax.Name = "txtAddtlFax"
        Me.txtAddtlFax.Size = New System.Drawing.Size(130, 30)
        Me.txtAddtlFax.TabIndex = 64
        Me.txtAddtlFax.TabStop = False
        Me.txtAddtlFax.Text = "(___)-___-____"
        '
        'RadLabel2
        '
        Me.RadLabel2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel2.Location = New System.Drawing.Point(217, 92)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(31, 22)
        Me.RadLabel2.TabIndex = 69
        Me.RadLabel2.Text = "Fax:"
        '
        'lblOtherContactType
        '
        Me.lblOtherContactType.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.lblOtherContactType.Location = New System.Drawing.Point(438, 57)
        Me.lblOtherContactType.Name = "lblOtherContactType"
        Me.lblOtherContactType.Size = New System.Drawing.Size(131, 22)
        Me.lblOtherContactType.TabIndex = 68
        Me.lblOtherContactType.Text = "Other Contact Type:"
        '
        'txtOtherType
        '
        Me.txtOtherType.AutoSize = False
        Me.txtOtherType.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtOtherType.Location = New System.Drawing.Point(438, 80)
        Me.txtOtherType.Name = "txtOtherType"
        Me.txtOtherType.Size = New System.Drawing.Size(217, 30)
        Me.txtOtherType.TabIndex = 60
        Me.txtOtherType.Visible = False
        '
        'btnAddtlCtctNew
        '
        Me.btnAddtlCtctNew.Font = New System.Drawing.Font("Segoe UI", 12.25!)
        Me.btnAddtlCtctNew.Location = New System.Drawing.Point(469, 122)
        Me.btnAddtlCtctNew.Name = "btnAddtlCtctNew"
        Me.btnAddtlCtctNew.Size = New System.Drawing.Size(113, 30)
        Me.btnAddtlCtctNew.TabIndex = 57
        Me.btnAddtlCtctNew.Text = "New"
        '
        'btnAddtlCtctSave
        '
        Me.btnAddtlCtctSave.Font = New System.Drawing.Font("Segoe UI", 12.25!)
        Me.btnAddtlCtctSave.Location = New System.Drawing.Point(469, 158)
        Me.btnAddtlCtctSave.Name = "btnAddtlCtctSave"
        Me.btnAddtlCtctSave.Size = New System.Drawing.Size(113, 30)
        Me.btnAddtlCtctSave.TabIndex = 66
        Me.btnAddtlCtctSave.Text = "Save"
        '
        'uxContactType
        '
        Me.uxContactType.AutoSize = False
        Me.uxContactType.DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList
        RadListDataItem1.Text = "Processor"
        RadListDataItem2.Text = "Attorney"
        Me.uxContactType.Items.Add(RadListDataItem1)
        Me.uxContactType.Items.Add(RadListDataItem2)
        Me.uxContactType.Location = New System.Drawing.Point(439, 24)
        Me.uxContactType.Name = "uxContactType"
        Me.uxContactType.Size = New System.Drawing.Size(246, 30)
        Me.uxContactType.TabIndex = 59
        '
        'RadLabel60
        '
        Me.RadLabel60.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel60.Location = New System.Drawing.Point(400, 27)
        Me.RadLabel60.Name = "RadLabel60"
        Me.RadLabel60.Size = New System.Drawing.Size(40, 22)
        Me.RadLabel60.TabIndex = 56
        Me.RadLabel60.Text = "Type:"
        '
        'txtAddtlCtctEmail
        '
        Me.txtAddtlCtctEmail.AutoSize = False
        Me.txtAddtlCtctEmail.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAddtlCtctEmail.Location = New System.Drawing.Point(77, 121)
        Me.txtAddtlCtctEmail.MaskType = Telerik.WinControls.UI.MaskType.EMail
        Me.txtAddtlCtctEmail.Name = "txtAddtlCtctEmail"
        Me.txtAddtlCtctEmail.Size = New System.Drawing.Size(304, 30)
        Me.txtAddtlCtctEmail.TabIndex = 65
        Me.txtAddtlCtctEmail.TabStop = False
        '
        'RadLabel61
        '
        Me.RadLabel61.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel61.Location = New System.Drawing.Point(29, 124)
        Me.RadLabel61.Name = "RadLabel61"
        Me.RadLabel61.Size = New System.Drawing.Size(44, 22)
        Me.RadLabel61.TabIndex = 55
        Me.RadLabel61.Text = "eMail:"
        '
        'txtAddtlCtctPhone2
        '
        Me.txtAddtlCtctPhone2.AutoSize = False
        Me.txtAddtlCtctPhone2.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAddtlCtctPhone2.Location = New System.Drawing.Point(78, 88)
        Me.txtAddtlCtctPhone2.Mask = "(###)-###-####"
        Me.txtAddtlCtctPhone2.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtAddtlCtctPhone2.Name = "txtAddtlCtctPhone2"
        Me.txtAddtlCtctPhone2.Size = New System.Drawing.Size(130, 30)
        Me.txtAddtlCtctPhone2.TabIndex = 63
        Me.txtAddtlCtctPhone2.TabStop = False
        Me.txtAddtlCtctPhone2.Text = "(___)-___-____"
        '
        'RadLabel63
        '
        Me.RadLabel63.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel63.Location = New System.Drawing.Point(41, 90)
        Me.RadLabel63.Name = "RadLabel63"
        Me.RadLabel63.Size = New System.Drawing.Size(33, 22)
        Me.RadLabel63.TabIndex = 53
        Me.RadLabel63.Text = "Cell:"
        '
        'txtAddtlCtctExtn1
        '
        Me.txtAddtlCtctExtn1.AutoSize = False
        Me.txtAddtlCtctExtn1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAddtlCtctExtn1.Location = New System.Drawing.Point(254, 56)
        Me.txtAddtlCtctExtn1.Name = "txtAddtlCtctExtn1"
        Me.txtAddtlCtctExtn1.Size = New System.Drawing.Size(72, 30)
        Me.txtAddtlCtctExtn1.TabIndex = 62
        '
        'RadLabel64
        '
        Me.RadLabel64.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel64.Location = New System.Drawing.Point(218, 60)
        Me.RadLabel64.Name = "RadLabel64"
        Me.RadLabel64.Size = New System.Drawing.Size(36, 22)
        Me.RadLabel64.TabIndex = 52
        Me.RadLabel64.Text = "Extn:"
        '
        'txtAddtlCtctPhone1
        '
        Me.txtAddtlCtctPhone1.AutoSize = False
        Me.txtAddtlCtctPhone1.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.txtAddtlCtctPhone1.Location = New System.Drawing.Point(78, 56)
        Me.txtAddtlCtctPhone1.Mask = "(###)-###-####"
        Me.txtAddtlCtctPhone1.MaskType = Telerik.WinControls.UI.MaskType.Standard
        Me.txtAddtlCtctPhone1.Name = "txtAddtlCtctPhone1"
        Me.txtAddtlCtctPhone1.Size = New System.Drawing.Size(130, 30)
        Me.txtAddtlCtctPhone1.TabIndex = 61
        Me.txtAddtlCtctPhone1.TabStop = False
        Me.txtAddtlCtctPhone1.Text = "(___)-___-____"
        '
        'RadLabel65
        '
        Me.RadLabel65.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel65.Location = New System.Drawing.Point(27, 59)
        Me.RadLabel65.Name = "RadLabel65"
        Me.RadLabel65.Size = New System.Drawing.Size(47, 22)
        Me.RadLabel65.TabIndex = 51
        Me.RadLabel65.Text = "Office:"
        '
        'RadLabel66
        '
        Me.RadLabel66.Font = New System.Drawing.Font("Segoe UI", 10.25!)
        Me.RadLabel66.Location = New System.Drawing.Point(26, 28)
        Me.RadLabel66.Name = "RadLabel66"
        Me.RadLabel66.Size = New System.Drawing.Size(47, 22)
        Me.RadLabel66.TabIndex = 50
        Me.RadLabel66.Text = "Name:"
        '
        'txtAddtlCtctName
        '
        Me.txtAddtlCtctName.AutoSize = False
        Me.txtAddtlCtctName.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.txtAddtlCtctName.Location = New System.Drawing.Point(80, 23)
        Me.txtAddtlCtctName.Name = "txtAddtlCtctName"
        Me.txtAddtlCtctName.Size = New System.Drawing.Size(302, 30)
        Me.txtAddtlCtctName.TabIndex = 58
        '
        'btnDarwin
        '
        Me.btnDarwin.Font = New System.Drawing.Font("Segoe UI", 9.75!)
        Me.btnDarwin.Location = New System.Drawing.Point(616, 17)
        Me.btnDarwin.Name = "btnDarwin"
        Me.btnDarwin.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.btnDarwin.Size = New System.Drawing.Size(71, 32)
        Me.btnDarwin.TabIndex = 103
        Me.btnDarwin.TabStop = False
        Me.btnDarwin.Text = "Darwin"
        '
        'frmPlayersQuickEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(731, 624)
        Me.Controls.Add(Me.playersTab)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(39, 79)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPlayersQuickEdit"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Screens"
        CType(Me.btnExportAddressBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraCPL, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraCPL.ResumeLayout(False)
        Me.fraCPL.PerformLayout()
        CType(Me.cboCPLCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLStreet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLStreet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPLZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cboStates_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_38, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraMain.ResumeLayout(False)
        Me.fraMain.PerformLayout()
        CType(Me.cboCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fraContact, System.ComponentModel.ISupportInitialize).EndInit()
        Me.fraContact.ResumeLayout(False)
        Me.fraContact.PerformLayout()
        CType(Me.txtExt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNMLSContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStateLicenseContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAgentEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNMLSContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStateLicenseContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStateLicenseCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNMLSCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cmdUpdateAddressBook, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStreet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._cboStates_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStateLicenseCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNMLSCompany, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lblLenderQuickName_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_42, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._lbls_0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.playersTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.playersTab.ResumeLayout(False)
        Me.radPagePlayer.ResumeLayout(False)
        Me.radPageAddtlContact.ResumeLayout(False)
        CType(Me.uxAdditionalContacts.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAdditionalContacts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.uxAdditionalContacts.ResumeLayout(False)
        Me.uxAdditionalContacts.PerformLayout()
        CType(Me.RadGridView1.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox8.ResumeLayout(False)
        Me.RadGroupBox8.PerformLayout()
        CType(Me.txtAddtlFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOtherContactType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOtherType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddtlCtctNew, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnAddtlCtctSave, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxContactType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel60, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddtlCtctEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel61, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddtlCtctPhone2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel63, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddtlCtctExtn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel64, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddtlCtctPhone1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel65, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel66, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddtlCtctName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDarwin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class
