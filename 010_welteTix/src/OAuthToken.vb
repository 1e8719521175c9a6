''' <summary>
''' Plain holder for token fields, all kept as strings, including expires_in, with no parsing or
''' checks.
''' </summary>
Public Class OAuthToken
    Public Property token_type As String
    Public Property scope As String
    Public Property expires_in As String
    Public Property access_token As String
    Public Property refresh_token As String
    Public Property id_token As String
End Class
