Imports Telerik.WinControls.UI

''' <summary>
''' The grid the Designers place for the document lists and the history (AllowDrop set there).
''' Nothing in this program handles a drop on it, so it is the RadGridView as it stands.
''' </summary>
Public Class DragAndDropRadGrid
    Inherits RadGridView
End Class
