Imports Newtonsoft.Json

''' <summary>
''' The terms-of-use question that ccData.TOU puts to a client administrator who has not yet
''' accepted them. Accept records the acceptance with the back end (client/TermsOfUse/AcceptTermsOfUse,
''' beside the DidUserAcceptTermsOfUse check; no route for it stood anywhere, so the name is this
''' code's) and closes with Yes; Decline closes with No.
''' </summary>
Public Class TOU
    Inherits Telerik.WinControls.UI.RadForm

    Public ClientId As Integer = 0
    Public UserEmail As String = String.Empty

    Public Sub New()
        Me.Text = "Terms of Use"
        Me.ClientSize = New Size(420, 150)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Dim message As New Label With {.Dock = DockStyle.Top, .Height = 90, .Padding = New Padding(10),
            .Text = "As the administrator of this client, please accept the Terms of Use of the services before you go on."}
        Dim accept As New Button With {.Text = "Accept", .Location = New Point(230, 110)}
        Dim decline As New Button With {.Text = "Decline", .Location = New Point(320, 110), .DialogResult = DialogResult.No}
        AddHandler accept.Click, AddressOf Accept_Click
        Me.Controls.AddRange(New Control() {message, accept, decline})
        Me.CancelButton = decline
    End Sub

    Private Sub Accept_Click(sender As Object, e As EventArgs)
        Dim acceptance = New With {.ClientID = ClientId, .EmailAddress = UserEmail}
        APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "client/TermsOfUse/AcceptTermsOfUse", JsonConvert.SerializeObject(acceptance))
        Me.DialogResult = DialogResult.Yes
    End Sub

End Class
