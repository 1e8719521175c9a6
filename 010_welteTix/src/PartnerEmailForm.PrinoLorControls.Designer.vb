Partial Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

    Friend WithEvents uxPrinoLorPanel As Telerik.WinControls.UI.RadPanel
    Friend WithEvents uxSurveyTypePrinoLorDropDown As Telerik.WinControls.UI.RadDropDownList
End Class
