' Serializable pairing of a user name with a selection flag.
Imports System.Runtime.Serialization
<DataContract()>
Public Class WFUsers

    <DataMember> Public Property selected As Boolean
    <DataMember> Public Property User As String

End Class
