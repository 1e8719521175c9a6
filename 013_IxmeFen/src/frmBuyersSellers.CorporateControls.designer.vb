Partial Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm

    Public WithEvents _lblAddress_0 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblAttachmentAKA As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraName As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents _txtCorpSubName_2 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpSubName_1 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpTitle_2 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpSigning_2 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpTitle_1 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpSigning_1 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpSubName_0 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpTitle_0 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _txtCorpSigning_0 As Telerik.WinControls.UI.RadTextBox
    Public WithEvents cboCorpStateOfIncorporation As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents _lblCorporateInfo_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_0 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_5 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_4 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_6 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblCorporateInfo_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraCorporateInfo As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents fraBuyerSellerInfo As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents cmdFinished As Telerik.WinControls.UI.RadButton
    Public WithEvents cmdNext As Telerik.WinControls.UI.RadButton
    Public WithEvents grpBottom As Telerik.WinControls.UI.RadPanel
End Class
