Partial Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uxAttachments As Telerik.WinControls.UI.RadListView
    Friend WithEvents uxSubject As Telerik.WinControls.UI.RadTextBoxControl
    Friend WithEvents uxCcAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxBccAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxToAddress As Telerik.WinControls.UI.RadAutoCompleteBox
    Friend WithEvents uxAttachmentsButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSubjectLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSendEmailButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCcAddressButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxBccAddressButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxToAddressButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGridView1 As Telerik.WinControls.UI.RadGridView
    Friend WithEvents uxEmail As TXTextControl.TextControl
    Friend WithEvents uxAttachmentsCountLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents uxToAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxCcAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxBccAddressPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSubjectPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxAttachmentsPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents TxSpellChecker1 As TXTextControl.Proofing.TXSpellChecker
    Friend WithEvents RadStatusStrip1 As Telerik.WinControls.UI.RadStatusStrip
    Friend WithEvents uxSmtpLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator1 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxUserLabel As Telerik.WinControls.UI.RadLabelElement
    Friend WithEvents CommandBarSeparator2 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxViewLog As Telerik.WinControls.UI.RadButtonElement
    Friend WithEvents uxReadReceiptCheckbox As Telerik.WinControls.UI.RadCheckBoxElement
    Friend WithEvents CommandBarSeparator3 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents CommandBarSeparator4 As Telerik.WinControls.UI.CommandBarSeparator
    Friend WithEvents uxConfigurationButton As Telerik.WinControls.UI.RadButtonElement
    Private WithEvents CommandBar As Telerik.WinControls.UI.RadCommandBar
    Private WithEvents FormattingRow As Telerik.WinControls.UI.CommandBarRowElement
    Private WithEvents CommandBarStripElement2 As Telerik.WinControls.UI.CommandBarStripElement
    Private WithEvents FontNameDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Private WithEvents FontSizeDropDown As Telerik.WinControls.UI.CommandBarDropDownList
    Private WithEvents FontLargerButton As Telerik.WinControls.UI.CommandBarButton
    Friend WithEvents FontSmallerButton As Telerik.WinControls.UI.CommandBarButton
    Private WithEvents CommandBarSeparator17 As Telerik.WinControls.UI.CommandBarSeparator
    Private WithEvents BoldToggleButton As Telerik.WinControls.UI.CommandBarToggleButton
End Class
