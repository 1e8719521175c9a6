''' <summary>
''' Builds EASendMail SMTP server settings that sign in with XOAUTH2 over automatic SSL, either from
''' explicit values or from a branch record. A provider code is turned into a string and looked up
''' twice: once for the host and once for the protocol. Code "0" gives outlook.office365.com over
''' Exchange EWS, "1" gives smtp.gmail.com over SMTP, and any other code throws. The access token is
''' passed as the password.
''' </summary>
Public Class oAuthHelper

    ''' <summary>
    ''' Returns the enum as Integer, so callers cast it back to ServerProtocol; its cases must match
    ''' GetServerAddress.
    ''' </summary>
    Private Shared Function GetProtocol(ByVal provider As String) As Integer
        Select Case provider
            Case "0"
                Return EASendMail.ServerProtocol.ExchangeEWS
            Case "1"
                Return EASendMail.ServerProtocol.SMTP
            Case Else
                Throw New Exception("Provider ID " & provider & " not found")
        End Select
    End Function

    Private Shared Function GetServerAddress(ByVal provider As String) As String
        Select Case provider
            Case "0"
                Return "outlook.office365.com"
            Case "1"
                Return "smtp.gmail.com"
            Case Else
                Throw New Exception("Provider ID " & provider & " not found")
        End Select
    End Function

    Public Shared Function GetEmailServer(ByVal email As String, ByVal AccessToken As String, ByVal provider As Integer, ByVal port As Integer) As EASendMail.SmtpServer
        ' For example, provider 1 becomes "1", which selects smtp.gmail.com with SMTP; provider 2
        ' throws before any server object is returned.
        Return New EASendMail.SmtpServer(GetServerAddress(CStr(provider))) With {
                       .Port = port,
                       .ConnectType = EASendMail.SmtpConnectType.ConnectSSLAuto,
                       .AuthType = EASendMail.SmtpAuthType.XOAUTH2,
                       .Protocol = CType(GetProtocol(CStr(provider)), EASendMail.ServerProtocol),
                       .User = email,
                       .Password = AccessToken
                   }

    End Function
    ''' <summary>
    ''' Same settings as above, read from the branch; the stored OAuthToken is used as it stands,
    ''' without any refresh.
    ''' </summary>
    Public Shared Function GetEmailServer(ByVal currentBranch As dalreZa.Branches.Branch) As EASendMail.SmtpServer
        Return New EASendMail.SmtpServer(GetServerAddress(CStr(currentBranch.OAuthProvider))) With {
                       .Port = currentBranch.OAuthPort,
                       .ConnectType = EASendMail.SmtpConnectType.ConnectSSLAuto,
                       .AuthType = EASendMail.SmtpAuthType.XOAUTH2,
                       .Protocol = CType(GetProtocol(CStr(currentBranch.OAuthProvider)), EASendMail.ServerProtocol),
                       .User = currentBranch.EmailAddress,
                       .Password = currentBranch.OAuthToken
                   }

    End Function

End Class
