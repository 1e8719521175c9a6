Partial Class PremCalc
    Inherits Telerik.WinControls.UI.RadForm

End Class
