Imports System.Net
Imports System.Web

''' <summary>
''' The modern-auth sign-in window that the email code opens (EmailForm, EmailConfiguration,
''' ccData.EmailWithoutDialog) with an oAuthWrapper: it sends the user to the provider's sign-in
''' page in the default browser and, with UseHttpListener, waits on a loopback listener for the
''' redirect that carries the authorization code, which it hands to the wrapper and closes. The
''' box below the status line takes a code pasted by hand; the callers shrink the form to 180
''' pixels to hide it when the listener is used.
''' </summary>
Public Class oAuthForm
    Inherits Telerik.WinControls.UI.RadForm

    Public Property OauthWrapper As oAuthWrapper

    Private ReadOnly _status As New Label With {.Dock = DockStyle.Top, .Height = 90, .Padding = New Padding(10)}
    Private ReadOnly _codeBox As New TextBox With {.Location = New Point(10, 200), .Width = 340}
    Private ReadOnly _okButton As New Button With {.Location = New Point(360, 198), .Text = "OK"}
    Private _listener As HttpListener

    Public Sub New()
        Me.Text = "Sign in"
        Me.ClientSize = New Size(450, 240)
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.Controls.AddRange(New Control() {_codeBox, _okButton, _status})
        AddHandler _okButton.Click, Sub()
                                       OauthWrapper.AuthorizationCode = _codeBox.Text.Trim()
                                       Me.Close()
                                   End Sub
    End Sub

    Private Async Sub oAuthForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim provider As OauthProvider = OauthWrapper.Provider
        Try
            If provider.UseHttpListener Then
                ' A free loopback port for the redirect.
                Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
                probe.Start()
                Dim port As Integer = CType(probe.LocalEndpoint, IPEndPoint).Port
                probe.Stop()
                provider.RedirectUri = "http://127.0.0.1:" & port & "/"
                _listener = New HttpListener()
                _listener.Prefixes.Add(provider.RedirectUri)
                _listener.Start()
            End If

            Dim signInUri As String = provider.AuthUri & "?client_id=" & HttpUtility.UrlEncode(provider.ClientId) &
                "&response_type=code&redirect_uri=" & HttpUtility.UrlEncode(provider.RedirectUri) &
                "&scope=" & HttpUtility.UrlEncode(provider.Scope)
            _status.Text = "Sign in to your email account in the browser window."
            If provider.UseDefaultBrowser Then Process.Start(signInUri) Else _status.Text &= Environment.NewLine & signInUri

            If _listener IsNot Nothing Then
                Dim context As HttpListenerContext = Await _listener.GetContextAsync()
                OauthWrapper.AuthorizationCode = If(context.Request.QueryString("code"), String.Empty)
                Dim page As Byte() = System.Text.Encoding.UTF8.GetBytes("<html><body>You may close this window.</body></html>")
                context.Response.ContentType = "text/html"
                context.Response.OutputStream.Write(page, 0, page.Length)
                context.Response.Close()
                Me.Close()
            End If
        Catch ex As ObjectDisposedException
            ' The form was closed while the listener waited.
        Catch ex As Exception
            _status.Text = ex.Message
        End Try
    End Sub

    Private Sub oAuthForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If _listener IsNot Nothing Then _listener.Close()
    End Sub

End Class
