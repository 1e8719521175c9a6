' Result and errors, typed by TokenResult and Errors, start as Nothing. Token and ErrorDescription
' start empty.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class TokenResponse
    <DataMember()>
    Public Property Result As TokenResult
    <DataMember()>
    Public Property Token As String = String.Empty
    <DataMember()>
    Public Property errors As Errors
    <DataMember()>
    Public Property ErrorDescription As String = String.Empty
End Class
