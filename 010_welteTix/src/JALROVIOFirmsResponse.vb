' Extends Response with a serializable firm dictionary and a firm ID that starts as Nothing.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOFirmsResponse
    Inherits Response
    <DataMember>
    Public Property firms As Dictionary(Of String, String)
    <DataMember>
    Public Property firmID As String
End Class
