Partial Class AmTrustCplJackets
    Inherits Telerik.WinControls.UI.RadForm

End Class
