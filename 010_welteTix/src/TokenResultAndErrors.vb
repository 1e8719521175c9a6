''' <summary>
''' Result and error codes; Success and InvalidCredentials are each 0, so an unassigned value holds
''' them.
''' </summary>
<System.Runtime.Serialization.DataContractAttribute()>
Public Enum TokenResult
    Success
    Failure
End Enum


Public Enum ValidationErrors
    Success
    Failure
End Enum

<System.Runtime.Serialization.DataContractAttribute()>
Public Enum Errors
    InvalidCredentials
    InvalidFileNo
    AccessDeniedForFileNo
    InvalidClientNo
    None
End Enum
