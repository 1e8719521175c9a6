' Collects a reason for rejecting or cancelling an order. Both buttons and the user's own close
' hide the form instead of closing it, so the caller can still read cancel and reason afterward.
' Set isCancelOrder before the first Show, because Load reads it to choose the title and, in
' cancel mode, to hide the Cancel button.
Imports Telerik.WinControls.UI

Public Class RejectForm


    Public cancel As Boolean = True
    Public reason As String = String.Empty
    Public isCancelOrder As Boolean = False


    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click
        cancel = True
        Me.Hide()
    End Sub

    Private Sub uxReject_Click(sender As Object, e As EventArgs) Handles uxReject.Click
        cancel = False
        ' The text is trimmed and may be empty, so the caller has to check it before using it.
        reason = uxRejectReason.Text.Trim()
        Me.Hide()
    End Sub

    Private Sub RejectForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' A title-bar close becomes a hide that counts as a cancel, so the instance survives for
        ' the caller to read and reuse.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            cancel = True
            Me.Hide()
        End If
    End Sub

    Private Sub RejectForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If isCancelOrder = False Then
            Me.Text = "Reject Order Reason"

        Else
            Me.Text = "Cancel Order Reason"
            uxCancel.Visible = False
            uxReject.Text = "Cancel Order"
        End If
    End Sub
End Class
