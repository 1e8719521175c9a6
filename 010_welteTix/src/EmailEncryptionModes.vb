''' <summary>
''' CompanyOptionsEmail.EncryptionMode: the SecurityProtocol values the email configuration offers
''' (0 lets the library choose), or None (-1) for a connection without encryption.
''' </summary>
Public Enum EmailEncryptionModes
    None = -1
End Enum
