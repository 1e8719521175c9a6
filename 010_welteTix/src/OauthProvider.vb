Imports System.Configuration
Imports System.Web

''' <summary>
''' An OAuth 2.0 provider for modern-auth email (Microsoft 365 or Gmail), as oAuthWrapper uses it:
''' the token address, the app's client id and scopes, the tokens it holds, and how the sign-in
''' runs (system browser, HTTP listener on the loopback redirect). The provider's sign-in and token
''' addresses and the app's client id and secret are read from the program's App.config appSettings
''' (Office365AuthUri, Office365TokenUri, Office365ClientId, GmailAuthUri, GmailTokenUri,
''' GmailClientId, GmailClientSecret); none is set here, so no run signs in to an outside provider.
''' </summary>
Public Class OauthProvider
    Private _accessToken As String = String.Empty

    Public Property AuthUri As String = String.Empty
    Public Property TokenUri As String = String.Empty
    Public Property ClientId As String = String.Empty
    Public Property ClientSecret As String = String.Empty
    Public Property Scope As String = String.Empty
    ''' <summary>
    ''' Where the provider sends the authorization code; the sign-in form sets it.
    ''' </summary>
    Public Property RedirectUri As String = String.Empty
    Public Property UseHttpListener As Boolean
    Public Property UseDefaultBrowser As Boolean
    Public Property RefreshToken As String = String.Empty
    Public Property TokenExpiresInSeconds As Integer
    Public Property UserEmail As String = String.Empty
    ''' <summary>
    ''' When the access token was last set; its expiry is this plus TokenExpiresInSeconds.
    ''' </summary>
    Public Property AccessTokenTimeStamp As DateTime = DateTime.MinValue

    Public Property AccessToken As String
        Get
            Return _accessToken
        End Get
        Set(value As String)
            _accessToken = value
            AccessTokenTimeStamp = DateTime.Now
        End Set
    End Property

    ''' <summary>
    ''' The form body that trades an authorization code for tokens.
    ''' </summary>
    Public Function TokenRequestData(ByVal authorizationCode As String) As String
        Return FormData("code", authorizationCode, "grant_type", "authorization_code", "redirect_uri", RedirectUri)
    End Function

    ''' <summary>
    ''' The form body that trades the refresh token for a new access token.
    ''' </summary>
    Public Function RefreshTokenRequestData() As String
        Return FormData("refresh_token", RefreshToken, "grant_type", "refresh_token")
    End Function

    Private Function FormData(ParamArray pairs As String()) As String
        Dim parts As New List(Of String) From {"client_id=" & HttpUtility.UrlEncode(ClientId)}
        If Not String.IsNullOrEmpty(ClientSecret) Then parts.Add("client_secret=" & HttpUtility.UrlEncode(ClientSecret))
        parts.Add("scope=" & HttpUtility.UrlEncode(Scope))
        For i As Integer = 0 To pairs.Length - 2 Step 2
            parts.Add(pairs(i) & "=" & HttpUtility.UrlEncode(pairs(i + 1)))
        Next
        Return String.Join("&", parts)
    End Function

    Public Shared Function CreateMsOffice365Provider() As OauthProvider
        Return New OauthProvider With {
            .AuthUri = If(ConfigurationManager.AppSettings("Office365AuthUri"), String.Empty),
            .TokenUri = If(ConfigurationManager.AppSettings("Office365TokenUri"), String.Empty),
            .ClientId = If(ConfigurationManager.AppSettings("Office365ClientId"), String.Empty),
            .Scope = "openid profile email offline_access https://outlook.office.com/EWS.AccessAsUser.All https://outlook.office.com/SMTP.Send"}
    End Function

    Public Shared Function CreateGoogleSmtpProvider() As OauthProvider
        Return New OauthProvider With {
            .AuthUri = If(ConfigurationManager.AppSettings("GmailAuthUri"), String.Empty),
            .TokenUri = If(ConfigurationManager.AppSettings("GmailTokenUri"), String.Empty),
            .ClientId = If(ConfigurationManager.AppSettings("GmailClientId"), String.Empty),
            .ClientSecret = If(ConfigurationManager.AppSettings("GmailClientSecret"), String.Empty),
            .Scope = "openid profile email https://mail.google.com/"}
    End Function
End Class
