' Carries login credentials (EmailID, Password), FileNo, ClientNo and a ViewPage string. All start
' empty, so an unset member serializes as an empty string.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class TokenRequest
    <DataMember()>
    Public Property EmailID As String = String.Empty
    <DataMember()>
    Public Property Password As String = String.Empty
    <DataMember()>
    Public Property FileNo As String = String.Empty
    <DataMember()>
    Public Property ClientNo As String = String.Empty
    <DataMember()>
    Public Property ViewPage As String = String.Empty
End Class
