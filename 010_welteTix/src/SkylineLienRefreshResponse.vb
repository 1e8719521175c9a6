' Refresh reply that adds a status string and a document list to Response.
Imports System.Runtime.Serialization

<Runtime.Serialization.DataContract()> Public Class SkylineLienRefreshResponse
    Inherits Response


    <Runtime.Serialization.DataMember()> Public status As String


    <DataMember()> Public docs As List(Of document)
End Class
