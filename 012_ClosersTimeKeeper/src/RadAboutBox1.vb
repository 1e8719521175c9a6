' The program's splash and About box (009 and 011 compile this same file). Main shows it while it
' loads, closes it once Main is shown, and opens it as a dialog from the About button.
Public Class RadAboutBox1
    Inherits Telerik.WinControls.UI.RadForm

    Public Sub New()
        Dim logo As New PictureBox With {.Image = My.Resources.cc_time_keeper__1_, .SizeMode = PictureBoxSizeMode.AutoSize, .Location = New Point(12, 12)}
        Dim info As New Label With {.AutoSize = True, .Location = New Point(12, 80),
                                    .Text = My.Application.Info.Title & Environment.NewLine & "Version " & My.Application.Info.Version.ToString()}
        Dim ok As New Telerik.WinControls.UI.RadButton With {.Text = "OK", .Location = New Point(227, 130), .Size = New Size(75, 24), .DialogResult = DialogResult.OK}
        Text = "About " & My.Application.Info.Title
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterScreen
        MaximizeBox = False
        MinimizeBox = False
        ClientSize = New Size(314, 166)
        Controls.AddRange(New Control() {logo, info, ok})
        AcceptButton = ok
    End Sub
End Class
