Partial Class OrderExpress
    Inherits Telerik.WinControls.UI.RadForm

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim GridViewTextBoxColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDateTimeColumn1 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim TableViewDefinition1 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewDateTimeColumn2 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewCommandColumn1 As Telerik.WinControls.UI.GridViewCommandColumn = New Telerik.WinControls.UI.GridViewCommandColumn()
        Dim TableViewDefinition2 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Dim GridViewTextBoxColumn3 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewTextBoxColumn4 As Telerik.WinControls.UI.GridViewTextBoxColumn = New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Dim GridViewDecimalColumn1 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn2 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn3 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim GridViewDecimalColumn4 As Telerik.WinControls.UI.GridViewDecimalColumn = New Telerik.WinControls.UI.GridViewDecimalColumn()
        Dim TableViewDefinition3 As Telerik.WinControls.UI.TableViewDefinition = New Telerik.WinControls.UI.TableViewDefinition()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me._textControl = New TXTextControl.TextControl()
        Me.RadGroupBox6 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxRequiredItems = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox7 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxNotes = New Telerik.WinControls.UI.RadTextBox()
        Me.RadGroupBox9 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxDocumentGrid = New Telerik.WinControls.UI.RadGridView()
        Me.RadGroupBox5 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxLenderContact = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel35 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel24 = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingAgent = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellingBroker = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel()
        Me.uxListingBroker = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLenderName = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel34 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblMultipleProperties = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel()
        Me.uxParcelID = New Telerik.WinControls.UI.RadTextBox()
        Me.uxShortLegal = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel()
        Me.uxPropertyState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxPropertyCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox8 = New Telerik.WinControls.UI.RadGroupBox()
        Me.uxOrderedBy = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox4 = New Telerik.WinControls.UI.RadGroupBox()
        Me.lblExistingProperty = New Telerik.WinControls.UI.RadLabel()
        Me.uxSearcherLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxReject = New Telerik.WinControls.UI.RadButton()
        Me.uxSearcherDropDown = New Telerik.WinControls.UI.RadDropDownList()
        Me.RadLabel22 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLoanType = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel33 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadTextBox()
        Me.uxAcceptOrder = New Telerik.WinControls.UI.RadButton()
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel()
        Me.uxAgentFileNo = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLoanAmount = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel27 = New Telerik.WinControls.UI.RadLabel()
        Me.uxNextFileNumber = New Telerik.WinControls.UI.RadButton()
        Me.uxRefinance = New Telerik.WinControls.UI.RadCheckBox()
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel()
        Me.uxOrderType = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel()
        Me.uxClosingDate = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel()
        Me.uxFileNumber = New Telerik.WinControls.UI.RadTextBox()
        Me.uxHighPriorityLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerSsn = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerFullName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMiddleNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxFullNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel21 = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerLast = New Telerik.WinControls.UI.RadTextBox()
        Me.uxLastNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxBuyerMiddle = New Telerik.WinControls.UI.RadTextBox()
        Me.uxBuyers = New Telerik.WinControls.UI.RadListControl()
        Me.uxBuyerFirst = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFirstNameBLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerSsn = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerFullName = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFullNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerLast = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerEmail = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerPhone = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerStreet = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerZip = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel()
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerState = New Telerik.WinControls.UI.RadTextBox()
        Me.uxSellerCity = New Telerik.WinControls.UI.RadTextBox()
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel()
        Me.uxLastNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellerMiddle = New Telerik.WinControls.UI.RadTextBox()
        Me.uxMiddleNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxSellers = New Telerik.WinControls.UI.RadListControl()
        Me.uxSellerFirst = New Telerik.WinControls.UI.RadTextBox()
        Me.uxFirstNameSLabel = New Telerik.WinControls.UI.RadLabel()
        Me.uxViewFees = New Telerik.WinControls.UI.RadPopupEditor()
        Me.popupFees = New Telerik.WinControls.UI.RadPopupContainer()
        Me.uxFeesGrid = New Telerik.WinControls.UI.RadGridView()
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox6.SuspendLayout()
        CType(Me.uxRequiredItems, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRequiredItems.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox7.SuspendLayout()
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox9.SuspendLayout()
        CType(Me.uxDocumentGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxDocumentGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox5.SuspendLayout()
        CType(Me.uxLenderContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellingBroker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxListingBroker, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLenderName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox1.SuspendLayout()
        CType(Me.lblMultipleProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxShortLegal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox8.SuspendLayout()
        CType(Me.uxOrderedBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox4.SuspendLayout()
        CType(Me.lblExistingProperty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearcherLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSearcherDropDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAcceptOrder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxAgentFileNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxNextFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFileNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxHighPriorityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox3.SuspendLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerSsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFullNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxBuyerFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.RadGroupBox2.SuspendLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerSsn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerFullName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFullNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerLast, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxLastNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerMiddle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxMiddleNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxSellerFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFirstNameSLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxViewFees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.popupFees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.popupFees.PanelContainer.SuspendLayout()
        Me.popupFees.SuspendLayout()
        CType(Me.uxFeesGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.uxFeesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        '_textControl
        '
        Me._textControl.AllowDrag = True
        Me._textControl.AllowDrop = True
        Me._textControl.DocumentTargetMarkers = True
        Me._textControl.Font = New System.Drawing.Font("Arial", 12.0!)
        Me._textControl.Location = New System.Drawing.Point(1136, 430)
        Me._textControl.Name = "_textControl"
        Me._textControl.PageMargins.Bottom = 79.03R
        Me._textControl.PageMargins.Left = 79.03R
        Me._textControl.PageMargins.Right = 79.03R
        Me._textControl.PageMargins.Top = 79.03R
        Me._textControl.Size = New System.Drawing.Size(105, 83)
        Me._textControl.TabIndex = 56
        Me._textControl.UserNames = Nothing
        '
        'RadGroupBox6
        '
        Me.RadGroupBox6.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox6.Controls.Add(Me.uxRequiredItems)
        Me.RadGroupBox6.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox6.HeaderText = "Required Items"
        Me.RadGroupBox6.Location = New System.Drawing.Point(282, 465)
        Me.RadGroupBox6.Name = "RadGroupBox6"
        Me.RadGroupBox6.Size = New System.Drawing.Size(503, 103)
        Me.RadGroupBox6.TabIndex = 97
        Me.RadGroupBox6.Text = "Required Items"
        '
        'uxRequiredItems
        '
        Me.uxRequiredItems.AutoSizeRows = True
        Me.uxRequiredItems.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.uxRequiredItems.Location = New System.Drawing.Point(6, 21)
        '
        'uxRequiredItems
        '
        Me.uxRequiredItems.MasterTemplate.AllowAddNewRow = False
        Me.uxRequiredItems.MasterTemplate.AllowColumnChooser = False
        Me.uxRequiredItems.MasterTemplate.AllowColumnReorder = False
        Me.uxRequiredItems.MasterTemplate.AllowDeleteRow = False
        Me.uxRequiredItems.MasterTemplate.AllowDragToGroup = False
        Me.uxRequiredItems.MasterTemplate.AllowEditRow = False
        Me.uxRequiredItems.MasterTemplate.AutoGenerateColumns = False
        GridViewTextBoxColumn1.FieldName = "Type"
        GridViewTextBoxColumn1.HeaderText = "Item Type"
        GridViewTextBoxColumn1.Name = "Type"
        GridViewTextBoxColumn1.Width = 100
        GridViewDateTimeColumn1.FieldName = "Name"
        GridViewDateTimeColumn1.HeaderText = "Name"
        GridViewDateTimeColumn1.Name = "Name"
        GridViewDateTimeColumn1.Width = 100
        GridViewTextBoxColumn2.FieldName = "Notes"
        GridViewTextBoxColumn2.HeaderText = "Notes"
        GridViewTextBoxColumn2.Name = "Notes"
        GridViewTextBoxColumn2.Width = 100
        Me.uxRequiredItems.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn1, GridViewDateTimeColumn1, GridViewTextBoxColumn2})
        Me.uxRequiredItems.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxRequiredItems.MasterTemplate.ViewDefinition = TableViewDefinition1
        Me.uxRequiredItems.Name = "uxRequiredItems"
        Me.uxRequiredItems.ReadOnly = True
        Me.uxRequiredItems.ShowGroupPanel = False
        Me.uxRequiredItems.ShowGroupPanelScrollbars = False
        Me.uxRequiredItems.Size = New System.Drawing.Size(491, 76)
        Me.uxRequiredItems.TabIndex = 98
        '
        'RadGroupBox7
        '
        Me.RadGroupBox7.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox7.Controls.Add(Me.uxNotes)
        Me.RadGroupBox7.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox7.HeaderText = "Notes"
        Me.RadGroupBox7.Location = New System.Drawing.Point(1, 465)
        Me.RadGroupBox7.Name = "RadGroupBox7"
        Me.RadGroupBox7.Size = New System.Drawing.Size(279, 103)
        Me.RadGroupBox7.TabIndex = 95
        Me.RadGroupBox7.Text = "Notes"
        '
        'uxNotes
        '
        Me.uxNotes.AutoSize = False
        Me.uxNotes.Location = New System.Drawing.Point(8, 17)
        Me.uxNotes.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNotes.Multiline = True
        Me.uxNotes.Name = "uxNotes"
        Me.uxNotes.ReadOnly = True
        Me.uxNotes.Size = New System.Drawing.Size(267, 80)
        Me.uxNotes.TabIndex = 96
        '
        'RadGroupBox9
        '
        Me.RadGroupBox9.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox9.Controls.Add(Me.uxDocumentGrid)
        Me.RadGroupBox9.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox9.HeaderText = "Documents"
        Me.RadGroupBox9.Location = New System.Drawing.Point(504, 334)
        Me.RadGroupBox9.Name = "RadGroupBox9"
        Me.RadGroupBox9.Size = New System.Drawing.Size(281, 132)
        Me.RadGroupBox9.TabIndex = 93
        Me.RadGroupBox9.Text = "Documents"
        '
        'uxDocumentGrid
        '
        Me.uxDocumentGrid.AutoSizeRows = True
        Me.uxDocumentGrid.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.uxDocumentGrid.Location = New System.Drawing.Point(5, 19)
        '
        'uxDocumentGrid
        '
        Me.uxDocumentGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxDocumentGrid.MasterTemplate.AllowColumnChooser = False
        Me.uxDocumentGrid.MasterTemplate.AllowColumnReorder = False
        Me.uxDocumentGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxDocumentGrid.MasterTemplate.AllowDragToGroup = False
        Me.uxDocumentGrid.MasterTemplate.AllowEditRow = False
        Me.uxDocumentGrid.MasterTemplate.AutoGenerateColumns = False
        GridViewDateTimeColumn2.FieldName = "documentName"
        GridViewDateTimeColumn2.HeaderText = "Document Name"
        GridViewDateTimeColumn2.Name = "DocumentName"
        GridViewDateTimeColumn2.Width = 100
        GridViewCommandColumn1.DefaultText = "View"
        GridViewCommandColumn1.HeaderText = ""
        GridViewCommandColumn1.Name = "View"
        GridViewCommandColumn1.TextAlignment = System.Drawing.ContentAlignment.MiddleCenter
        GridViewCommandColumn1.UseDefaultText = True
        Me.uxDocumentGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewDateTimeColumn2, GridViewCommandColumn1})
        Me.uxDocumentGrid.MasterTemplate.ShowRowHeaderColumn = False
        Me.uxDocumentGrid.MasterTemplate.ViewDefinition = TableViewDefinition2
        Me.uxDocumentGrid.Name = "uxDocumentGrid"
        Me.uxDocumentGrid.ReadOnly = True
        Me.uxDocumentGrid.ShowGroupPanel = False
        Me.uxDocumentGrid.ShowGroupPanelScrollbars = False
        Me.uxDocumentGrid.Size = New System.Drawing.Size(271, 106)
        Me.uxDocumentGrid.TabIndex = 94
        '
        'RadGroupBox5
        '
        Me.RadGroupBox5.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox5.Controls.Add(Me.uxLenderContact)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel35)
        Me.RadGroupBox5.Controls.Add(Me.uxSellingAgent)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel24)
        Me.RadGroupBox5.Controls.Add(Me.uxListingAgent)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel23)
        Me.RadGroupBox5.Controls.Add(Me.uxSellingBroker)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel31)
        Me.RadGroupBox5.Controls.Add(Me.uxListingBroker)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel30)
        Me.RadGroupBox5.Controls.Add(Me.uxLenderName)
        Me.RadGroupBox5.Controls.Add(Me.RadLabel34)
        Me.RadGroupBox5.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox5.HeaderText = "Parties"
        Me.RadGroupBox5.Location = New System.Drawing.Point(1, 334)
        Me.RadGroupBox5.Name = "RadGroupBox5"
        Me.RadGroupBox5.Size = New System.Drawing.Size(279, 132)
        Me.RadGroupBox5.TabIndex = 84
        Me.RadGroupBox5.Text = "Parties"
        '
        'uxLenderContact
        '
        Me.uxLenderContact.Location = New System.Drawing.Point(134, 31)
        Me.uxLenderContact.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderContact.Name = "uxLenderContact"
        Me.uxLenderContact.ReadOnly = True
        Me.uxLenderContact.Size = New System.Drawing.Size(141, 20)
        Me.uxLenderContact.TabIndex = 88
        '
        'RadLabel35
        '
        Me.RadLabel35.Location = New System.Drawing.Point(85, 32)
        Me.RadLabel35.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel35.Name = "RadLabel35"
        Me.RadLabel35.Size = New System.Drawing.Size(47, 18)
        Me.RadLabel35.TabIndex = 87
        Me.RadLabel35.Text = "Contact:"
        Me.RadLabel35.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellingAgent
        '
        Me.uxSellingAgent.Location = New System.Drawing.Point(123, 107)
        Me.uxSellingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingAgent.Name = "uxSellingAgent"
        Me.uxSellingAgent.ReadOnly = True
        Me.uxSellingAgent.Size = New System.Drawing.Size(152, 20)
        Me.uxSellingAgent.TabIndex = 96
        '
        'RadLabel24
        '
        Me.RadLabel24.Location = New System.Drawing.Point(85, 108)
        Me.RadLabel24.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel24.Name = "RadLabel24"
        Me.RadLabel24.Size = New System.Drawing.Size(39, 18)
        Me.RadLabel24.TabIndex = 95
        Me.RadLabel24.Text = "Agent:"
        Me.RadLabel24.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxListingAgent
        '
        Me.uxListingAgent.Location = New System.Drawing.Point(123, 69)
        Me.uxListingAgent.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingAgent.Name = "uxListingAgent"
        Me.uxListingAgent.ReadOnly = True
        Me.uxListingAgent.Size = New System.Drawing.Size(152, 20)
        Me.uxListingAgent.TabIndex = 92
        '
        'RadLabel23
        '
        Me.RadLabel23.Location = New System.Drawing.Point(85, 70)
        Me.RadLabel23.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel23.Name = "RadLabel23"
        Me.RadLabel23.Size = New System.Drawing.Size(39, 18)
        Me.RadLabel23.TabIndex = 91
        Me.RadLabel23.Text = "Agent:"
        Me.RadLabel23.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellingBroker
        '
        Me.uxSellingBroker.Location = New System.Drawing.Point(87, 88)
        Me.uxSellingBroker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellingBroker.Name = "uxSellingBroker"
        Me.uxSellingBroker.ReadOnly = True
        Me.uxSellingBroker.Size = New System.Drawing.Size(188, 20)
        Me.uxSellingBroker.TabIndex = 94
        '
        'RadLabel31
        '
        Me.RadLabel31.Location = New System.Drawing.Point(8, 88)
        Me.RadLabel31.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel31.Name = "RadLabel31"
        Me.RadLabel31.Size = New System.Drawing.Size(78, 18)
        Me.RadLabel31.TabIndex = 93
        Me.RadLabel31.Text = "Selling Broker:"
        Me.RadLabel31.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxListingBroker
        '
        Me.uxListingBroker.Location = New System.Drawing.Point(87, 50)
        Me.uxListingBroker.Margin = New System.Windows.Forms.Padding(1)
        Me.uxListingBroker.Name = "uxListingBroker"
        Me.uxListingBroker.ReadOnly = True
        Me.uxListingBroker.Size = New System.Drawing.Size(188, 20)
        Me.uxListingBroker.TabIndex = 90
        '
        'RadLabel30
        '
        Me.RadLabel30.Location = New System.Drawing.Point(8, 51)
        Me.RadLabel30.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel30.Name = "RadLabel30"
        Me.RadLabel30.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel30.TabIndex = 89
        Me.RadLabel30.Text = "Listing Broker:"
        Me.RadLabel30.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLenderName
        '
        Me.uxLenderName.Location = New System.Drawing.Point(87, 12)
        Me.uxLenderName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLenderName.Name = "uxLenderName"
        Me.uxLenderName.ReadOnly = True
        Me.uxLenderName.Size = New System.Drawing.Size(188, 20)
        Me.uxLenderName.TabIndex = 86
        '
        'RadLabel34
        '
        Me.RadLabel34.Location = New System.Drawing.Point(9, 14)
        Me.RadLabel34.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel34.Name = "RadLabel34"
        Me.RadLabel34.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel34.TabIndex = 85
        Me.RadLabel34.Text = "Lender Name:"
        Me.RadLabel34.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadGroupBox1
        '
        Me.RadGroupBox1.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox1.Controls.Add(Me.lblMultipleProperties)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel32)
        Me.RadGroupBox1.Controls.Add(Me.uxParcelID)
        Me.RadGroupBox1.Controls.Add(Me.uxShortLegal)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyStreet)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel5)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel1)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyZip)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel2)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel4)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyState)
        Me.RadGroupBox1.Controls.Add(Me.uxPropertyCity)
        Me.RadGroupBox1.Controls.Add(Me.RadLabel3)
        Me.RadGroupBox1.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox1.HeaderText = "Property Information"
        Me.RadGroupBox1.Location = New System.Drawing.Point(394, -1)
        Me.RadGroupBox1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox1.Name = "RadGroupBox1"
        Me.RadGroupBox1.Size = New System.Drawing.Size(391, 158)
        Me.RadGroupBox1.TabIndex = 23
        Me.RadGroupBox1.Text = "Property Information"
        '
        'lblMultipleProperties
        '
        Me.lblMultipleProperties.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMultipleProperties.ForeColor = System.Drawing.Color.Red
        Me.lblMultipleProperties.Location = New System.Drawing.Point(150, 13)
        Me.lblMultipleProperties.Name = "lblMultipleProperties"
        Me.lblMultipleProperties.Size = New System.Drawing.Size(122, 19)
        Me.lblMultipleProperties.TabIndex = 36
        Me.lblMultipleProperties.Text = "Multiple Properties:"
        Me.lblMultipleProperties.Visible = False
        '
        'RadLabel32
        '
        Me.RadLabel32.Location = New System.Drawing.Point(17, 79)
        Me.RadLabel32.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel32.Name = "RadLabel32"
        Me.RadLabel32.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel32.TabIndex = 32
        Me.RadLabel32.Text = "Parcel Id:"
        Me.RadLabel32.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxParcelID
        '
        Me.uxParcelID.Location = New System.Drawing.Point(72, 78)
        Me.uxParcelID.Margin = New System.Windows.Forms.Padding(1)
        Me.uxParcelID.Name = "uxParcelID"
        Me.uxParcelID.ReadOnly = True
        Me.uxParcelID.Size = New System.Drawing.Size(207, 20)
        Me.uxParcelID.TabIndex = 33
        '
        'uxShortLegal
        '
        Me.uxShortLegal.AutoSize = False
        Me.uxShortLegal.Location = New System.Drawing.Point(72, 99)
        Me.uxShortLegal.Margin = New System.Windows.Forms.Padding(1)
        Me.uxShortLegal.Multiline = True
        Me.uxShortLegal.Name = "uxShortLegal"
        Me.uxShortLegal.ReadOnly = True
        Me.uxShortLegal.Size = New System.Drawing.Size(314, 50)
        Me.uxShortLegal.TabIndex = 35
        '
        'uxPropertyStreet
        '
        Me.uxPropertyStreet.Location = New System.Drawing.Point(42, 36)
        Me.uxPropertyStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyStreet.Name = "uxPropertyStreet"
        Me.uxPropertyStreet.ReadOnly = True
        Me.uxPropertyStreet.Size = New System.Drawing.Size(344, 20)
        Me.uxPropertyStreet.TabIndex = 25
        '
        'RadLabel5
        '
        Me.RadLabel5.Location = New System.Drawing.Point(3, 98)
        Me.RadLabel5.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel5.Name = "RadLabel5"
        Me.RadLabel5.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel5.TabIndex = 34
        Me.RadLabel5.Text = "Short Legal:"
        '
        'RadLabel1
        '
        Me.RadLabel1.Location = New System.Drawing.Point(2, 38)
        Me.RadLabel1.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel1.Name = "RadLabel1"
        Me.RadLabel1.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel1.TabIndex = 24
        Me.RadLabel1.Text = "Street:"
        Me.RadLabel1.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPropertyZip
        '
        Me.uxPropertyZip.Location = New System.Drawing.Point(306, 57)
        Me.uxPropertyZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyZip.Name = "uxPropertyZip"
        Me.uxPropertyZip.ReadOnly = True
        Me.uxPropertyZip.Size = New System.Drawing.Size(80, 20)
        Me.uxPropertyZip.TabIndex = 31
        '
        'RadLabel2
        '
        Me.RadLabel2.Location = New System.Drawing.Point(12, 59)
        Me.RadLabel2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel2.Name = "RadLabel2"
        Me.RadLabel2.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel2.TabIndex = 26
        Me.RadLabel2.Text = "City:"
        Me.RadLabel2.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel4
        '
        Me.RadLabel4.Location = New System.Drawing.Point(280, 59)
        Me.RadLabel4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel4.Name = "RadLabel4"
        Me.RadLabel4.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel4.TabIndex = 30
        Me.RadLabel4.Text = "Zip:"
        Me.RadLabel4.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxPropertyState
        '
        Me.uxPropertyState.Location = New System.Drawing.Point(186, 57)
        Me.uxPropertyState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyState.Name = "uxPropertyState"
        Me.uxPropertyState.ReadOnly = True
        Me.uxPropertyState.Size = New System.Drawing.Size(92, 20)
        Me.uxPropertyState.TabIndex = 29
        '
        'uxPropertyCity
        '
        Me.uxPropertyCity.Location = New System.Drawing.Point(42, 57)
        Me.uxPropertyCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxPropertyCity.Name = "uxPropertyCity"
        Me.uxPropertyCity.ReadOnly = True
        Me.uxPropertyCity.Size = New System.Drawing.Size(107, 20)
        Me.uxPropertyCity.TabIndex = 27
        '
        'RadLabel3
        '
        Me.RadLabel3.Location = New System.Drawing.Point(150, 59)
        Me.RadLabel3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel3.Name = "RadLabel3"
        Me.RadLabel3.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel3.TabIndex = 28
        Me.RadLabel3.Text = "State:"
        Me.RadLabel3.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadGroupBox8
        '
        Me.RadGroupBox8.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox8.Controls.Add(Me.uxOrderedBy)
        Me.RadGroupBox8.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox8.HeaderText = "Order Placed By"
        Me.RadGroupBox8.Location = New System.Drawing.Point(282, 334)
        Me.RadGroupBox8.Name = "RadGroupBox8"
        Me.RadGroupBox8.Size = New System.Drawing.Size(220, 132)
        Me.RadGroupBox8.TabIndex = 91
        Me.RadGroupBox8.Text = "Order Placed By"
        '
        'uxOrderedBy
        '
        Me.uxOrderedBy.AutoSize = False
        Me.uxOrderedBy.BackColor = System.Drawing.Color.White
        Me.uxOrderedBy.Location = New System.Drawing.Point(5, 18)
        Me.uxOrderedBy.Name = "uxOrderedBy"
        Me.uxOrderedBy.Size = New System.Drawing.Size(210, 107)
        Me.uxOrderedBy.TabIndex = 92
        '
        'RadGroupBox4
        '
        Me.RadGroupBox4.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox4.Controls.Add(Me.lblExistingProperty)
        Me.RadGroupBox4.Controls.Add(Me.uxSearcherLabel)
        Me.RadGroupBox4.Controls.Add(Me.uxReject)
        Me.RadGroupBox4.Controls.Add(Me.uxSearcherDropDown)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel22)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanNumber)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel8)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanType)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel33)
        Me.RadGroupBox4.Controls.Add(Me.uxSalesPrice)
        Me.RadGroupBox4.Controls.Add(Me.uxAcceptOrder)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel28)
        Me.RadGroupBox4.Controls.Add(Me.uxAgentFileNo)
        Me.RadGroupBox4.Controls.Add(Me.uxLoanAmount)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel27)
        Me.RadGroupBox4.Controls.Add(Me.uxNextFileNumber)
        Me.RadGroupBox4.Controls.Add(Me.uxRefinance)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel26)
        Me.RadGroupBox4.Controls.Add(Me.uxOrderType)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel25)
        Me.RadGroupBox4.Controls.Add(Me.uxClosingDate)
        Me.RadGroupBox4.Controls.Add(Me.RadLabel7)
        Me.RadGroupBox4.Controls.Add(Me.uxFileNumber)
        Me.RadGroupBox4.Controls.Add(Me.uxHighPriorityLabel)
        Me.RadGroupBox4.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox4.HeaderText = "File Information"
        Me.RadGroupBox4.Location = New System.Drawing.Point(1, -1)
        Me.RadGroupBox4.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox4.Name = "RadGroupBox4"
        Me.RadGroupBox4.Size = New System.Drawing.Size(391, 158)
        Me.RadGroupBox4.TabIndex = 0
        Me.RadGroupBox4.Text = "File Information"
        '
        'lblExistingProperty
        '
        Me.lblExistingProperty.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExistingProperty.ForeColor = System.Drawing.Color.Red
        Me.lblExistingProperty.Location = New System.Drawing.Point(240, 1)
        Me.lblExistingProperty.Name = "lblExistingProperty"
        Me.lblExistingProperty.Size = New System.Drawing.Size(107, 19)
        Me.lblExistingProperty.TabIndex = 30
        Me.lblExistingProperty.Text = "Existing Property"
        Me.lblExistingProperty.Visible = False
        '
        'uxSearcherLabel
        '
        Me.uxSearcherLabel.Location = New System.Drawing.Point(200, 20)
        Me.uxSearcherLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSearcherLabel.Name = "uxSearcherLabel"
        Me.uxSearcherLabel.Size = New System.Drawing.Size(88, 18)
        Me.uxSearcherLabel.TabIndex = 4
        Me.uxSearcherLabel.Text = "Assign Searcher:"
        Me.uxSearcherLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        Me.uxSearcherLabel.Visible = False
        '
        'uxReject
        '
        Me.uxReject.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.uxReject.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxReject.ForeColor = System.Drawing.Color.White
        Me.uxReject.Location = New System.Drawing.Point(101, 58)
        Me.uxReject.Margin = New System.Windows.Forms.Padding(1)
        Me.uxReject.Name = "uxReject"
        Me.uxReject.Size = New System.Drawing.Size(93, 20)
        Me.uxReject.TabIndex = 6
        Me.uxReject.TabStop = False
        Me.uxReject.Text = "Reject"
        '
        'uxSearcherDropDown
        '
        Me.uxSearcherDropDown.Location = New System.Drawing.Point(198, 38)
        Me.uxSearcherDropDown.Name = "uxSearcherDropDown"
        Me.uxSearcherDropDown.Size = New System.Drawing.Size(189, 20)
        Me.uxSearcherDropDown.TabIndex = 5
        Me.uxSearcherDropDown.Visible = False
        '
        'RadLabel22
        '
        Me.RadLabel22.Location = New System.Drawing.Point(219, 80)
        Me.RadLabel22.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel22.Name = "RadLabel22"
        Me.RadLabel22.Size = New System.Drawing.Size(51, 18)
        Me.RadLabel22.TabIndex = 16
        Me.RadLabel22.Text = "Loan No:"
        Me.RadLabel22.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLoanNumber
        '
        Me.uxLoanNumber.Location = New System.Drawing.Point(272, 78)
        Me.uxLoanNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanNumber.Name = "uxLoanNumber"
        Me.uxLoanNumber.ReadOnly = True
        Me.uxLoanNumber.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanNumber.TabIndex = 17
        '
        'RadLabel8
        '
        Me.RadLabel8.Location = New System.Drawing.Point(210, 117)
        Me.RadLabel8.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel8.Name = "RadLabel8"
        Me.RadLabel8.Size = New System.Drawing.Size(60, 18)
        Me.RadLabel8.TabIndex = 20
        Me.RadLabel8.Text = "Loan Type:"
        Me.RadLabel8.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLoanType
        '
        Me.uxLoanType.Location = New System.Drawing.Point(272, 115)
        Me.uxLoanType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanType.Name = "uxLoanType"
        Me.uxLoanType.ReadOnly = True
        Me.uxLoanType.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanType.TabIndex = 21
        '
        'RadLabel33
        '
        Me.RadLabel33.Location = New System.Drawing.Point(1, 117)
        Me.RadLabel33.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel33.Name = "RadLabel33"
        Me.RadLabel33.Size = New System.Drawing.Size(77, 18)
        Me.RadLabel33.TabIndex = 12
        Me.RadLabel33.Text = "Agent File No:"
        Me.RadLabel33.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSalesPrice
        '
        Me.uxSalesPrice.Location = New System.Drawing.Point(80, 134)
        Me.uxSalesPrice.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSalesPrice.Name = "uxSalesPrice"
        Me.uxSalesPrice.ReadOnly = True
        Me.uxSalesPrice.Size = New System.Drawing.Size(114, 20)
        Me.uxSalesPrice.TabIndex = 15
        '
        'uxAcceptOrder
        '
        Me.uxAcceptOrder.BackColor = System.Drawing.Color.Gray
        Me.uxAcceptOrder.Enabled = False
        Me.uxAcceptOrder.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.uxAcceptOrder.ForeColor = System.Drawing.Color.White
        Me.uxAcceptOrder.Location = New System.Drawing.Point(6, 58)
        Me.uxAcceptOrder.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAcceptOrder.Name = "uxAcceptOrder"
        Me.uxAcceptOrder.Size = New System.Drawing.Size(93, 20)
        Me.uxAcceptOrder.TabIndex = 7
        Me.uxAcceptOrder.Text = "Accept"
        '
        'RadLabel28
        '
        Me.RadLabel28.Location = New System.Drawing.Point(17, 135)
        Me.RadLabel28.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel28.Name = "RadLabel28"
        Me.RadLabel28.Size = New System.Drawing.Size(61, 18)
        Me.RadLabel28.TabIndex = 14
        Me.RadLabel28.Text = "Sales Price:"
        Me.RadLabel28.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxAgentFileNo
        '
        Me.uxAgentFileNo.Location = New System.Drawing.Point(80, 115)
        Me.uxAgentFileNo.Margin = New System.Windows.Forms.Padding(1)
        Me.uxAgentFileNo.Name = "uxAgentFileNo"
        Me.uxAgentFileNo.ReadOnly = True
        Me.uxAgentFileNo.Size = New System.Drawing.Size(114, 20)
        Me.uxAgentFileNo.TabIndex = 13
        '
        'uxLoanAmount
        '
        Me.uxLoanAmount.Location = New System.Drawing.Point(272, 97)
        Me.uxLoanAmount.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLoanAmount.Name = "uxLoanAmount"
        Me.uxLoanAmount.ReadOnly = True
        Me.uxLoanAmount.Size = New System.Drawing.Size(114, 20)
        Me.uxLoanAmount.TabIndex = 19
        '
        'RadLabel27
        '
        Me.RadLabel27.Location = New System.Drawing.Point(195, 98)
        Me.RadLabel27.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel27.Name = "RadLabel27"
        Me.RadLabel27.Size = New System.Drawing.Size(76, 18)
        Me.RadLabel27.TabIndex = 18
        Me.RadLabel27.Text = "Loan Amount:"
        Me.RadLabel27.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxNextFileNumber
        '
        Me.uxNextFileNumber.Location = New System.Drawing.Point(93, 18)
        Me.uxNextFileNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxNextFileNumber.Name = "uxNextFileNumber"
        Me.uxNextFileNumber.Size = New System.Drawing.Size(101, 20)
        Me.uxNextFileNumber.TabIndex = 1
        Me.uxNextFileNumber.TabStop = False
        Me.uxNextFileNumber.Text = "Get Next File"
        '
        'uxRefinance
        '
        Me.uxRefinance.BackColor = System.Drawing.Color.Transparent
        Me.uxRefinance.Location = New System.Drawing.Point(272, 135)
        Me.uxRefinance.Name = "uxRefinance"
        Me.uxRefinance.ReadOnly = True
        Me.uxRefinance.Size = New System.Drawing.Size(69, 18)
        Me.uxRefinance.TabIndex = 22
        Me.uxRefinance.Text = "Refinance"
        '
        'RadLabel26
        '
        Me.RadLabel26.Location = New System.Drawing.Point(13, 98)
        Me.RadLabel26.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel26.Name = "RadLabel26"
        Me.RadLabel26.Size = New System.Drawing.Size(65, 18)
        Me.RadLabel26.TabIndex = 10
        Me.RadLabel26.Text = "Order Type:"
        Me.RadLabel26.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxOrderType
        '
        Me.uxOrderType.Location = New System.Drawing.Point(80, 97)
        Me.uxOrderType.Margin = New System.Windows.Forms.Padding(1)
        Me.uxOrderType.Name = "uxOrderType"
        Me.uxOrderType.ReadOnly = True
        Me.uxOrderType.Size = New System.Drawing.Size(114, 20)
        Me.uxOrderType.TabIndex = 11
        '
        'RadLabel25
        '
        Me.RadLabel25.Location = New System.Drawing.Point(5, 80)
        Me.RadLabel25.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel25.Name = "RadLabel25"
        Me.RadLabel25.Size = New System.Drawing.Size(72, 18)
        Me.RadLabel25.TabIndex = 8
        Me.RadLabel25.Text = "Closing Date:"
        Me.RadLabel25.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxClosingDate
        '
        Me.uxClosingDate.Location = New System.Drawing.Point(80, 79)
        Me.uxClosingDate.Margin = New System.Windows.Forms.Padding(1)
        Me.uxClosingDate.Name = "uxClosingDate"
        Me.uxClosingDate.ReadOnly = True
        Me.uxClosingDate.Size = New System.Drawing.Size(114, 20)
        Me.uxClosingDate.TabIndex = 9
        '
        'RadLabel7
        '
        Me.RadLabel7.Location = New System.Drawing.Point(6, 20)
        Me.RadLabel7.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel7.Name = "RadLabel7"
        Me.RadLabel7.Size = New System.Drawing.Size(70, 18)
        Me.RadLabel7.TabIndex = 2
        Me.RadLabel7.Text = "File Number:"
        Me.RadLabel7.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxFileNumber
        '
        Me.uxFileNumber.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.uxFileNumber.Location = New System.Drawing.Point(6, 38)
        Me.uxFileNumber.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFileNumber.MaxLength = 14
        Me.uxFileNumber.Name = "uxFileNumber"
        Me.uxFileNumber.Size = New System.Drawing.Size(189, 20)
        Me.uxFileNumber.TabIndex = 3
        '
        'uxHighPriorityLabel
        '
        Me.uxHighPriorityLabel.Font = New System.Drawing.Font("Segoe UI", 10.0!, System.Drawing.FontStyle.Bold)
        Me.uxHighPriorityLabel.ForeColor = System.Drawing.Color.Red
        Me.uxHighPriorityLabel.Location = New System.Drawing.Point(120, 0)
        Me.uxHighPriorityLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxHighPriorityLabel.Name = "uxHighPriorityLabel"
        Me.uxHighPriorityLabel.Size = New System.Drawing.Size(104, 21)
        Me.uxHighPriorityLabel.TabIndex = 29
        Me.uxHighPriorityLabel.Text = "High Priority!!!"
        Me.uxHighPriorityLabel.Visible = False
        '
        'RadGroupBox3
        '
        Me.RadGroupBox3.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox3.Controls.Add(Me.RadLabel9)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerSsn)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerFullName)
        Me.RadGroupBox3.Controls.Add(Me.uxMiddleNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.uxFullNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel16)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerEmail)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel17)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerPhone)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerStreet)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel18)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerZip)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel19)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel20)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerState)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerCity)
        Me.RadGroupBox3.Controls.Add(Me.RadLabel21)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerLast)
        Me.RadGroupBox3.Controls.Add(Me.uxLastNameBLabel)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerMiddle)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyers)
        Me.RadGroupBox3.Controls.Add(Me.uxBuyerFirst)
        Me.RadGroupBox3.Controls.Add(Me.uxFirstNameBLabel)
        Me.RadGroupBox3.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox3.HeaderText = "Buyer Information"
        Me.RadGroupBox3.Location = New System.Drawing.Point(1, 156)
        Me.RadGroupBox3.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox3.Name = "RadGroupBox3"
        Me.RadGroupBox3.Size = New System.Drawing.Size(391, 179)
        Me.RadGroupBox3.TabIndex = 36
        Me.RadGroupBox3.Text = "Buyer Information"
        '
        'RadLabel9
        '
        Me.RadLabel9.Location = New System.Drawing.Point(12, 157)
        Me.RadLabel9.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel9.Name = "RadLabel9"
        Me.RadLabel9.Size = New System.Drawing.Size(29, 18)
        Me.RadLabel9.TabIndex = 58
        Me.RadLabel9.Text = "SSN:"
        Me.RadLabel9.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerSsn
        '
        Me.uxBuyerSsn.Location = New System.Drawing.Point(42, 155)
        Me.uxBuyerSsn.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerSsn.Name = "uxBuyerSsn"
        Me.uxBuyerSsn.ReadOnly = True
        Me.uxBuyerSsn.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerSsn.TabIndex = 59
        '
        'uxBuyerFullName
        '
        Me.uxBuyerFullName.Location = New System.Drawing.Point(42, 79)
        Me.uxBuyerFullName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerFullName.Name = "uxBuyerFullName"
        Me.uxBuyerFullName.ReadOnly = True
        Me.uxBuyerFullName.Size = New System.Drawing.Size(345, 20)
        Me.uxBuyerFullName.TabIndex = 45
        '
        'uxMiddleNameBLabel
        '
        Me.uxMiddleNameBLabel.Location = New System.Drawing.Point(132, 61)
        Me.uxMiddleNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMiddleNameBLabel.Name = "uxMiddleNameBLabel"
        Me.uxMiddleNameBLabel.Size = New System.Drawing.Size(44, 18)
        Me.uxMiddleNameBLabel.TabIndex = 40
        Me.uxMiddleNameBLabel.Text = "Middle:"
        '
        'uxFullNameBLabel
        '
        Me.uxFullNameBLabel.Location = New System.Drawing.Point(2, 79)
        Me.uxFullNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFullNameBLabel.Name = "uxFullNameBLabel"
        Me.uxFullNameBLabel.Size = New System.Drawing.Size(39, 18)
        Me.uxFullNameBLabel.TabIndex = 44
        Me.uxFullNameBLabel.Text = "Name:"
        Me.uxFullNameBLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel16
        '
        Me.RadLabel16.Location = New System.Drawing.Point(149, 137)
        Me.RadLabel16.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel16.Name = "RadLabel16"
        Me.RadLabel16.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel16.TabIndex = 56
        Me.RadLabel16.Text = "Email:"
        Me.RadLabel16.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerEmail
        '
        Me.uxBuyerEmail.Location = New System.Drawing.Point(185, 136)
        Me.uxBuyerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerEmail.Name = "uxBuyerEmail"
        Me.uxBuyerEmail.ReadOnly = True
        Me.uxBuyerEmail.Size = New System.Drawing.Size(202, 20)
        Me.uxBuyerEmail.TabIndex = 57
        '
        'RadLabel17
        '
        Me.RadLabel17.Location = New System.Drawing.Point(2, 137)
        Me.RadLabel17.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel17.Name = "RadLabel17"
        Me.RadLabel17.Size = New System.Drawing.Size(40, 18)
        Me.RadLabel17.TabIndex = 54
        Me.RadLabel17.Text = "Phone:"
        Me.RadLabel17.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerPhone
        '
        Me.uxBuyerPhone.Location = New System.Drawing.Point(42, 136)
        Me.uxBuyerPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerPhone.Name = "uxBuyerPhone"
        Me.uxBuyerPhone.ReadOnly = True
        Me.uxBuyerPhone.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerPhone.TabIndex = 55
        '
        'uxBuyerStreet
        '
        Me.uxBuyerStreet.Location = New System.Drawing.Point(42, 98)
        Me.uxBuyerStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerStreet.Name = "uxBuyerStreet"
        Me.uxBuyerStreet.ReadOnly = True
        Me.uxBuyerStreet.Size = New System.Drawing.Size(345, 20)
        Me.uxBuyerStreet.TabIndex = 47
        '
        'RadLabel18
        '
        Me.RadLabel18.Location = New System.Drawing.Point(3, 99)
        Me.RadLabel18.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel18.Name = "RadLabel18"
        Me.RadLabel18.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel18.TabIndex = 46
        Me.RadLabel18.Text = "Street:"
        Me.RadLabel18.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerZip
        '
        Me.uxBuyerZip.Location = New System.Drawing.Point(306, 117)
        Me.uxBuyerZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerZip.Name = "uxBuyerZip"
        Me.uxBuyerZip.ReadOnly = True
        Me.uxBuyerZip.Size = New System.Drawing.Size(81, 20)
        Me.uxBuyerZip.TabIndex = 53
        '
        'RadLabel19
        '
        Me.RadLabel19.Location = New System.Drawing.Point(12, 118)
        Me.RadLabel19.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel19.Name = "RadLabel19"
        Me.RadLabel19.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel19.TabIndex = 48
        Me.RadLabel19.Text = "City:"
        Me.RadLabel19.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel20
        '
        Me.RadLabel20.Location = New System.Drawing.Point(280, 119)
        Me.RadLabel20.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel20.Name = "RadLabel20"
        Me.RadLabel20.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel20.TabIndex = 52
        Me.RadLabel20.Text = "Zip:"
        Me.RadLabel20.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerState
        '
        Me.uxBuyerState.Location = New System.Drawing.Point(184, 117)
        Me.uxBuyerState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerState.Name = "uxBuyerState"
        Me.uxBuyerState.ReadOnly = True
        Me.uxBuyerState.Size = New System.Drawing.Size(92, 20)
        Me.uxBuyerState.TabIndex = 51
        '
        'uxBuyerCity
        '
        Me.uxBuyerCity.Location = New System.Drawing.Point(42, 117)
        Me.uxBuyerCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerCity.Name = "uxBuyerCity"
        Me.uxBuyerCity.ReadOnly = True
        Me.uxBuyerCity.Size = New System.Drawing.Size(107, 20)
        Me.uxBuyerCity.TabIndex = 49
        '
        'RadLabel21
        '
        Me.RadLabel21.Location = New System.Drawing.Point(149, 118)
        Me.RadLabel21.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel21.Name = "RadLabel21"
        Me.RadLabel21.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel21.TabIndex = 50
        Me.RadLabel21.Text = "State:"
        Me.RadLabel21.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxBuyerLast
        '
        Me.uxBuyerLast.Location = New System.Drawing.Point(295, 60)
        Me.uxBuyerLast.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerLast.Name = "uxBuyerLast"
        Me.uxBuyerLast.ReadOnly = True
        Me.uxBuyerLast.Size = New System.Drawing.Size(92, 20)
        Me.uxBuyerLast.TabIndex = 43
        '
        'uxLastNameBLabel
        '
        Me.uxLastNameBLabel.Location = New System.Drawing.Point(267, 61)
        Me.uxLastNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastNameBLabel.Name = "uxLastNameBLabel"
        Me.uxLastNameBLabel.Size = New System.Drawing.Size(28, 18)
        Me.uxLastNameBLabel.TabIndex = 42
        Me.uxLastNameBLabel.Text = "Last:"
        '
        'uxBuyerMiddle
        '
        Me.uxBuyerMiddle.Location = New System.Drawing.Point(177, 60)
        Me.uxBuyerMiddle.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerMiddle.Name = "uxBuyerMiddle"
        Me.uxBuyerMiddle.ReadOnly = True
        Me.uxBuyerMiddle.Size = New System.Drawing.Size(90, 20)
        Me.uxBuyerMiddle.TabIndex = 41
        '
        'uxBuyers
        '
        Me.uxBuyers.Location = New System.Drawing.Point(5, 21)
        Me.uxBuyers.Name = "uxBuyers"
        Me.uxBuyers.Size = New System.Drawing.Size(382, 38)
        Me.uxBuyers.TabIndex = 37
        '
        'uxBuyerFirst
        '
        Me.uxBuyerFirst.Location = New System.Drawing.Point(42, 60)
        Me.uxBuyerFirst.Margin = New System.Windows.Forms.Padding(1)
        Me.uxBuyerFirst.Name = "uxBuyerFirst"
        Me.uxBuyerFirst.ReadOnly = True
        Me.uxBuyerFirst.Size = New System.Drawing.Size(90, 20)
        Me.uxBuyerFirst.TabIndex = 39
        '
        'uxFirstNameBLabel
        '
        Me.uxFirstNameBLabel.Location = New System.Drawing.Point(11, 60)
        Me.uxFirstNameBLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstNameBLabel.Name = "uxFirstNameBLabel"
        Me.uxFirstNameBLabel.Size = New System.Drawing.Size(29, 18)
        Me.uxFirstNameBLabel.TabIndex = 38
        Me.uxFirstNameBLabel.Text = "First:"
        '
        'RadGroupBox2
        '
        Me.RadGroupBox2.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me.RadGroupBox2.Controls.Add(Me.RadLabel10)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerSsn)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerFullName)
        Me.RadGroupBox2.Controls.Add(Me.uxFullNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel15)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerLast)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerEmail)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel6)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerPhone)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerStreet)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel11)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerZip)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel12)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel13)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerState)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerCity)
        Me.RadGroupBox2.Controls.Add(Me.RadLabel14)
        Me.RadGroupBox2.Controls.Add(Me.uxLastNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerMiddle)
        Me.RadGroupBox2.Controls.Add(Me.uxMiddleNameSLabel)
        Me.RadGroupBox2.Controls.Add(Me.uxSellers)
        Me.RadGroupBox2.Controls.Add(Me.uxSellerFirst)
        Me.RadGroupBox2.Controls.Add(Me.uxFirstNameSLabel)
        Me.RadGroupBox2.Font = New System.Drawing.Font("Segoe UI", 10.0!)
        Me.RadGroupBox2.HeaderText = "Seller Information"
        Me.RadGroupBox2.Location = New System.Drawing.Point(394, 156)
        Me.RadGroupBox2.Margin = New System.Windows.Forms.Padding(1)
        Me.RadGroupBox2.Name = "RadGroupBox2"
        Me.RadGroupBox2.Size = New System.Drawing.Size(391, 179)
        Me.RadGroupBox2.TabIndex = 60
        Me.RadGroupBox2.Text = "Seller Information"
        '
        'RadLabel10
        '
        Me.RadLabel10.Location = New System.Drawing.Point(15, 157)
        Me.RadLabel10.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel10.Name = "RadLabel10"
        Me.RadLabel10.Size = New System.Drawing.Size(29, 18)
        Me.RadLabel10.TabIndex = 82
        Me.RadLabel10.Text = "SSN:"
        Me.RadLabel10.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerSsn
        '
        Me.uxSellerSsn.Location = New System.Drawing.Point(44, 155)
        Me.uxSellerSsn.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerSsn.Name = "uxSellerSsn"
        Me.uxSellerSsn.ReadOnly = True
        Me.uxSellerSsn.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerSsn.TabIndex = 83
        '
        'uxSellerFullName
        '
        Me.uxSellerFullName.Location = New System.Drawing.Point(44, 79)
        Me.uxSellerFullName.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerFullName.Name = "uxSellerFullName"
        Me.uxSellerFullName.ReadOnly = True
        Me.uxSellerFullName.Size = New System.Drawing.Size(342, 20)
        Me.uxSellerFullName.TabIndex = 69
        '
        'uxFullNameSLabel
        '
        Me.uxFullNameSLabel.Location = New System.Drawing.Point(5, 80)
        Me.uxFullNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFullNameSLabel.Name = "uxFullNameSLabel"
        Me.uxFullNameSLabel.Size = New System.Drawing.Size(39, 18)
        Me.uxFullNameSLabel.TabIndex = 68
        Me.uxFullNameSLabel.Text = "Name:"
        Me.uxFullNameSLabel.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel15
        '
        Me.RadLabel15.Location = New System.Drawing.Point(151, 137)
        Me.RadLabel15.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel15.Name = "RadLabel15"
        Me.RadLabel15.Size = New System.Drawing.Size(35, 18)
        Me.RadLabel15.TabIndex = 80
        Me.RadLabel15.Text = "Email:"
        Me.RadLabel15.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerLast
        '
        Me.uxSellerLast.Location = New System.Drawing.Point(296, 60)
        Me.uxSellerLast.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerLast.Name = "uxSellerLast"
        Me.uxSellerLast.ReadOnly = True
        Me.uxSellerLast.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerLast.TabIndex = 67
        '
        'uxSellerEmail
        '
        Me.uxSellerEmail.Location = New System.Drawing.Point(188, 136)
        Me.uxSellerEmail.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerEmail.Name = "uxSellerEmail"
        Me.uxSellerEmail.ReadOnly = True
        Me.uxSellerEmail.Size = New System.Drawing.Size(198, 20)
        Me.uxSellerEmail.TabIndex = 81
        '
        'RadLabel6
        '
        Me.RadLabel6.Location = New System.Drawing.Point(2, 137)
        Me.RadLabel6.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel6.Name = "RadLabel6"
        Me.RadLabel6.Size = New System.Drawing.Size(40, 18)
        Me.RadLabel6.TabIndex = 78
        Me.RadLabel6.Text = "Phone:"
        Me.RadLabel6.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerPhone
        '
        Me.uxSellerPhone.Location = New System.Drawing.Point(44, 136)
        Me.uxSellerPhone.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerPhone.Name = "uxSellerPhone"
        Me.uxSellerPhone.ReadOnly = True
        Me.uxSellerPhone.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerPhone.TabIndex = 79
        '
        'uxSellerStreet
        '
        Me.uxSellerStreet.Location = New System.Drawing.Point(44, 98)
        Me.uxSellerStreet.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerStreet.Name = "uxSellerStreet"
        Me.uxSellerStreet.ReadOnly = True
        Me.uxSellerStreet.Size = New System.Drawing.Size(342, 20)
        Me.uxSellerStreet.TabIndex = 71
        '
        'RadLabel11
        '
        Me.RadLabel11.Location = New System.Drawing.Point(5, 99)
        Me.RadLabel11.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel11.Name = "RadLabel11"
        Me.RadLabel11.Size = New System.Drawing.Size(38, 18)
        Me.RadLabel11.TabIndex = 70
        Me.RadLabel11.Text = "Street:"
        Me.RadLabel11.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerZip
        '
        Me.uxSellerZip.Location = New System.Drawing.Point(308, 117)
        Me.uxSellerZip.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerZip.Name = "uxSellerZip"
        Me.uxSellerZip.ReadOnly = True
        Me.uxSellerZip.Size = New System.Drawing.Size(78, 20)
        Me.uxSellerZip.TabIndex = 77
        '
        'RadLabel12
        '
        Me.RadLabel12.Location = New System.Drawing.Point(14, 118)
        Me.RadLabel12.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel12.Name = "RadLabel12"
        Me.RadLabel12.Size = New System.Drawing.Size(28, 18)
        Me.RadLabel12.TabIndex = 72
        Me.RadLabel12.Text = "City:"
        Me.RadLabel12.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'RadLabel13
        '
        Me.RadLabel13.Location = New System.Drawing.Point(282, 119)
        Me.RadLabel13.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel13.Name = "RadLabel13"
        Me.RadLabel13.Size = New System.Drawing.Size(24, 18)
        Me.RadLabel13.TabIndex = 76
        Me.RadLabel13.Text = "Zip:"
        Me.RadLabel13.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxSellerState
        '
        Me.uxSellerState.Location = New System.Drawing.Point(188, 117)
        Me.uxSellerState.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerState.Name = "uxSellerState"
        Me.uxSellerState.ReadOnly = True
        Me.uxSellerState.Size = New System.Drawing.Size(92, 20)
        Me.uxSellerState.TabIndex = 75
        '
        'uxSellerCity
        '
        Me.uxSellerCity.Location = New System.Drawing.Point(44, 117)
        Me.uxSellerCity.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerCity.Name = "uxSellerCity"
        Me.uxSellerCity.ReadOnly = True
        Me.uxSellerCity.Size = New System.Drawing.Size(107, 20)
        Me.uxSellerCity.TabIndex = 73
        '
        'RadLabel14
        '
        Me.RadLabel14.Location = New System.Drawing.Point(152, 118)
        Me.RadLabel14.Margin = New System.Windows.Forms.Padding(1)
        Me.RadLabel14.Name = "RadLabel14"
        Me.RadLabel14.Size = New System.Drawing.Size(34, 18)
        Me.RadLabel14.TabIndex = 74
        Me.RadLabel14.Text = "State:"
        Me.RadLabel14.TextAlignment = System.Drawing.ContentAlignment.TopLeft
        '
        'uxLastNameSLabel
        '
        Me.uxLastNameSLabel.Location = New System.Drawing.Point(267, 61)
        Me.uxLastNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxLastNameSLabel.Name = "uxLastNameSLabel"
        Me.uxLastNameSLabel.Size = New System.Drawing.Size(28, 18)
        Me.uxLastNameSLabel.TabIndex = 66
        Me.uxLastNameSLabel.Text = "Last:"
        '
        'uxSellerMiddle
        '
        Me.uxSellerMiddle.Location = New System.Drawing.Point(179, 60)
        Me.uxSellerMiddle.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerMiddle.Name = "uxSellerMiddle"
        Me.uxSellerMiddle.ReadOnly = True
        Me.uxSellerMiddle.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerMiddle.TabIndex = 65
        '
        'uxMiddleNameSLabel
        '
        Me.uxMiddleNameSLabel.Location = New System.Drawing.Point(134, 62)
        Me.uxMiddleNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxMiddleNameSLabel.Name = "uxMiddleNameSLabel"
        Me.uxMiddleNameSLabel.Size = New System.Drawing.Size(44, 18)
        Me.uxMiddleNameSLabel.TabIndex = 64
        Me.uxMiddleNameSLabel.Text = "Middle:"
        '
        'uxSellers
        '
        Me.uxSellers.Location = New System.Drawing.Point(5, 21)
        Me.uxSellers.Name = "uxSellers"
        Me.uxSellers.Size = New System.Drawing.Size(381, 38)
        Me.uxSellers.TabIndex = 61
        '
        'uxSellerFirst
        '
        Me.uxSellerFirst.Location = New System.Drawing.Point(44, 60)
        Me.uxSellerFirst.Margin = New System.Windows.Forms.Padding(1)
        Me.uxSellerFirst.Name = "uxSellerFirst"
        Me.uxSellerFirst.ReadOnly = True
        Me.uxSellerFirst.Size = New System.Drawing.Size(90, 20)
        Me.uxSellerFirst.TabIndex = 63
        '
        'uxFirstNameSLabel
        '
        Me.uxFirstNameSLabel.Location = New System.Drawing.Point(13, 63)
        Me.uxFirstNameSLabel.Margin = New System.Windows.Forms.Padding(1)
        Me.uxFirstNameSLabel.Name = "uxFirstNameSLabel"
        Me.uxFirstNameSLabel.Size = New System.Drawing.Size(29, 18)
        Me.uxFirstNameSLabel.TabIndex = 62
        Me.uxFirstNameSLabel.Text = "First:"
        '
        'uxViewFees
        '
        Me.uxViewFees.AssociatedControl = Me.popupFees
        Me.uxViewFees.BackColor = System.Drawing.Color.ForestGreen
        Me.uxViewFees.Font = New System.Drawing.Font("Segoe UI", 10.25!, System.Drawing.FontStyle.Bold)
        Me.uxViewFees.ForeColor = System.Drawing.Color.White
        Me.uxViewFees.Location = New System.Drawing.Point(7, 571)
        Me.uxViewFees.Name = "uxViewFees"
        Me.uxViewFees.ShowTextBox = False
        Me.uxViewFees.Size = New System.Drawing.Size(125, 24)
        Me.uxViewFees.TabIndex = 99
        Me.uxViewFees.Text = "View Fees"
        CType(Me.uxViewFees.GetChildAt(0).GetChildAt(1), Telerik.WinControls.Primitives.FillPrimitive).BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(80, Byte), Integer))
        '
        'popupFees
        '
        Me.popupFees.Location = New System.Drawing.Point(0, 110)
        Me.popupFees.Name = "popupFees"
        '
        'popupFees.PanelContainer
        '
        Me.popupFees.PanelContainer.Controls.Add(Me.uxFeesGrid)
        Me.popupFees.PanelContainer.Size = New System.Drawing.Size(669, 378)
        Me.popupFees.Size = New System.Drawing.Size(671, 380)
        Me.popupFees.TabIndex = 30
        '
        'uxFeesGrid
        '
        Me.uxFeesGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.uxFeesGrid.Location = New System.Drawing.Point(0, 0)
        '
        'uxFeesGrid
        '
        Me.uxFeesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxFeesGrid.MasterTemplate.AllowDeleteRow = False
        Me.uxFeesGrid.MasterTemplate.AllowEditRow = False
        Me.uxFeesGrid.MasterTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        GridViewTextBoxColumn3.FieldName = "Name"
        GridViewTextBoxColumn3.HeaderText = "Fee Name"
        GridViewTextBoxColumn3.Name = "Name"
        GridViewTextBoxColumn3.Width = 28
        GridViewTextBoxColumn4.FieldName = "Description"
        GridViewTextBoxColumn4.HeaderText = "Description"
        GridViewTextBoxColumn4.Name = "Description"
        GridViewTextBoxColumn4.Width = 307
        GridViewDecimalColumn1.FieldName = "BuyerAmount"
        GridViewDecimalColumn1.FormatString = "{0:C}"
        GridViewDecimalColumn1.HeaderText = "Buyer Amount "
        GridViewDecimalColumn1.Name = "BuyerAmount"
        GridViewDecimalColumn1.Width = 79
        GridViewDecimalColumn2.FieldName = "BuyerPercent"
        GridViewDecimalColumn2.HeaderText = "Buyer Percent"
        GridViewDecimalColumn2.Name = "BuyerPercent"
        GridViewDecimalColumn2.Width = 80
        GridViewDecimalColumn3.FieldName = "SellerAmount"
        GridViewDecimalColumn3.FormatString = "{0:C}"
        GridViewDecimalColumn3.HeaderText = "Seller Amount"
        GridViewDecimalColumn3.Name = "SellerAmount"
        GridViewDecimalColumn3.Width = 78
        GridViewDecimalColumn4.FieldName = "SellerPercent"
        GridViewDecimalColumn4.HeaderText = "Seller Percent"
        GridViewDecimalColumn4.Name = "SellerPercent"
        GridViewDecimalColumn4.Width = 81
        Me.uxFeesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {GridViewTextBoxColumn3, GridViewTextBoxColumn4, GridViewDecimalColumn1, GridViewDecimalColumn2, GridViewDecimalColumn3, GridViewDecimalColumn4})
        Me.uxFeesGrid.MasterTemplate.ViewDefinition = TableViewDefinition3
        Me.uxFeesGrid.Name = "uxFeesGrid"
        Me.uxFeesGrid.ShowGroupPanel = False
        Me.uxFeesGrid.Size = New System.Drawing.Size(669, 378)
        Me.uxFeesGrid.TabIndex = 0
        '
        'OrderExpress
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(786, 598)
        Me.Controls.Add(Me.RadGroupBox1)
        Me.Controls.Add(Me.popupFees)
        Me.Controls.Add(Me.uxViewFees)
        Me.Controls.Add(Me.RadGroupBox6)
        Me.Controls.Add(Me.RadGroupBox7)
        Me.Controls.Add(Me.RadGroupBox9)
        Me.Controls.Add(Me.RadGroupBox5)
        Me.Controls.Add(Me.RadGroupBox8)
        Me.Controls.Add(Me.RadGroupBox4)
        Me.Controls.Add(Me.RadGroupBox3)
        Me.Controls.Add(Me.RadGroupBox2)
        Me.Controls.Add(Me._textControl)
        Me.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "OrderExpress"
        Me.RootElement.ApplyShapeToControl = True
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Order Express"
        CType(Me.RadGroupBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox6.ResumeLayout(False)
        CType(Me.uxRequiredItems.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRequiredItems, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox7, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox7.ResumeLayout(False)
        CType(Me.uxNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox9.ResumeLayout(False)
        CType(Me.uxDocumentGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxDocumentGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox5.ResumeLayout(False)
        Me.RadGroupBox5.PerformLayout()
        CType(Me.uxLenderContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingAgent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellingBroker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxListingBroker, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLenderName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox1.ResumeLayout(False)
        Me.RadGroupBox1.PerformLayout()
        CType(Me.lblMultipleProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxParcelID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxShortLegal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxPropertyCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox8, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox8.ResumeLayout(False)
        CType(Me.uxOrderedBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox4.ResumeLayout(False)
        Me.RadGroupBox4.PerformLayout()
        CType(Me.lblExistingProperty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearcherLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxReject, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSearcherDropDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSalesPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAcceptOrder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxAgentFileNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLoanAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxNextFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxRefinance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxOrderType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxClosingDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFileNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxHighPriorityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox3.ResumeLayout(False)
        Me.RadGroupBox3.PerformLayout()
        CType(Me.RadLabel9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerSsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMiddleNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFullNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxBuyerFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameBLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadGroupBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.RadGroupBox2.ResumeLayout(False)
        Me.RadGroupBox2.PerformLayout()
        CType(Me.RadLabel10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerSsn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerFullName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFullNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerLast, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerStreet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerZip, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerState, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RadLabel14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxLastNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerMiddle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxMiddleNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxSellerFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFirstNameSLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxViewFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupFees.PanelContainer.ResumeLayout(False)
        CType(Me.popupFees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.popupFees.ResumeLayout(False)
        CType(Me.uxFeesGrid.MasterTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.uxFeesGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
