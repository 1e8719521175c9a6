Partial Class FileNumberInfo
    Inherits Telerik.WinControls.UI.RadForm

End Class
