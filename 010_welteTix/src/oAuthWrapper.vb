' Runs the OAuth token flow for one OauthProvider. A caller sets AuthorizationCode and calls
' RequestAccessTokenAndUserEmail, which exchanges the code for access and refresh tokens and
' writes them back onto the provider. Later calls use IsAccessTokenExpired and RefreshAccessToken
' to renew the tokens. Both paths post form data through _postString, and failures are appended to
' EmailLog.txt in the settings folder. GetUserEmail reads the email claim straight out of a JWT
' without calling the provider.
Imports Newtonsoft.Json
Imports System.IO
Imports System.Net
Imports System.Text

'Holds the Authentication Code and flow.
Public Class oAuthWrapper
    ''' <summary>
    ''' Every token read and write goes through this shared provider, which holds the timestamp,
    ''' expiry, access token and refresh token.
    ''' </summary>
    Private _provider As OauthProvider = Nothing
    Private _authorizationCode As String = String.Empty
    Public Sub New(ByVal provider As OauthProvider)
        _provider = provider
    End Sub

    'Specific provider
    Public ReadOnly Property Provider() As OauthProvider
        Get
            Return _provider
        End Get
    End Property

    Public ReadOnly Property IsAccessTokenExpired() As Boolean
        Get
            ' The token counts as expired 30 seconds early. For example, with a stamp of 10:00:00
            ' and an expiry of 3600 seconds, this returns True from 10:59:30 on.
            Return (_provider.AccessTokenTimeStamp.AddSeconds(_provider.TokenExpiresInSeconds - 30) < DateTime.Now)
        End Get
    End Property

    Public Property AuthorizationCode() As String
        Get
            Return _authorizationCode
        End Get
        Set(ByVal value As String)
            _authorizationCode = value
        End Set
    End Property

    ''' <summary>
    ''' Returns an empty string when the token does not have three dot-separated parts. Otherwise it
    ''' decodes only the middle (payload) part.
    ''' </summary>
    Public Function GetUserEmail(ByVal token As String) As String
        Dim parts = token.Split("."c)
        If parts.Length < 3 Then
            Return ""
        End If
        Dim base64 = parts(1)
        ' Base64url text drops its padding. A remainder of 2 gets "==" and a remainder of 3 gets
        ' "=", so a 22-character payload becomes 24. A remainder of 1 is left as is, and
        ' Convert.FromBase64String then throws.
        Dim pad = base64.Length Mod 4

        If pad = 2 Then base64 += "=="
        If pad = 3 Then base64 += "="
        ' Maps the base64url alphabet back to standard Base64 before decoding.
        base64 = base64.Replace("-"c, "+"c).Replace("_"c, "/"c)
        Dim bytes() As Byte
        bytes = Convert.FromBase64String(base64)
        ' The non-generic DeserializeObject yields an untyped JSON object, so the email claim is
        ' read by name through late binding.
        Return JsonConvert.DeserializeObject(System.Text.Encoding.UTF8.GetString(bytes)).Item("email").Value
    End Function

    ''' <summary>
    ''' A missing expiry counts as expired, and so does any time already past. A time equal to now
    ''' still counts as valid.
    ''' </summary>
    Public Function isTokenExpired(ByVal tokenExpiry As DateTime?) As Boolean
        If tokenExpiry.HasValue Then
            If tokenExpiry.Value >= DateTime.Now Then
                'Token Expiry date is still available or valid 
                Return False

            Else
                'The token is expired
                Return True
            End If
        End If
        'if there was no value then return true
        Return True
    End Function

    ''' <summary>
    ''' AuthorizationCode must be set before calling. If it is blank, a message box is shown and no
    ''' request is made.
    ''' </summary>
    Public Function RequestAccessTokenAndUserEmail() As Boolean
        'some simple validation
        If String.IsNullOrWhiteSpace(AuthorizationCode) Then
            MsgBox("Emtpy Authorization code from Outlook")
            Return False
        End If


        Try
            Dim tokenRequestData = _provider.TokenRequestData(AuthorizationCode)
            ' The provider builds the form body from the code. The posted reply is parsed into an
            ' OAuthToken, and its three values overwrite those on the provider.
            Dim token = JsonConvert.DeserializeObject(Of OAuthToken)(_postString(_provider.TokenUri, tokenRequestData))
            _provider.AccessToken = token.access_token
            _provider.RefreshToken = token.refresh_token
            _provider.TokenExpiresInSeconds = token.expires_in
            'and one last bit of validation double, check that the access token actually has a value
            If String.IsNullOrWhiteSpace(_provider.AccessToken) Then
                MsgBox("Outlook return empty Access Tokne. Please try again.")
                Return False
            End If
            Return True
        Catch ex As Exception
            MsgBox("Error getting Token from Outlook : " & ex.Message & ". Please try again.")
            Return False
        End Try

    End Function


    ''' <summary>
    ''' Needs a refresh token already stored by an earlier exchange. Without one it returns False
    ''' without showing any message.
    ''' </summary>
    Public Function RefreshAccessToken() As Boolean
        'If we have no refresh token we have a probem
        If String.IsNullOrWhiteSpace(_provider.RefreshToken) Then
            Return False
        End If
        Dim tokenRequestData As String = String.Empty
        Dim responseText As String = String.Empty
        Try
            tokenRequestData = _provider.RefreshTokenRequestData()
            responseText = _postString(_provider.TokenUri, tokenRequestData)
            Dim token = JsonConvert.DeserializeObject(Of OAuthToken)(responseText)
            _provider.AccessToken = token.access_token
            ' A reply without a new refresh token keeps the old one, so later refreshes can still
            ' run.
            If Not String.IsNullOrEmpty(token.refresh_token) Then
                _provider.RefreshToken = token.refresh_token
            End If
            ' The stored lifetime changes only when the reply gives a positive expires_in.
            If token.expires_in > 0 Then
                _provider.TokenExpiresInSeconds = token.expires_in
            End If
            Return True
        Catch ex As Exception
            MsgBox("Error refreshing Token -" & ex.Message)
            Dim builder As New StringBuilder
            ' The request data and refresh token are written as placeholders, so the log file
            ' never holds the secrets.
            builder.Append("request data: ").Append("[redacted]")
            builder.Append("response text: ").Append(responseText)
            builder.Append("uri: ").Append(_provider.TokenUri)
            builder.Append("Refresh Token: ").Append("[redacted]")
            builder.Append("Error: ").Append(ex.Message).Append(ex.StackTrace.ToString())
            ' The log entry is appended before the dialog opens, so EmailLogForm can show it.
            File.AppendAllText(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt", builder.ToString)
            Using f As New EmailLogForm
                f.ShowDialog()
            End Using
            Return False
        End Try

    End Function


    Private Function _postString(ByVal uri As String, ByVal requestData As String) As String
        Dim req As HttpWebRequest = Nothing
        Try


            ' This setting is process-wide, so it also limits every other ServicePointManager
            ' connection to TLS 1.2.
            System.Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12

            req = TryCast(WebRequest.Create(uri), HttpWebRequest)
            req.Method = "POST"
            req.ContentType = "application/x-www-form-urlencoded"
            ' The begin/end calls are polled every 5 ms while the Windows message loop is pumped,
            ' so the UI keeps responding during the network wait. Other UI events can run before
            ' this method returns.
            Dim state = req.BeginGetRequestStream(Nothing, Nothing)
            While Not state.AsyncWaitHandle.WaitOne(5, False)
                Application.DoEvents()
            End While
            Dim reqStream As Stream = req.EndGetRequestStream(state)
            Dim bt() As Byte = System.Text.Encoding.UTF8.GetBytes(requestData)
            reqStream.Write(bt, 0, bt.Length)
            reqStream.Close()

            Dim state2 = req.BeginGetResponse(Nothing, Nothing)
            While Not state2.AsyncWaitHandle.WaitOne(5, False)
                Application.DoEvents()
            End While

            ' The whole response body is read as UTF-8 text and handed back for the callers to
            ' parse as JSON.
            Using resp As HttpWebResponse = TryCast(req.EndGetResponse(state2), HttpWebResponse)
                Using reader As New StreamReader(resp.GetResponseStream(), Text.Encoding.UTF8)
                    Return reader.ReadToEnd()
                End Using
            End Using
        Catch ex As Exception
            ' The uri and error are logged and the error is rethrown, so the callers' catch blocks
            ' still run and show their messages.
            Dim requestDataText As String = "uri: " & uri & " error: " & ex.Message
            File.AppendAllText(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt", requestDataText)
            Throw ex
        End Try

    End Function
End Class
