Imports System.ComponentModel

Partial Public Class FileNumberInfo
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Handlers declared with Handles on this field are attached only while it holds a search row;
    ''' while it is Nothing, no search events reach this control, and assigning another row moves
    ''' them to it.
    ''' </summary>
    Private WithEvents _rowSearch As Telerik.WinControls.UI.GridViewSearchRowInfo

    ''' <summary>
    ''' BindingList raises ListChanged on add and remove, so bound views update for edits to the
    ''' list. Assigning a new list raises no notification, so anything bound must be rebound. The
    ''' list is Nothing until assigned.
    ''' </summary>
    Public Property FileTracking As BindingList(Of TRACKACT)
    Public Property FileRequired As BindingList(Of CRITITEM)

End Class
