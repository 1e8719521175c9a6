' Data contract asking which order types are available. It carries the user's login, file and
' client numbers and the partner credentials, with the same member names as the first fields of
' LienSearchOrderRequest.
Imports System.Runtime.Serialization

<DataContract()>
Public Class LienSearchOrderTypesRequest
    <DataMember()> Public Property EmailID As String = String.Empty
    <DataMember()> Public Property Password As String = String.Empty
    <DataMember()> Public Property FileNo As String = String.Empty
    <DataMember()> Public Property ClientNo As String = String.Empty
    <DataMember()> Public Property LienSearchCredentialsID As String = String.Empty
    <DataMember()> Public Property LienSearchCredentialsPWD As String = String.Empty
    <DataMember()> Public Property LienSearchPartner As String = String.Empty
End Class
