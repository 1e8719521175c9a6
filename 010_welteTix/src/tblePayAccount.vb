' Holds one payment account record, with bank details, creator and owning client ID, as a
' serializable data contract.
Imports System.Runtime.Serialization

''' <summary>
''' Under DataContract, only properties tagged DataMember are serialized, so any added property
''' needs that attribute too.
''' </summary>
<DataContract()> _
Public Class tblePayAccount
    <DataMember()> _
    Public Property ID As Integer

    <DataMember()> _
    Public Property Nickname As String

    <DataMember()> _
    Public Property BankName As String

    <DataMember()> _
    Public Property RoutingNum As String

    <DataMember()> _
    Public Property AccountNo As String

    <DataMember()> _
    Public Property CreatedBy As String

    <DataMember()>
    Public Property CreatedDate As Date

    <DataMember()>
    Public Property ClientID As Integer

End Class
