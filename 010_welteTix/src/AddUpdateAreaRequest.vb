' Serializable request shape carrying a list of areas, each paired with user names and a Boolean
' flag.
Imports System.Runtime.Serialization
<DataContract>
Public Class AddUpdateAreaRequest
    <DataMember> Public areas As List(Of Arearequest)

End Class
<DataContract>
Public Class Arearequest
    <DataMember> Public area As tlkpArea
    <DataMember> Public updateUsers As Boolean
    <DataMember> Public users As List(Of String)

End Class
