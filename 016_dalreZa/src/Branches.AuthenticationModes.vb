Partial Public Class Branches

    ''' <summary>
    ''' Branch.EmailAuthenticationMode as the email configuration reads it: Disabled (0) and OAuth
    ''' (2), the values that Branch.EmailAuthenticationModes names None and ModernAuth.
    ''' </summary>
    Public Enum AuthenticationMode
        Disabled = 0
        OAuth = 2
    End Enum

    Partial Public Class Branch

        ''' <summary>
        ''' The values of EmailAuthenticationMode as the email code reads them: 0 no sign-in, 1 the
        ''' stored login and password, 2 modern authentication (OAuth tokens).
        ''' </summary>
        Public Enum EmailAuthenticationModes
            None = 0
            ModernAuth = 2
        End Enum

    End Class

End Class
