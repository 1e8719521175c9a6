' Reply data contract holding a result string and an errors string, both starting empty.
Imports System.Runtime.Serialization

<DataContract()>
Public Class OrderExpressWithOrWithoutInformantResponse
    <DataMember()>
    Public Property result As String = String.Empty

    <DataMember()>
    Public Property errors As String = String.Empty

End Class
