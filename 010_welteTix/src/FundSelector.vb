' Dialog form whose two buttons each store a code in selection and then close the form.
Imports Telerik.WinControls.UI

Public Class FundSelector
    ''' <summary>
    ''' The caller reads this after the form closes: 1 or 2 names the clicked button, and 0 means
    ''' the form closed another way.
    ''' </summary>
    Public selection As Integer = 0

    Private Sub uxOldRepublic_Click(sender As Object, e As EventArgs) Handles uxOldRepublic.Click
        selection = 1
        Me.Close()
    End Sub
    Private Sub uxFund_Click(sender As Object, e As EventArgs) Handles uxFund.Click
        selection = 2
        Me.Close()
    End Sub

End Class
