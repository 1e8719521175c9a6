<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Informant
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSettlementAgent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxClosingDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLocation As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingBroker As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellingAgent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingAgent As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellingBroker As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSalesPrice As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLender As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanAmount As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLoanNumber As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCustomer As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel25 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestor As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel28 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel31 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellingAgentPhone As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellingAgentEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingAgentPhone As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingAgentEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestorEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInvestorPhone As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCustomerEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCustomerPhone As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAllowFileAccessBuyers As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessSellers As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessInvestor As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessLender As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessCustomer As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorCustomer As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessListingBroker As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorListingBroker As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAllowFileAccessSellingBroker As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorSellingBroker As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorInvestor As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorLender As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSponsorAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAllowAccess As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxListingAgentStatus As System.Windows.Forms.PictureBox
    Friend WithEvents uxSellingAgentStatus As System.Windows.Forms.PictureBox
    Friend WithEvents uxLenderStatus As System.Windows.Forms.PictureBox
    Friend WithEvents uxCustomerStatus As System.Windows.Forms.PictureBox
    Friend WithEvents uxInvestorStatus As System.Windows.Forms.PictureBox
    Friend WithEvents ux1 As Telerik.WinControls.UI.RadPageView
    Friend WithEvents RadPageViewPage1 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage2 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents RadPageViewPage3 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxTrackingItemsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxOrderedItemsGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPlayersSelected As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxRemoveSingle As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRemoveAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddSingle As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxPlayersAvailable As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxSponsorBuyers As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSponsorSellers As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDenyAccess As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAllowBuyersSellers As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents RadPageViewPage4 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxFileNotesGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxSetPermission As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSellersList As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents uxBuyersList As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSpecialNotes As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadPageViewPage5 As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxFileNotesPlayersGrid As Telerik.WinControls.UI.RadGridView
    Friend WithEvents BtnSubmitFileNotesFromPlayers As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBuyersList2 As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellersList2 As Telerik.WinControls.UI.RadCheckedListBox
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRealtorName As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLenderName As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCBSelectRealtor As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxCBSelectLender As Telerik.WinControls.UI.RadCheckBox

    'Every control declared for the form is made here and placed on the page its handlers work with.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel1"}
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel2"}
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel3"}
        Me.uxSettlementAgent = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSettlementAgent"}
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel4"}
        Me.uxClosingDate = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxClosingDate"}
        Me.uxLocation = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxLocation"}
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel5"}
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel6"}
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel7"}
        Me.uxListingBroker = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxListingBroker"}
        Me.uxSellingAgent = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSellingAgent"}
        Me.uxListingAgent = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxListingAgent"}
        Me.uxSellingBroker = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSellingBroker"}
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel10"}
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel11"}
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel12"}
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel13"}
        Me.RadLabel14 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel14"}
        Me.RadLabel15 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel15"}
        Me.RadLabel16 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel16"}
        Me.RadLabel17 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel17"}
        Me.RadLabel18 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel18"}
        Me.uxSalesPrice = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSalesPrice"}
        Me.uxLender = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxLender"}
        Me.uxLoanAmount = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxLoanAmount"}
        Me.uxLoanNumber = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxLoanNumber"}
        Me.RadLabel23 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel23"}
        Me.uxCustomer = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCustomer"}
        Me.RadLabel25 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel25"}
        Me.RadLabel26 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel26"}
        Me.uxInvestor = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxInvestor"}
        Me.RadLabel28 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel28"}
        Me.RadLabel29 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel29"}
        Me.RadLabel30 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel30"}
        Me.RadLabel31 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel31"}
        Me.RadLabel32 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel32"}
        Me.uxSellingAgentPhone = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSellingAgentPhone"}
        Me.uxSellingAgentEmail = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxSellingAgentEmail"}
        Me.uxListingAgentPhone = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxListingAgentPhone"}
        Me.uxListingAgentEmail = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxListingAgentEmail"}
        Me.uxInvestorEmail = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxInvestorEmail"}
        Me.uxInvestorPhone = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxInvestorPhone"}
        Me.uxCustomerEmail = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCustomerEmail"}
        Me.uxCustomerPhone = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCustomerPhone"}
        Me.uxAllowFileAccessBuyers = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessBuyers"}
        Me.uxAllowFileAccessSellers = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessSellers"}
        Me.uxAllowFileAccessInvestor = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessInvestor"}
        Me.uxAllowFileAccessLender = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessLender"}
        Me.uxAllowFileAccessCustomer = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessCustomer"}
        Me.uxSponsorCustomer = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxSponsorCustomer"}
        Me.uxAllowFileAccessListingBroker = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessListingBroker"}
        Me.uxSponsorListingBroker = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxSponsorListingBroker"}
        Me.uxAllowFileAccessSellingBroker = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAllowFileAccessSellingBroker"}
        Me.uxSponsorSellingBroker = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxSponsorSellingBroker"}
        Me.uxSponsorInvestor = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxSponsorInvestor"}
        Me.uxSponsorLender = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxSponsorLender"}
        Me.uxSponsorAll = New Telerik.WinControls.UI.RadButton() With {.Name = "uxSponsorAll"}
        Me.uxAllowAccess = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAllowAccess"}
        Me.uxListingAgentStatus = New System.Windows.Forms.PictureBox() With {.Name = "uxListingAgentStatus"}
        Me.uxSellingAgentStatus = New System.Windows.Forms.PictureBox() With {.Name = "uxSellingAgentStatus"}
        Me.uxLenderStatus = New System.Windows.Forms.PictureBox() With {.Name = "uxLenderStatus"}
        Me.uxCustomerStatus = New System.Windows.Forms.PictureBox() With {.Name = "uxCustomerStatus"}
        Me.uxInvestorStatus = New System.Windows.Forms.PictureBox() With {.Name = "uxInvestorStatus"}
        Me.ux1 = New Telerik.WinControls.UI.RadPageView() With {.Name = "ux1"}
        Me.RadPageViewPage1 = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "RadPageViewPage1"}
        Me.RadPageViewPage2 = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "RadPageViewPage2"}
        Me.RadPageViewPage3 = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "RadPageViewPage3"}
        Me.uxTrackingItemsGrid = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxTrackingItemsGrid"}
        Me.uxOrderedItemsGrid = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxOrderedItemsGrid"}
        Me.RadGroupBox2 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox2"}
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox1"}
        Me.RadGroupBox3 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox3"}
        Me.uxPlayersSelected = New Telerik.WinControls.UI.RadListControl() With {.Name = "uxPlayersSelected"}
        Me.uxRemoveSingle = New Telerik.WinControls.UI.RadButton() With {.Name = "uxRemoveSingle"}
        Me.uxRemoveAll = New Telerik.WinControls.UI.RadButton() With {.Name = "uxRemoveAll"}
        Me.uxAddAll = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAddAll"}
        Me.uxAddSingle = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAddSingle"}
        Me.uxPlayersAvailable = New Telerik.WinControls.UI.RadListControl() With {.Name = "uxPlayersAvailable"}
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxAttachDocumentsGridView"}
        Me.uxSponsorBuyers = New Telerik.WinControls.UI.RadButton() With {.Name = "uxSponsorBuyers"}
        Me.uxSponsorSellers = New Telerik.WinControls.UI.RadButton() With {.Name = "uxSponsorSellers"}
        Me.uxDenyAccess = New Telerik.WinControls.UI.RadButton() With {.Name = "uxDenyAccess"}
        Me.uxAllowBuyersSellers = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAllowBuyersSellers"}
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton() With {.Name = "uxUploadDocumentsButton"}
        Me.RadPageViewPage4 = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "RadPageViewPage4"}
        Me.uxFileNotesGrid = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxFileNotesGrid"}
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip() With {.Name = "RadStatusStrip1"}
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUserLabel"}
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUser"}
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator() With {.Name = "CommandBarSeparator1"}
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloudLabel"}
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloud"}
        Me.uxSetPermission = New Telerik.WinControls.UI.RadButton() With {.Name = "uxSetPermission"}
        Me.uxSellersList = New Telerik.WinControls.UI.RadCheckedListBox() With {.Name = "uxSellersList"}
        Me.uxBuyersList = New Telerik.WinControls.UI.RadCheckedListBox() With {.Name = "uxBuyersList"}
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel8"}
        Me.uxSpecialNotes = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxSpecialNotes"}
        Me.RadPageViewPage5 = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "RadPageViewPage5"}
        Me.uxFileNotesPlayersGrid = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxFileNotesPlayersGrid"}
        Me.BtnSubmitFileNotesFromPlayers = New Telerik.WinControls.UI.RadButton() With {.Name = "BtnSubmitFileNotesFromPlayers"}
        Me.uxBuyersList2 = New Telerik.WinControls.UI.RadCheckedListBox() With {.Name = "uxBuyersList2"}
        Me.RadLabel19 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel19"}
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel9"}
        Me.uxSellersList2 = New Telerik.WinControls.UI.RadCheckedListBox() With {.Name = "uxSellersList2"}
        Me.RadLabel20 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel20"}
        Me.uxRealtorName = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxRealtorName"}
        Me.uxLenderName = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxLenderName"}
        Me.uxCBSelectRealtor = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxCBSelectRealtor"}
        Me.uxCBSelectLender = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxCBSelectLender"}
        Me._textControl = New TXTextControl.TextControl() With {.Name = "_textControl"}
        Me.uxPlayersFileNotes = New TXTextControl.TextControl() With {.Name = "uxPlayersFileNotes"}
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog() With {.Multiselect = True}
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components) With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New System.Drawing.Size(16, 16)}
        Me.SuspendLayout()

        'Status strip
        Me.uxUserLabel.Text = "User:"
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud})
        Me.RadStatusStrip1.Dock = DockStyle.Bottom

        'Pages
        Me.ux1.Dock = DockStyle.Fill
        Me.RadPageViewPage1.Text = "File Info"
        Me.RadPageViewPage2.Text = "Documents"
        Me.RadPageViewPage3.Text = "Tracking / Orders"
        Me.RadPageViewPage4.Text = "File Notes"
        Me.RadPageViewPage5.Text = "Players"
        Me.ux1.Controls.AddRange(New Control() {Me.RadPageViewPage1, Me.RadPageViewPage2, Me.RadPageViewPage3, Me.RadPageViewPage4, Me.RadPageViewPage5})

        'File Info: one row per party (caption, name, contact, phone, email, status, sponsor, file access)
        Dim p1 As Control = Me.RadPageViewPage1
        Place(p1, Me.RadLabel1, 10, 10, 120, 20, "Settlement Agent:")
        Place(p1, Me.uxSettlementAgent, 135, 10, 330, 20)
        Place(p1, Me.RadLabel2, 480, 10, 90, 20, "Closing Date:")
        Place(p1, Me.uxClosingDate, 575, 10, 150, 20)
        Place(p1, Me.RadLabel3, 10, 32, 120, 20, "Location:")
        Place(p1, Me.uxLocation, 135, 32, 590, 20)
        Place(p1, Me.RadLabel5, 10, 54, 120, 20, "Sales Price:")
        Place(p1, Me.uxSalesPrice, 135, 54, 120, 20)
        Place(p1, Me.RadLabel6, 265, 54, 90, 20, "Loan Amount:")
        Place(p1, Me.uxLoanAmount, 360, 54, 120, 20)
        Place(p1, Me.RadLabel7, 490, 54, 90, 20, "Loan Number:")
        Place(p1, Me.uxLoanNumber, 585, 54, 140, 20)
        Place(p1, Me.RadLabel14, 135, 84, 200, 20, "Name")
        Place(p1, Me.RadLabel15, 340, 84, 130, 20, "Phone")
        Place(p1, Me.RadLabel16, 475, 84, 200, 20, "Email")
        Place(p1, Me.RadLabel17, 705, 84, 70, 20, "Sponsor")
        Place(p1, Me.RadLabel18, 780, 84, 90, 20, "File Access")
        PartyRow(p1, 106, Me.RadLabel4, "Lender:", Me.uxLender, Nothing, Nothing, Me.uxLenderStatus, Me.uxSponsorLender, Me.uxAllowFileAccessLender)
        PartyRow(p1, 128, Me.RadLabel23, "Customer:", Me.uxCustomer, Me.uxCustomerPhone, Me.uxCustomerEmail, Me.uxCustomerStatus, Me.uxSponsorCustomer, Me.uxAllowFileAccessCustomer)
        PartyRow(p1, 150, Me.RadLabel10, "Listing Broker:", Me.uxListingBroker, Nothing, Nothing, Nothing, Nothing, Nothing)
        PartyRow(p1, 172, Me.RadLabel11, "Listing Agent:", Me.uxListingAgent, Me.uxListingAgentPhone, Me.uxListingAgentEmail, Me.uxListingAgentStatus, Me.uxSponsorListingBroker, Me.uxAllowFileAccessListingBroker)
        PartyRow(p1, 194, Me.RadLabel12, "Selling Broker:", Me.uxSellingBroker, Nothing, Nothing, Nothing, Nothing, Nothing)
        PartyRow(p1, 216, Me.RadLabel13, "Selling Agent:", Me.uxSellingAgent, Me.uxSellingAgentPhone, Me.uxSellingAgentEmail, Me.uxSellingAgentStatus, Me.uxSponsorSellingBroker, Me.uxAllowFileAccessSellingBroker)
        PartyRow(p1, 238, Me.RadLabel25, "Investor:", Me.uxInvestor, Me.uxInvestorPhone, Me.uxInvestorEmail, Me.uxInvestorStatus, Me.uxSponsorInvestor, Me.uxAllowFileAccessInvestor)
        Place(p1, Me.RadGroupBox1, 10, 270, 420, 220, "Buyers")
        Place(Me.RadGroupBox1, Me.uxBuyersList, 10, 22, 400, 150)
        Place(Me.RadGroupBox1, Me.uxSponsorBuyers, 10, 180, 120, 26, "Sponsor Buyers")
        Place(Me.RadGroupBox1, Me.uxAllowFileAccessBuyers, 140, 182, 150, 22, "File Access")
        Place(p1, Me.RadGroupBox2, 440, 270, 420, 220, "Sellers")
        Place(Me.RadGroupBox2, Me.uxSellersList, 10, 22, 400, 150)
        Place(Me.RadGroupBox2, Me.uxSponsorSellers, 10, 180, 120, 26, "Sponsor Sellers")
        Place(Me.RadGroupBox2, Me.uxAllowFileAccessSellers, 140, 182, 150, 22, "File Access")
        Place(p1, Me.uxSponsorAll, 10, 500, 130, 26, "Sponsor All")
        Place(p1, Me.uxAllowAccess, 150, 500, 130, 26, "Allow Access")
        Place(p1, Me.uxAllowBuyersSellers, 290, 500, 170, 26, "Allow Buyers/Sellers")
        Place(p1, Me.uxDenyAccess, 470, 500, 130, 26, "Deny Access")

        'Documents: the saved documents, and who may view the selected ones
        Dim p2 As Control = Me.RadPageViewPage2
        Place(p2, Me.uxAttachDocumentsGridView, 10, 10, 420, 440)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.MultiSelect = True
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocName", .Name = "DocName", .HeaderText = "Document Name", .ReadOnly = True, .Width = 300},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocumentId", .Name = "DocumentId", .HeaderText = "Document ID", .ReadOnly = True, .IsVisible = False}})
        Place(p2, Me.uxUploadDocumentsButton, 10, 460, 150, 26, "Upload Documents")
        Place(p2, Me.RadGroupBox3, 440, 10, 420, 300, "Viewers")
        Place(Me.RadGroupBox3, Me.uxPlayersAvailable, 10, 22, 170, 260)
        Place(Me.RadGroupBox3, Me.uxAddSingle, 190, 60, 40, 26, ">")
        Place(Me.RadGroupBox3, Me.uxAddAll, 190, 95, 40, 26, ">>")
        Place(Me.RadGroupBox3, Me.uxRemoveSingle, 190, 150, 40, 26, "<")
        Place(Me.RadGroupBox3, Me.uxRemoveAll, 190, 185, 40, 26, "<<")
        Place(Me.RadGroupBox3, Me.uxPlayersSelected, 240, 22, 170, 260)
        Place(p2, Me.RadLabel8, 440, 320, 120, 20, "Special Notes:")
        Place(p2, Me.uxSpecialNotes, 440, 342, 420, 100)
        Me.uxSpecialNotes.Multiline = True
        Place(p2, Me.uxSetPermission, 440, 450, 150, 26, "Set Permission")

        'Tracking / Orders
        Dim p3 As Control = Me.RadPageViewPage3
        Place(p3, Me.uxTrackingItemsGrid, 10, 10, 850, 230)
        Me.uxTrackingItemsGrid.AutoGenerateColumns = False
        Me.uxTrackingItemsGrid.ReadOnly = True
        Me.uxTrackingItemsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "TrackName", .Name = "TrackName", .HeaderText = "Tracking Item"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Started", .Name = "Started", .HeaderText = "Started"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Completed", .Name = "Completed", .HeaderText = "Completed"}})
        Place(p3, Me.uxOrderedItemsGrid, 10, 250, 850, 240)
        Me.uxOrderedItemsGrid.AutoGenerateColumns = False
        Me.uxOrderedItemsGrid.ReadOnly = True
        Me.uxOrderedItemsGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "TYPE", .Name = "TYPE", .HeaderText = "Ordered Item"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "NAMEADDRX", .Name = "NAMEADDRX", .HeaderText = "Ordered From"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "ORDERDATE", .Name = "ORDERDATE", .HeaderText = "Ordered"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "CRITDATE", .Name = "CRITDATE", .HeaderText = "Due"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "RECVDDATE", .Name = "RECVDDATE", .HeaderText = "Received"}})

        'File Notes: column 0 marks a note as shared; the note's text shows below
        Dim p4 As Control = Me.RadPageViewPage4
        Place(p4, Me.uxFileNotesGrid, 10, 10, 850, 230)
        Me.uxFileNotesGrid.AutoGenerateColumns = False
        Me.uxFileNotesGrid.MasterTemplate.AllowAddNewRow = False
        Me.uxFileNotesGrid.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewCheckBoxColumn() With {.Name = "Share", .HeaderText = "Share", .Width = 50},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "NOTEDESC", .Name = "NoteDesc", .HeaderText = "Note", .ReadOnly = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CreatedDate", .HeaderText = "Created", .ReadOnly = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.Name = "CreatedBy", .HeaderText = "Created By", .ReadOnly = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "KEY", .Name = "Key", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "TEXT", .Name = "Text", .IsVisible = False}})
        Place(p4, Me._textControl, 10, 250, 850, 240)

        'Players: their notes to the settlement agent, and a reply to the parties picked
        Dim p5 As Control = Me.RadPageViewPage5
        Place(p5, Me.uxFileNotesPlayersGrid, 10, 10, 560, 230)
        Me.uxFileNotesPlayersGrid.ReadOnly = True
        Place(p5, Me.uxPlayersFileNotes, 10, 250, 560, 200)
        Place(p5, Me.RadLabel19, 580, 10, 100, 20, "Buyers:")
        Place(p5, Me.uxBuyersList2, 580, 32, 280, 110)
        Place(p5, Me.RadLabel9, 580, 150, 100, 20, "Sellers:")
        Place(p5, Me.uxSellersList2, 580, 172, 280, 110)
        Place(p5, Me.RadLabel20, 580, 290, 100, 20, "Others:")
        Place(p5, Me.uxCBSelectRealtor, 580, 312, 20, 20)
        Place(p5, Me.uxRealtorName, 605, 312, 255, 20)
        Place(p5, Me.uxCBSelectLender, 580, 336, 20, 20)
        Place(p5, Me.uxLenderName, 605, 336, 255, 20)
        Me.uxCBSelectRealtor.Enabled = False
        Me.uxCBSelectLender.Enabled = False
        Place(p5, Me.BtnSubmitFileNotesFromPlayers, 10, 460, 150, 26, "Send")

        'Informant
        Me.ClientSize = New System.Drawing.Size(880, 600)
        Me.Controls.Add(Me.ux1)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "Informant"
        Me.Text = "Informant"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Sub Place(parent As Control, c As Control, x As Integer, y As Integer, w As Integer, h As Integer, Optional text As String = Nothing)
        c.SetBounds(x, y, w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
    End Sub

    Private Shared Sub PartyRow(parent As Control, y As Integer, caption As Control, captionText As String, name As Control, phone As Control, email As Control,
                                status As Control, sponsor As Control, access As Control)
        Place(parent, caption, 10, y, 120, 20, captionText)
        Place(parent, name, 135, y, 200, 20)
        If phone IsNot Nothing Then Place(parent, phone, 340, y, 130, 20)
        If email IsNot Nothing Then Place(parent, email, 475, y, 200, 20)
        If status IsNot Nothing Then Place(parent, status, 680, y, 20, 20)
        If sponsor IsNot Nothing Then Place(parent, sponsor, 705, y, 70, 20)
        If access IsNot Nothing Then Place(parent, access, 780, y, 90, 20)
    End Sub

    Public args As String()
    Private _entCcMaster As ccLink.CCMASTER = Nothing
    Private _entBsInfo As List(Of ccLink.BSINFO) = Nothing
    Private _entTrackAct As List(Of ccLink.TRACKACT) = Nothing
    Private _entCritItem As List(Of ccLink.CRITITEM) = Nothing
    Private _entFileNotes As List(Of ccLink.FILENOTE) = Nothing
    Private _entTrackMstr As List(Of ccLink.TRACKMSTR) = Nothing
    Private _tracking As New List(Of TrackingInfo)
    Private _notes_PlayerAndSettlementAgent As List(Of tblNoteBetweenPlayerAndSettlementAgent) = Nothing
    Private _buyers As New List(Of BuyerSellerInfo)
    Private _sellers As New List(Of BuyerSellerInfo)
    Private _docs As New List(Of AttachDocuments)
    Private _errorMsgLender As String = String.Empty
    Private _errorMsgCustomer As String = String.Empty
    Private _errorMsgInvestor As String = String.Empty
    Private _errorMsgListingBroker As String = String.Empty
    Private _errorMsgSellingBroker As String = String.Empty
    Private _loading As Boolean = True
    Private _clientFeatures As ClientFeaturesAndUpdatesOnLaunch = Nothing
    Private _timeTracker As Boolean = False
    Private _UserChanged As Boolean = False
    Public ccMasterId As Long = 0L
    Public clientId As Integer = 0
    Public creds As Models.Credentials.LinkCredentials = Nothing
    Private _lenderEmail As String = String.Empty
    Private _customerEmail As String = String.Empty
    Private WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker
End Class
