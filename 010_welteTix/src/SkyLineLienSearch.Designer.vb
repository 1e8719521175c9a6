<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SkyLineLienSearch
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

    Friend WithEvents uxControlPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxOrderTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents uxGetLienSearchButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxLienSearchDocumentsGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAdditionContactTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxAdditionContactLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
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
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxBuyerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxBuyerInfoTextBox As Telerik.WinControls.UI.RadTextBox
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
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxFilesWaitingBar As Telerik.WinControls.UI.RadWaitingBar
    Friend WithEvents DotsRingWaitingBarIndicatorElement3 As Telerik.WinControls.UI.DotsRingWaitingBarIndicatorElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxVideo As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents pnlDocuments As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxUploadDocumentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAttachDocumentsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAttachDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents uxClosingDateDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAssociationGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxJacketEndorsementsRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxPropertyTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxRush As Telerik.WinControls.UI.RadCheckBox

End Class
