Imports System.Runtime.Serialization
Imports Newtonsoft.Json

''' <summary>
''' Same order and client keys as JALROVIORefreshSearchRequest, but without fileNo.
''' </summary>
<DataContract()>
Public Class JALROVIOGetOrderUpdatesRequest

    <DataMember()>
    Public Property ParentOrderId As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty
End Class
