Partial Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uxTimeoutSpinButton As Telerik.WinControls.UI.RadSpinEditor
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxAutoSaveEmails As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxCancelButton As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxSignatureRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxConfidentialityRadioButton As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxIncludePropertyInSubject As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxFontNames As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxFontSizes As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtSecureTriggerWord As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxIncludeBuyerLastNameInSubject As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxIncludeDateAndTimeStampInSubject As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxUseSMTP As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxModernAuth As Telerik.WinControls.UI.RadRadioButton
    Friend WithEvents uxSMTPGB As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents uxOAuthGB As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents lblOAuthExpiry As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnOAuthAuthorize As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadPanel1 As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxAuthenticationPersonalCheckBox As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxAutoEmailsCreds As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents RadLabel16 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxModAuthPort As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxModAuthType As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxAuthenticationPasswordPersonalTextBox As Telerik.WinControls.UI.RadButtonTextBox
    Friend WithEvents uxAuthenticationPasswordCompanyTextBox As Telerik.WinControls.UI.RadButtonTextBox
End Class
