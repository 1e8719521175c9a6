' A Telerik text box that selects its text on entry, tints itself when empty, and turns white on
' leave.
Imports Telerik.WinControls.UI

Public Class CCTextBox
    Inherits RadTextBox

    Public Sub New()
    End Sub
    Protected Overrides Sub OnEnter(e As EventArgs)
        ' BeginInvoke posts the call to the message queue, so the selection runs after the current
        ' focus handling finishes.
        BeginInvoke(New Action(Sub() MyBase.SelectAll()))
        If Text.Length = 0 Then BackColor = ColorTranslator.FromOle(&HD1EFB1)
        MyBase.OnEnter(e)
    End Sub

    Protected Overrides Sub OnLeave(e As EventArgs)
        MyBase.OnLeave(e)
        BackColor = Color.White
    End Sub

End Class
