Partial Class CcDifferences
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uxSelectAll As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxCancel As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptChanges As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxLienSearchDocumentsGridView As Telerik.WinControls.UI.RadGridView
    Private WithEvents _textControl As TXTextControl.TextControl
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxJudgmentsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxExistingMortgagesCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxDeedsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxExceptionsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxRequirementsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInsuredInstrumentsCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxLegalCheckBox As Telerik.WinControls.UI.RadCheckBox
End Class
