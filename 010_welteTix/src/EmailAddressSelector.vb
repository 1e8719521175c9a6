' Control that shows a grid of players in place of the drop-down's own popup. Opening the
' drop-down binds the grid to the public players list and toggles its visibility, and resizing
' keeps both widgets as wide as the control.
Imports System.ComponentModel

Public Class EmailAddressSelector

    Public players As New List(Of Player)

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub EmailAddressSelector_Resize(sender As System.Object, e As System.EventArgs) Handles Me.Resize
        Me.RadDropDownList1.Width = Me.Width
        Me.RadGridView1.Width = Me.Width
    End Sub

    ''' <summary>
    ''' Each popup request toggles the grid, so a second click hides it again. Cancelling the event
    ''' stops the drop-down's own list from opening.
    ''' </summary>
    Private Sub RadDropDownList1_PopupOpening(sender As Object, e As CancelEventArgs) Handles RadDropDownList1.PopupOpening

        If Me.RadGridView1.Visible = True Then
            Me.RadGridView1.Visible = False
        Else
            Me.RadGridView1.DataSource = players
            Me.RadGridView1.Visible = True
        End If

        e.Cancel = True

    End Sub
End Class
