Partial Class frmPlayersQuickEdit
    Inherits Telerik.WinControls.UI.RadForm

End Class
