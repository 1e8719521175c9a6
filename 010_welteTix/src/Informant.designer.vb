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
