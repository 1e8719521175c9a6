' Response subtype, serialized by data contract, that carries two lists of XMLData records:
' requests and responses.
Imports System.Runtime.Serialization

<DataContract()>
Public Class DataResponse
    Inherits Response
    Sub New()
    End Sub

    <DataMember>
    Public Property requests As List(Of XMLData)
    <DataMember>
    Public Property responses As List(Of XMLData)

End Class
