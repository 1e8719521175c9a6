' Opens a UserList dialog with this form's args, caller tag and database engine, keeps the card it
' returns, then closes.
Imports Card = CALMENO.DAL.EDMX.Models.Card
Imports CefSharp.WinForms
Public Class ChooseRecipient

    #Region "Properties and Variables"

    Public args As String()
    Public dbEngine As DbRoutines = Nothing
    Public calledFrom As String = String.Empty
    Public cardSelected As Card = Nothing

    #End Region ' Properties and Variables

    Private Sub RadButton3_Click(sender As Object, e As EventArgs) Handles RadButton3.Click

        Using q As New UserList
            q.args = args
            q.calledFrom = calledFrom
            q.dbEngine = dbEngine

            q.ShowDialog()

            ' Copied before End Using disposes the dialog, so callers read the choice from this
            ' form's cardSelected.
            cardSelected = q.cardSelected

        End Using

        Close()

    End Sub

End Class
