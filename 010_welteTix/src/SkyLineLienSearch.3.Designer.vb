Partial Class SkyLineLienSearch
    Inherits Telerik.WinControls.UI.RadForm

End Class
