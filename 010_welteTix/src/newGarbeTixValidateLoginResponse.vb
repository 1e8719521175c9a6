' Data contract reporting a login check as an error flag and a description, exposed as public
' fields rather than properties.
Imports System.Runtime.Serialization

<DataContract()>
Public Class newGarbeTixValidateLoginResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String

End Class
