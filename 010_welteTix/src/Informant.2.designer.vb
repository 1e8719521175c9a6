Partial Class Informant
    Inherits Telerik.WinControls.UI.RadForm

End Class
