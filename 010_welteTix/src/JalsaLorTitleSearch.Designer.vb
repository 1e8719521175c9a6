<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class JalsaLorTitleSearch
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
End Class
