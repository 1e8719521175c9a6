<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AmTrustCplJackets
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

    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxUser As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxDocsInCloudLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxDocsInCloud As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLoginSep As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxPartnerLoginLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents uxPartnerLogin As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents RadLabelElement1 As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents uxRefreshOrders As Telerik.WinControls.UI.RadButton
    Friend WithEvents btnCredentials As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxGetCplJacket As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox4 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents RadGroupBox3 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOrdersGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxJacketsRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCPLRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxCplGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxTransactionTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxTransactionTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxPropertyTypeDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxPropertyTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLenderDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLenderRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxCplLetterTypes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxLetterTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxUseCplName As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents ImageList1 As Windows.Forms.ImageList
    Friend WithEvents uxJacketGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxCplAddressLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketOwnersPolicyRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxJacketOwnersPolicyRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketLoanPolicyRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxJacketLoanPolicyRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketTransactionTypeRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxJacketTransactionTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketPropertyTypeRadDropDownList As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxJacketPropertyTypeRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAdditionalFieldsRadGroupBox As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents uxSimultaneous As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxJacketEndorsementsRadGridView As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxJacketEndorsementsRadLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxJacketLenders As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel1 As Telerik.WinControls.UI.RadLabel
End Class
