' Request naming a parent order and a file number, with the caller's emailID and clientNo. Unlike
' JALROVIOGetOrderUpdatesRequest it carries fileNo.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class JALROVIORefreshSearchRequest

    <DataMember()>
    Public Property parentOrderId As String = String.Empty

    <DataMember()>
    Public Property fileNo As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty

    <DataMember()>
    Public Property clientNo As String = String.Empty

End Class
