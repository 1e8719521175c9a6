''' <summary>
''' What EmailForm prefills from the message it is given (its EmailType field, ccData.ShowEmailForms'
''' emailType): Normal starts a new message, Resend, Reply and Forward take the loaded message's
''' addresses, subject and body as EmailForm's Select Case reads them (1, 2, 3).
''' </summary>
Public Enum EmailType
    Normal = 0
    Resend = 1
    Reply = 2
    Forward = 3
End Enum
