Partial Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

End Class
