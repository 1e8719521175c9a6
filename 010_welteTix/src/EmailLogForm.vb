' Loads EmailLog.txt from the settings folder into the text box when the form opens, caret at the
' start; a missing file leaves the box unchanged.
Imports System.IO

Public Class EmailLogForm
    Private Sub EmailLogForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        If IO.File.Exists(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt") Then
            Dim log = IO.File.ReadAllText(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt")
            RadTextBox1.Text = log
            RadTextBox1.SelectionStart = 0
            RadTextBox1.SelectionLength = 0
        End If
    End Sub

End Class
