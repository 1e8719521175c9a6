''' <summary>
''' Dialog that collects a note: OK stores the trimmed text in reason, while Cancel leaves reason as
''' it was.
''' </summary>
Public Class AddNotes
    Public reason As String = String.Empty
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub uxAddNote_Click(sender As Object, e As EventArgs) Handles uxAddNote.Click
        Me.DialogResult = DialogResult.OK
        ' Set before Close, so callers reading reason after the dialog returns get the trimmed
        ' text.
        reason = uxRejectReason.Text.Trim()
        Me.Close()

    End Sub
End Class
