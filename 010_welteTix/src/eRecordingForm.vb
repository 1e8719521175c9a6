Imports welteTix.Models.Credentials

''' <summary>
''' Stand-in for the e-recording order window that the services gateway opens for CSC and the
''' other e-recording partners (MainForm, ccData.StartCSC). The order screen and the partner calls
''' it made stood nowhere, so this plain window shows the partner, its logo and the recording
''' county it was opened for, with the members the callers set.
''' </summary>
Public Class eRecordingForm
    Inherits Telerik.WinControls.UI.RadForm

    Public args() As String
    Public logo As Image = Nothing
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public docsInCloud As Boolean = False
    Public dbEngine As DbRoutines = Nothing
    Public FipsCode As String = String.Empty
    Public state As String = String.Empty
    Public countyName As String = String.Empty

    Private ReadOnly _logoBox As New PictureBox With {.Dock = DockStyle.Top, .Height = 80, .SizeMode = PictureBoxSizeMode.Zoom}
    Private ReadOnly _details As New Label With {.Dock = DockStyle.Fill, .Padding = New Padding(10)}

    Public Sub New()
        Me.Text = "eRecording"
        Me.ClientSize = New Size(420, 200)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Controls.AddRange(New Control() {_details, _logoBox})
    End Sub

    Private Sub eRecordingForm_Load(sender As Object, e As EventArgs) Handles Me.Load
        _logoBox.Image = logo
        Me.Text = "eRecording - " & partner & If(args IsNot Nothing AndAlso args.Length > 1, " (" & args(1).Trim & ")", String.Empty)
        _details.Text = "County: " & countyName & Environment.NewLine & "State: " & state & Environment.NewLine & "FIPS code: " & FipsCode
    End Sub

End Class
