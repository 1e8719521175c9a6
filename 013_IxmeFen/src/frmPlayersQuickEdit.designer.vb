<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPlayersQuickEdit
    Inherits Telerik.WinControls.UI.RadForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(Disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtCPLStreet1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCPLStreet2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCPLName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtCPLZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents _cboStates_1 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents _lbls_38 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_21 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_24 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_26 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_30 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents fraCPL As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtExt1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtContact As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtContactEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtNMLSContact As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtStateLicenseContact As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtPhone2 As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents txtPhone1 As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents txtFax As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents _lbls_3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_32 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_33 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_34 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblContact As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblAgentEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblNMLSContact As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblStateLicenseContact As Telerik.WinControls.UI.RadLabel
    Friend WithEvents fraContact As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents txtStateLicenseCompany As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtNMLSCompany As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents cmdUpdateAddressBook As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtCode As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtStreet1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtStreet2 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtEMail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtZip As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents _cboStates_0 As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents lblStateLicenseCompany As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblNMLSCompany As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lblLenderQuickName_0 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_42 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_8 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_1 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents _lbls_0 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents lblEmail As Telerik.WinControls.UI.RadLabel
    Friend WithEvents fraMain As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents cboCPLCity As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents cboCity As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents playersTab As Telerik.WinControls.UI.RadPageView
    Friend WithEvents radPagePlayer As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents radPageAddtlContact As Telerik.WinControls.UI.RadPageViewPage
    Friend WithEvents uxAdditionalContacts As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox8 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents btnAddtlCtctNew As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnAddtlCtctSave As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxContactType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel60 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlCtctEmail As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel61 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlCtctPhone2 As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel63 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlCtctExtn1 As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel64 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlCtctPhone1 As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel65 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel66 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtAddtlCtctName As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents btnExportAddressBook As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents lblOtherContactType As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtOtherType As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents txtAddtlFax As Telerik.WinControls.UI.RadMaskedEditBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnDarwin As Telerik.WinControls.UI.RadButton

    Public l_iEditWhat As PlayerTypes
    Private bLoading As Boolean
    Private binitalized As Boolean = False
    Private cDisclosure As CALMENO.DAL.EDMX.DISCLOSURE
    Public nLeft As Single
    Public nTop As Single
    Private addtlContacts As GetFileAdditionalContactsResponse = Nothing
    Private contactType As Dictionary(Of Integer, String) = Nothing
End Class
