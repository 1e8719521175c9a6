Imports Telerik.WinControls

Partial Class OrderExpressClassicImport
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents RadLabel15 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerLast As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellerEmail As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel6 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerPhone As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellerStreet As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel11 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerZip As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel12 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel13 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerState As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxSellerCity As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel14 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxLastNameSLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellerMiddle As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxMiddleNameSLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxSellers As Telerik.WinControls.UI.RadListControl
    Friend WithEvents uxSellerFirst As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxFirstNameSLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadGroupBox7 As Telerik.WinControls.UI.RadGroupBox

    Friend WithEvents uxOrderTypesDropDown As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents uxOrderTypesLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxInstructionsTextBox As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxNeedByDatePicker As Telerik.WinControls.UI.RadDateTimePicker
    Friend WithEvents uxNeedByDateLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxHighPriority As Telerik.WinControls.UI.RadCheckBox
    Friend WithEvents uxInstructionsLabel As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxReject As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxAcceptOrder As Telerik.WinControls.UI.RadButton
    Friend WithEvents uxNextFileNumber As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel7 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxFileNumber As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel29 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents uxOrderedBy As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents uxReceivedBy As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel39 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel36 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel37 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel38 As Telerik.WinControls.UI.RadLabel
End Class
