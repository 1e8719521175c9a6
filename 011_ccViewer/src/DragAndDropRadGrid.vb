''' <summary>
''' The documents grid of the viewer and of Combine Documents. A
''' RadGridView that files, mails and rows can be dropped on: the panel and the form that hold it
''' handle DragEnter and DragDrop themselves.
''' </summary>
Public Class DragAndDropRadGrid
    Inherits Telerik.WinControls.UI.RadGridView

End Class
