Imports System.ComponentModel

Partial Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm


    Private WithEvents _textControl As TXTextControl.TextControl


End Class
