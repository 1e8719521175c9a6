' Data contract carrying a branch's postal address as six string members, each serialized under
' its property name.
Imports System.Runtime.Serialization

<DataContract()>
Public Class Branch_Address
    <DataMember()> Public Property line_1 As String
    <DataMember()> Public Property line_2 As String
    <DataMember()> Public Property city As String
    <DataMember()> Public Property state As String
    <DataMember()> Public Property zip As String
    <DataMember()> Public Property county As String
End Class
