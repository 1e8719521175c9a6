Partial Class InvestorTitleDifferences
    Inherits Telerik.WinControls.UI.RadForm

End Class
