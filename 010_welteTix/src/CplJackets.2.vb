Partial Public Class CplJackets
    Inherits Telerik.WinControls.UI.RadForm

End Class
