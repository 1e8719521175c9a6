Partial Class PartnerEmailForm
    Inherits Telerik.WinControls.UI.RadForm

End Class
