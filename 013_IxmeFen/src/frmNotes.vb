''' <summary>
''' Defines a form whose event handlers contain no statements, so loading it or clicking the ribbon
''' insert tab runs no code of its own; the three menu item handlers have no Handles clause, so this
''' code attaches them to no event.
''' </summary>
Public Class frmNotes
    Private Sub frmNotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    Private Sub RadMenuItem17_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadMenuItem18_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RadMenuItem1_Click(sender As Object, e As EventArgs)

    End Sub

    Private Sub RibbonInsertTab1_Click(sender As Object, e As EventArgs) Handles RibbonInsertTab1.Click

    End Sub
End Class
