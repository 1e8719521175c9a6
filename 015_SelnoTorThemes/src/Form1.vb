' Declares Form1 with no members and no theme calls of its own.
Imports Telerik.WinControls

Public Class Form1

End Class
