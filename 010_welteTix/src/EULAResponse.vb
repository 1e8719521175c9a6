' Serializable response, extending welteTix.Response, carrying EULAText and an EULAAccepted flag.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json
Imports System.Web


<DataContract>
Public Class EULAResponse : Inherits welteTix.Response
    <DataMember>
    Public Property EULAText As String
    <DataMember>
    Public Property EULAAccepted As Boolean

End Class
