Namespace Models.Credentials
Public Enum Result
    Success
    Failure
End Enum

''' <summary>
''' AlreadyExists is pinned at 3, leaving 2 unused, and ChangeRequest follows as 4.
''' </summary>
Public Enum CredsResult
    Failure
    Success
    AlreadyExists = 3
    ChangeRequest
End Enum

Public Enum ValidationErrors
    Changepassword
    PasswordExpired
    PasswordAlreadyUsed
    InvalidUserCredentials
    None
End Enum

Public Enum CredentialsScreenPurpose
    InitialSetup
    ChangePassword
    Login
    ManageCredentials
End Enum

''' <summary>
''' The Result of a stored-credential answer: 0 when the partner connection is good, anything else
''' an error (the callers treat every nonzero Result as a failure).
''' </summary>
Public Enum AgentConnectionsResult
    Connected
    ErrorEncounter
End Enum

End Namespace
