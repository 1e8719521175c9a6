Partial Public Class NextDealDiff
    Inherits Telerik.WinControls.UI.RadForm

End Class
