<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalsaLorTitleSearch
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

    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideos As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents rgCopyType As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCopyType3Description As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCopyType2Description As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCopyType1Description As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCopyType3 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCopyType2 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCopyType1 As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents rgMunicipalSearchType As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxMunicipalSearchTypesSelected As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxRemoveSingle As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxRemoveAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAddSingle As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxMunicipalSearchTypesAvailable As Telerik.WinControls.UI.RadListControl
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAcceptDisclaimer As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents uxSearchTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderwriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxDisclosure As Telerik.WinControls.UI.RadLabel
    Friend WithEvents ImageList2 As ImageList
    Friend WithEvents uxLevelImage As PictureBox
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents rbOrdersWaitingbar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents uxTitleSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxProducts As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOffice As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadScrollablePanel1 As Telerik.WinControls.UI.RadScrollablePanel
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOrderInfo As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxRequestTitleSearch As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents DonutShape1 As Telerik.WinControls.Tests.DonutShape
    Friend WithEvents uxBusinessSegment As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxPropertyTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTransactionTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxInitializeWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement2 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFirm As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblLevel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxViewC2GoDetails As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlC2Go As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents pnlTitle As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxTitleSearch As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxBackTitle As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxTabs As Telerik.WinControls.UI.RadPageView
    Friend WithEvents uxTabTItle As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxTabBackTitle As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents txtAPN As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents uxBTLogo As PictureBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBTFirm As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBTUnderwriter As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxBTOffice As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents Label21 As Label
    Friend WithEvents txtPolicyTo As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents txtPolicyFrom As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtPolicyNum As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents txtFileNum As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label15 As Label
    Friend WithEvents txtLegal As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label16 As Label
    Friend WithEvents txtPage As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label17 As Label
    Friend WithEvents txtBook As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label18 As Label
    Friend WithEvents txtDistrict As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents txtSection As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtBlock As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txtUnit As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txtZipCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtCondo As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents txtCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label7 As Label
    Friend WithEvents txtStreetName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtStreetNum As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents uxSubmitBackTItle As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBTInitializingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxCounty As Telerik.WinControls.UI.RadDropDownList

    'Every control declared for the form is made here and placed where its handlers work with it.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CommandBarSeparator1 = New Telerik.WinControls.UI.CommandBarSeparator() With {.Name = "CommandBarSeparator1"}
        Me.RadStatusStrip1 = New Telerik.WinControls.UI.RadStatusStrip() With {.Name = "RadStatusStrip1"}
        Me.uxUserLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUserLabel"}
        Me.uxUser = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxUser"}
        Me.uxDocsInCloudLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloudLabel"}
        Me.uxDocsInCloud = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxDocsInCloud"}
        Me.uxPartnerLoginSep = New Telerik.WinControls.UI.CommandBarSeparator() With {.Name = "uxPartnerLoginSep"}
        Me.uxPartnerLoginLabel = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxPartnerLoginLabel"}
        Me.uxPartnerLogin = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "uxPartnerLogin"}
        Me.RadLabelElement1 = New Telerik.WinControls.UI.RadLabelElement() With {.Name = "RadLabelElement1"}
        Me.uxVideos = New Telerik.WinControls.UI.RadButtonElement() With {.Name = "uxVideos"}
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCredentials = New Telerik.WinControls.UI.RadButton() With {.Name = "btnCredentials"}
        Me.rgCopyType = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "rgCopyType"}
        Me.uxCopyType3Description = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCopyType3Description"}
        Me.uxCopyType2Description = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCopyType2Description"}
        Me.uxCopyType1Description = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxCopyType1Description"}
        Me.uxCopyType3 = New Telerik.WinControls.UI.RadRadioButton() With {.Name = "uxCopyType3"}
        Me.uxCopyType2 = New Telerik.WinControls.UI.RadRadioButton() With {.Name = "uxCopyType2"}
        Me.uxCopyType1 = New Telerik.WinControls.UI.RadRadioButton() With {.Name = "uxCopyType1"}
        Me.rgMunicipalSearchType = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "rgMunicipalSearchType"}
        Me.uxMunicipalSearchTypesSelected = New Telerik.WinControls.UI.RadListControl() With {.Name = "uxMunicipalSearchTypesSelected"}
        Me.uxRemoveSingle = New Telerik.WinControls.UI.RadButton() With {.Name = "uxRemoveSingle"}
        Me.uxRemoveAll = New Telerik.WinControls.UI.RadButton() With {.Name = "uxRemoveAll"}
        Me.uxAddAll = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAddAll"}
        Me.uxAddSingle = New Telerik.WinControls.UI.RadButton() With {.Name = "uxAddSingle"}
        Me.uxMunicipalSearchTypesAvailable = New Telerik.WinControls.UI.RadListControl() With {.Name = "uxMunicipalSearchTypesAvailable"}
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components) With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New System.Drawing.Size(16, 16)}
        Me.RadLabel9 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel9"}
        Me.RadLabel8 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel8"}
        Me.uxAcceptDisclaimer = New Telerik.WinControls.UI.RadCheckBox() With {.Name = "uxAcceptDisclaimer"}
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog() With {.Multiselect = True}
        Me.uxSearchTypes = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxSearchTypes", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.RadLabel7 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel7"}
        Me.uxUnderwriter = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxUnderwriter", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxDisclosure = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxDisclosure"}
        Me.ImageList2 = New System.Windows.Forms.ImageList(Me.components) With {.ColorDepth = ColorDepth.Depth32Bit, .ImageSize = New System.Drawing.Size(16, 16)}
        Me.uxLevelImage = New System.Windows.Forms.PictureBox() With {.Name = "uxLevelImage"}
        Me.DotsRingWaitingBarIndicatorElement1 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.rbOrdersWaitingbar = New Telerik.WinControls.UI.RadWaitingBar() With {.Name = "rbOrdersWaitingbar"}
        Me.uxTitleSearchDocumentsGridView = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxTitleSearchDocumentsGridView"}
        Me.RadGroupBox1 = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "RadGroupBox1"}
        Me.uxProducts = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxProducts", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxOffice = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxOffice", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.RadScrollablePanel1 = New Telerik.WinControls.UI.RadScrollablePanel() With {.Name = "RadScrollablePanel1"}
        Me.RadLabel6 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel6"}
        Me.uxUploadDocumentsButton = New Telerik.WinControls.UI.RadButton() With {.Name = "uxUploadDocumentsButton"}
        Me.uxInstructionsTextBox = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxInstructionsTextBox", .Multiline = True}
        Me.uxAttachDocumentsGridView = New Telerik.WinControls.UI.RadGridView() With {.Name = "uxAttachDocumentsGridView"}
        Me.uxNeedByDatePicker = New Telerik.WinControls.UI.RadDateTimePicker() With {.Name = "uxNeedByDatePicker"}
        Me.uxOrderInfo = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "uxOrderInfo"}
        Me.uxRequestTitleSearch = New Telerik.WinControls.UI.RadButton() With {.Name = "uxRequestTitleSearch"}
        Me.uxAttachDocumentsLabel = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxAttachDocumentsLabel"}
        Me.uxInstructionsLabel = New Telerik.WinControls.UI.RadLabel() With {.Name = "uxInstructionsLabel"}
        Me.DonutShape1 = New Telerik.WinControls.Tests.DonutShape()
        Me.uxBusinessSegment = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxBusinessSegment", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.RadLabel5 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel5"}
        Me.PictureBox1 = New System.Windows.Forms.PictureBox() With {.Name = "PictureBox1"}
        Me.RadLabel4 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel4"}
        Me.RadLabel3 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel3"}
        Me.RadLabel2 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel2"}
        Me.RadLabel1 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel1"}
        Me.uxEmail = New Telerik.WinControls.UI.RadTextBox() With {.Name = "uxEmail"}
        Me.uxPropertyTypes = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxPropertyTypes", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxTransactionTypes = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxTransactionTypes", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxInitializeWaitingBar = New Telerik.WinControls.UI.RadWaitingBar() With {.Name = "uxInitializeWaitingBar"}
        Me.DotsRingWaitingBarIndicatorElement2 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.RadLabel10 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel10"}
        Me.uxFirm = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxFirm", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.lblLevel = New Telerik.WinControls.UI.RadLabel() With {.Name = "lblLevel"}
        Me.uxViewC2GoDetails = New Telerik.WinControls.UI.RadButton() With {.Name = "uxViewC2GoDetails"}
        Me.pnlC2Go = New Telerik.WinControls.UI.RadGroupBox() With {.Name = "pnlC2Go"}
        Me.pnlTitle = New Telerik.WinControls.UI.RadPanel() With {.Name = "pnlTitle"}
        Me.uxTitleSearch = New Telerik.WinControls.UI.RadRadioButton() With {.Name = "uxTitleSearch"}
        Me.uxBackTitle = New Telerik.WinControls.UI.RadRadioButton() With {.Name = "uxBackTitle"}
        Me.uxTabs = New Telerik.WinControls.UI.RadPageView() With {.Name = "uxTabs"}
        Me.uxTabTItle = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "uxTabTItle"}
        Me.uxTabBackTitle = New Telerik.WinControls.UI.RadPageViewPage() With {.Name = "uxTabBackTitle"}
        Me.txtAPN = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtAPN"}
        Me.Label3 = New System.Windows.Forms.Label() With {.Name = "Label3"}
        Me.Label1 = New System.Windows.Forms.Label() With {.Name = "Label1"}
        Me.uxBTLogo = New System.Windows.Forms.PictureBox() With {.Name = "uxBTLogo"}
        Me.RadLabel11 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel11"}
        Me.uxBTFirm = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxBTFirm", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.RadLabel12 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel12"}
        Me.RadLabel13 = New Telerik.WinControls.UI.RadLabel() With {.Name = "RadLabel13"}
        Me.uxBTUnderwriter = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxBTUnderwriter", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.uxBTOffice = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxBTOffice", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}
        Me.Label21 = New System.Windows.Forms.Label() With {.Name = "Label21"}
        Me.txtPolicyTo = New Telerik.WinControls.UI.RadDateTimePicker() With {.Name = "txtPolicyTo"}
        Me.txtPolicyFrom = New Telerik.WinControls.UI.RadDateTimePicker() With {.Name = "txtPolicyFrom"}
        Me.Label12 = New System.Windows.Forms.Label() With {.Name = "Label12"}
        Me.Label13 = New System.Windows.Forms.Label() With {.Name = "Label13"}
        Me.txtPolicyNum = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtPolicyNum"}
        Me.Label14 = New System.Windows.Forms.Label() With {.Name = "Label14"}
        Me.txtFileNum = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtFileNum"}
        Me.Label15 = New System.Windows.Forms.Label() With {.Name = "Label15"}
        Me.txtLegal = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtLegal", .Multiline = True}
        Me.Label16 = New System.Windows.Forms.Label() With {.Name = "Label16"}
        Me.txtPage = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtPage"}
        Me.Label17 = New System.Windows.Forms.Label() With {.Name = "Label17"}
        Me.txtBook = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtBook"}
        Me.Label18 = New System.Windows.Forms.Label() With {.Name = "Label18"}
        Me.txtDistrict = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtDistrict"}
        Me.Label19 = New System.Windows.Forms.Label() With {.Name = "Label19"}
        Me.txtSection = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtSection"}
        Me.Label20 = New System.Windows.Forms.Label() With {.Name = "Label20"}
        Me.txtBlock = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtBlock"}
        Me.Label9 = New System.Windows.Forms.Label() With {.Name = "Label9"}
        Me.txtUnit = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtUnit"}
        Me.Label10 = New System.Windows.Forms.Label() With {.Name = "Label10"}
        Me.txtZipCode = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtZipCode"}
        Me.Label11 = New System.Windows.Forms.Label() With {.Name = "Label11"}
        Me.txtCondo = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtCondo"}
        Me.Label6 = New System.Windows.Forms.Label() With {.Name = "Label6"}
        Me.txtCity = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtCity"}
        Me.Label7 = New System.Windows.Forms.Label() With {.Name = "Label7"}
        Me.txtStreetName = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtStreetName"}
        Me.Label8 = New System.Windows.Forms.Label() With {.Name = "Label8"}
        Me.txtStreetNum = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtStreetNum"}
        Me.Label5 = New System.Windows.Forms.Label() With {.Name = "Label5"}
        Me.txtLastName = New Telerik.WinControls.UI.RadTextBox() With {.Name = "txtLastName"}
        Me.Label4 = New System.Windows.Forms.Label() With {.Name = "Label4"}
        Me.uxSubmitBackTItle = New Telerik.WinControls.UI.RadButton() With {.Name = "uxSubmitBackTItle"}
        Me.uxBTInitializingBar = New Telerik.WinControls.UI.RadWaitingBar() With {.Name = "uxBTInitializingBar"}
        Me.DotsRingWaitingBarIndicatorElement3 = New Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement()
        Me.uxCounty = New Telerik.WinControls.UI.RadDropDownList() With {.Name = "uxCounty", .DropDownStyle = Telerik.WinControls.RadDropDownStyle.DropDownList}

        Me.SuspendLayout()

        'Status strip
        Me.uxUserLabel.Text = "User:"
        Me.uxDocsInCloudLabel.Text = "Docs In Cloud:"
        Me.uxPartnerLoginLabel.Text = "Partner Login:"
        Me.uxVideos.Text = "Videos"
        Me.RadStatusStrip1.Items.AddRange(New Telerik.WinControls.RadItem() {Me.uxUserLabel, Me.uxUser, Me.CommandBarSeparator1, Me.uxDocsInCloudLabel, Me.uxDocsInCloud, Me.uxPartnerLoginSep, Me.uxPartnerLoginLabel, Me.uxPartnerLogin, Me.RadLabelElement1, Me.uxVideos})
        Me.RadStatusStrip1.Dock = DockStyle.Bottom

        'Pages: the title search order, and the back title search
        Me.uxTabs.SetBounds(0, 0, 1000, 640)
        Me.uxTabs.Dock = DockStyle.Top
        Me.uxTabTItle.Text = "Title Search"
        Me.uxTabBackTitle.Text = "Back Title"
        Me.uxTabs.Controls.AddRange(New Control() {Me.uxTabTItle, Me.uxTabBackTitle})

        'Title Search: firm, office and underwriter, then what is ordered
        Dim t As Control = Me.uxTabTItle
        Place(t, Me.PictureBox1, 10, 10, 250, 60)
        Place(t, Me.btnCredentials, 270, 10, 150, 26, "Credentials")
        'The page view switches between the two searches; these choices stay hidden.
        Place(t, Me.pnlTitle, 430, 10, 300, 30)
        Place(Me.pnlTitle, Me.uxTitleSearch, 0, 5, 140, 20, "Title Search")
        Place(Me.pnlTitle, Me.uxBackTitle, 150, 5, 140, 20, "Back Title")
        Me.pnlTitle.Visible = False
        Place(t, Me.RadGroupBox1, 10, 80, 480, 230, "Order")
        Dim g As Control = Me.RadGroupBox1
        Place(g, Me.RadLabel10, 10, 24, 140, 20, "Firm:")
        Place(g, Me.uxFirm, 155, 24, 310, 20)
        Place(g, Me.RadLabel1, 10, 48, 140, 20, "Office:")
        Place(g, Me.uxOffice, 155, 48, 310, 20)
        Place(g, Me.RadLabel7, 10, 72, 140, 20, "Underwriter:")
        Place(g, Me.uxUnderwriter, 155, 72, 310, 20)
        Place(g, Me.RadLabel2, 10, 96, 140, 20, "Transaction Type:")
        Place(g, Me.uxTransactionTypes, 155, 96, 310, 20)
        Place(g, Me.RadLabel5, 10, 120, 140, 20, "Business Segment:")
        Place(g, Me.uxBusinessSegment, 155, 120, 310, 20)
        Place(g, Me.RadLabel3, 10, 144, 140, 20, "Product:")
        Place(g, Me.uxProducts, 155, 144, 310, 20)
        Place(g, Me.RadLabel4, 10, 168, 140, 20, "Property Type:")
        Place(g, Me.uxPropertyTypes, 155, 168, 310, 20)
        Place(g, Me.RadLabel6, 10, 192, 140, 20, "Notification Email:")
        Place(g, Me.uxEmail, 155, 192, 310, 20)
        WaitingBar(g, Me.uxInitializeWaitingBar, Me.DotsRingWaitingBarIndicatorElement2, 215, 80)

        'Order information: shown when the firm's products need it
        Place(t, Me.uxOrderInfo, 500, 80, 480, 380, "Order Information")
        Me.uxOrderInfo.Visible = False
        Dim o As Control = Me.uxOrderInfo
        Place(o, Me.RadLabel8, 10, 24, 120, 20, "Due Date:")
        Place(o, Me.uxNeedByDatePicker, 135, 24, 150, 20)
        Place(o, Me.RadLabel9, 10, 48, 120, 20, "Search Type:")
        Place(o, Me.uxSearchTypes, 135, 48, 330, 20)
        Place(o, Me.rgCopyType, 10, 76, 460, 110, "Copy Type")
        Place(Me.rgCopyType, Me.uxCopyType1, 10, 22, 130, 20, "Copy Type 1")
        Place(Me.rgCopyType, Me.uxCopyType1Description, 145, 22, 305, 20)
        Place(Me.rgCopyType, Me.uxCopyType2, 10, 50, 130, 20, "Copy Type 2")
        Place(Me.rgCopyType, Me.uxCopyType2Description, 145, 50, 305, 20)
        Place(Me.rgCopyType, Me.uxCopyType3, 10, 78, 130, 20, "Copy Type 3")
        Place(Me.rgCopyType, Me.uxCopyType3Description, 145, 78, 305, 20)
        Place(o, Me.rgMunicipalSearchType, 10, 192, 460, 180, "Municipal Search Types")
        Place(Me.rgMunicipalSearchType, Me.uxMunicipalSearchTypesAvailable, 10, 22, 190, 150)
        Place(Me.rgMunicipalSearchType, Me.uxAddSingle, 210, 40, 40, 26, ">")
        Place(Me.rgMunicipalSearchType, Me.uxAddAll, 210, 72, 40, 26, ">>")
        Place(Me.rgMunicipalSearchType, Me.uxRemoveSingle, 210, 110, 40, 26, "<")
        Place(Me.rgMunicipalSearchType, Me.uxRemoveAll, 210, 142, 40, 26, "<<")
        Place(Me.rgMunicipalSearchType, Me.uxMunicipalSearchTypesSelected, 260, 22, 190, 150)

        'The product's disclaimer, and its acceptance where the insurer asks for one
        Place(t, Me.RadScrollablePanel1, 10, 315, 480, 120)
        Me.uxDisclosure.AutoSize = True
        Me.uxDisclosure.Location = New System.Drawing.Point(5, 5)
        Me.RadScrollablePanel1.PanelContainer.Controls.Add(Me.uxDisclosure)
        Place(t, Me.uxAcceptDisclaimer, 10, 440, 480, 20)
        Me.uxAcceptDisclaimer.Visible = False

        Place(t, Me.uxInstructionsLabel, 10, 465, 480, 20, "Instructions:")
        Place(t, Me.uxInstructionsTextBox, 10, 487, 480, 90)

        'Documents: column 0 marks one to send, 1 its name, 2 its path, 3 its stored id
        Place(t, Me.uxAttachDocumentsLabel, 500, 465, 480, 20, "Attach Documents:")
        Place(t, Me.uxAttachDocumentsGridView, 500, 487, 480, 90)
        Me.uxAttachDocumentsGridView.AutoGenerateColumns = False
        Me.uxAttachDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxAttachDocumentsGridView.MasterTemplate.ShowColumnHeaders = False
        Me.uxAttachDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewCheckBoxColumn() With {.FieldName = "Selected", .Name = "Selected", .HeaderText = "", .Width = 30},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocName", .Name = "DocName", .HeaderText = "Document Name", .ReadOnly = True, .Width = 420},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Path", .Name = "Path", .HeaderText = "Path", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "DocumentId", .Name = "DocumentId", .HeaderText = "Document ID", .IsVisible = False}})
        Place(t, Me.uxUploadDocumentsButton, 500, 582, 150, 26, "Upload Documents")

        'Clear2Go result of the file's latest completed order
        Place(t, Me.pnlC2Go, 10, 580, 480, 50, "Clear2Go")
        Me.pnlC2Go.Visible = False
        Place(Me.pnlC2Go, Me.uxLevelImage, 10, 20, 24, 24)
        Me.uxLevelImage.SizeMode = PictureBoxSizeMode.Zoom
        Place(Me.pnlC2Go, Me.lblLevel, 40, 22, 280, 20)
        Place(Me.pnlC2Go, Me.uxViewC2GoDetails, 330, 18, 140, 26, "View Details")
        Place(t, Me.uxRequestTitleSearch, 830, 582, 150, 30, "Request Title Search")

        'Back Title: a prior policy searched by any of these
        Dim b As Control = Me.uxTabBackTitle
        Place(b, Me.uxBTLogo, 10, 10, 250, 60)
        Place(b, Me.RadLabel11, 270, 10, 100, 20, "Firm:")
        Place(b, Me.uxBTFirm, 375, 10, 300, 20)
        Place(b, Me.RadLabel12, 270, 34, 100, 20, "Office:")
        Place(b, Me.uxBTOffice, 375, 34, 300, 20)
        Place(b, Me.RadLabel13, 270, 58, 100, 20, "Underwriter:")
        Place(b, Me.uxBTUnderwriter, 375, 58, 300, 20)
        WaitingBar(b, Me.uxBTInitializingBar, Me.DotsRingWaitingBarIndicatorElement3, 700, 20)
        Place(b, Me.Label1, 10, 90, 600, 20, "Search for a prior policy by any of the following:")
        Dim fields As Control() = {Me.txtAPN, Me.txtLastName, Me.txtStreetNum, Me.txtStreetName, Me.txtCity, Me.uxCounty, Me.txtZipCode, Me.txtCondo,
                                   Me.txtUnit, Me.txtBlock, Me.txtSection, Me.txtDistrict, Me.txtBook, Me.txtPage, Me.txtFileNum, Me.txtPolicyNum,
                                   Me.txtPolicyFrom, Me.txtPolicyTo}
        Dim captions As Control() = {Me.Label3, Me.Label4, Me.Label5, Me.Label8, Me.Label7, Me.Label21, Me.Label11, Me.Label6,
                                     Me.Label10, Me.Label9, Me.Label20, Me.Label19, Me.Label18, Me.Label17, Me.Label15, Me.Label14,
                                     Me.Label12, Me.Label13}
        Dim texts As String() = {"APN:", "Last Name:", "Street Number:", "Street Name:", "City:", "County:", "Zip Code:", "Condo/Subdivision:",
                                 "Unit/Lot:", "Block:", "Section:", "District:", "Plat Book:", "Plat Page:", "File Number:", "Policy Number:",
                                 "Policy Date From:", "Policy Date To:"}
        For i As Integer = 0 To fields.Length - 1
            Dim x As Integer = If(i Mod 2 = 0, 10, 490)
            Dim y As Integer = 116 + (i \ 2) * 26
            Place(b, captions(i), x, y, 140, 20, texts(i))
            Place(b, fields(i), x + 145, y, 320, 20)
        Next
        Place(b, Me.Label16, 10, 354, 140, 20, "Brief Legal:")
        Place(b, Me.txtLegal, 155, 354, 800, 60)
        Place(b, Me.uxSubmitBackTItle, 805, 425, 150, 30, "Search Back Title")

        'The partner's title search orders for the file
        Me.uxTitleSearchDocumentsGridView.SetBounds(0, 640, 1000, 140)
        Me.uxTitleSearchDocumentsGridView.Dock = DockStyle.Fill
        Me.uxTitleSearchDocumentsGridView.AutoGenerateColumns = False
        Me.uxTitleSearchDocumentsGridView.ReadOnly = True
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.AllowAddNewRow = False
        Me.uxTitleSearchDocumentsGridView.MasterTemplate.Columns.AddRange(New Telerik.WinControls.UI.GridViewDataColumn() {
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "OrderID", .Name = "OrderId", .HeaderText = "Order ID"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "ParentOrderID", .Name = "ParentOrderId", .IsVisible = False},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "OrderNumber", .Name = "OrderNumber", .HeaderText = "Order Number"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "RequestType", .Name = "RequestType", .HeaderText = "Request Type"},
            New Telerik.WinControls.UI.GridViewDateTimeColumn() With {.FieldName = "CreateDatetime", .Name = "CreateDatetime", .HeaderText = "Created Date"},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "OrderStatus", .Name = "OrderStatus", .HeaderText = "Package Status"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "View", .HeaderText = "", .DefaultText = "View", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewTextBoxColumn() With {.FieldName = "Documentname", .Name = "Documentname", .HeaderText = "Document Name"},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Refresh", .HeaderText = "", .DefaultText = "Refresh", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "RequestResponse", .HeaderText = "", .DefaultText = "Request/Response", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "Update", .HeaderText = "", .DefaultText = "Update", .UseDefaultText = True},
            New Telerik.WinControls.UI.GridViewCommandColumn() With {.Name = "NotesDocs", .HeaderText = "", .DefaultText = "Notes/Docs", .UseDefaultText = True}})
        WaitingBar(Me.uxTitleSearchDocumentsGridView, Me.rbOrdersWaitingbar, Me.DotsRingWaitingBarIndicatorElement1, 470, 40)

        'JalsaLorTitleSearch
        Me.ClientSize = New System.Drawing.Size(1000, 800)
        Me.Controls.Add(Me.uxTitleSearchDocumentsGridView)
        Me.Controls.Add(Me.uxTabs)
        Me.Controls.Add(Me.RadStatusStrip1)
        Me.Name = "JalsaLorTitleSearch"
        Me.Text = "Services Gateway - Title Search (JALROVIO)"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Private Shared Sub Place(parent As Control, c As Control, x As Integer, y As Integer, w As Integer, h As Integer, Optional text As String = Nothing)
        c.SetBounds(x, y, w, h)
        If text IsNot Nothing Then c.Text = text
        parent.Controls.Add(c)
    End Sub

    Private Shared Sub WaitingBar(parent As Control, bar As Telerik.WinControls.UI.RadWaitingBar, dots As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement, x As Integer, y As Integer)
        bar.WaitingIndicators.Add(dots)
        bar.WaitingStyle = Telerik.WinControls.Enumerations.WaitingBarStyles.DotsRing
        bar.Visible = False
        Place(parent, bar, x, y, 51, 51)
    End Sub
End Class
