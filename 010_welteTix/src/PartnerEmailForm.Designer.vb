Imports System.ComponentModel
Imports welteTix.Models.Email
Imports IxmeFen

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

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

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents uxClosingDateDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxClosingDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxPhoneNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxFileNumberTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxEmailTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxContactTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel5 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox5 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxNotesTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLienCodeSearchCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxOpenPermitSearchCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAssociationEstoppelRequest As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxSubmitLienSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAgentCityStateZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAgentStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDate As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox6 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxMortgageTypeLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxMortgageTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxStartSurveyDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxStartSurveyLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxElevationCertificate As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxQuoteOnly As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLongLegalGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLongLegalTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ImageList1 As ImageList
    Friend WithEvents uxDogs As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxGate As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxOtherSurveyCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLakeRidgePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSurveyTypeLakeRidgeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBoundarySurveyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxLienSearchPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxEliteSurveyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSurveyPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxNotFloodZone As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLongSurveyDisclaimer As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxBoundarySurveyCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ux48HourRush As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ux24HourRush As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxNotifyEmail As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxNotifyEmailLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents rwbRefresh As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement1 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents uxOrderTypePanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxOrderTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTargetSurveyEmail As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtAdditionalEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel22 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxBuyerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxBuyerInfoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSalesPrice As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSalesPriceLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxListingAgent As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellingAgent As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanAmount As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxLoanAmountLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUnderwriterNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLenderNameTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel17 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel18 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel20 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxSellerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellerInfoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxAccessCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLegalTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxParcelIdTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSubcondoTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxZipTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCountyTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxStateTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxCityTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel9 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxStreetTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel10 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel19 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAllOptionsPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxNotifyEmailPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadLabel23 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxDatesPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel4 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel2 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents RadPanel3 As Telerik.WinControls.UI.RadPanel

    ''' <summary>
    ''' Public fields to pass into the form
    ''' </summary>
    ''' <remarks></remarks>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials
    Public credsCollab As Models.Credentials.StoredCredentialResponse
    Public logo As Image
    Public dbEngine As DbRoutines

    Private entCcMaster As welteTix.ccLink.CCMASTER

End Class
