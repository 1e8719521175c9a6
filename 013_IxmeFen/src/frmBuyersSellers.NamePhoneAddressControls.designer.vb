Partial Friend Class frmBuyersSellers
    Inherits Telerik.WinControls.UI.RadForm
#Region "Windows Form Designer generated code "
    Public WithEvents _txtPhone_0 As Telerik.WinControls.UI.RadMaskedEditBox
    Public WithEvents _txtPhone_1 As Telerik.WinControls.UI.RadMaskedEditBox
    Public WithEvents _txtPhone_2 As Telerik.WinControls.UI.RadMaskedEditBox
    Public WithEvents _cboPhoneType_0 As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents _cboPhoneType_1 As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents _cboPhoneType_2 As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents _lblPhones_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPhones_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPhones_0 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPhones_4 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPhones_5 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblPhones_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents fraPhones As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents chkForeignAddress As Telerik.WinControls.UI.RadCheckBox
    Public WithEvents txtFirstName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents txtMiddleName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents txtLastName As Telerik.WinControls.UI.RadTextBox
    Public WithEvents txtSuffix As Telerik.WinControls.UI.RadTextBox
    Public WithEvents _optEntityType_1 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optEntityType_0 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents _optEntityType_2 As Telerik.WinControls.UI.RadRadioButton
    Public WithEvents fraEntityTypes As Telerik.WinControls.UI.RadGroupBox
    Public WithEvents txtAttachment As Telerik.WinControls.UI.RadTextBox
    Public WithEvents txtTaxNumber As Telerik.WinControls.UI.RadMaskedEditBox
    Public WithEvents txtFullName As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cboJoiningPhrases As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cboSalutations As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cboStates As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents cboCity As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents txtStreet As Telerik.WinControls.UI.RadDropDownList
    Public WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Public WithEvents txtForeignStreet As Telerik.WinControls.UI.RadTextBox
    Public WithEvents lblTaxId As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblFullName As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblJoining As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblNames_1 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblNames_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblNames_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblNames_4 As Telerik.WinControls.UI.RadLabel
    Public WithEvents lblForeignAddress As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblAddress_3 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblAddress_2 As Telerik.WinControls.UI.RadLabel
    Public WithEvents _lblAddress_1 As Telerik.WinControls.UI.RadLabel
#End Region
End Class
