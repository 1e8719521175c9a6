' Data contracts for the two sides of a transaction, Buyer and Seller, with the same members: an
' entity name, first, middle and last names for up to two people, a vesting string and a
' relationship.
Imports System.Runtime.Serialization

<DataContract()> Public Class Buyer

    <DataMember()> Public Property EntityName As String
    <DataMember()> Public Property Name1First As String
    <DataMember()> Public Property Name1Middle As String
    <DataMember()> Public Property Name1Last As String
    <DataMember()> Public Property Name2First As String
    <DataMember()> Public Property Name2Middle As String
    <DataMember()> Public Property Name2Last As String
    <DataMember()> Public Property Vesting As String
    <DataMember()> Public Property Relationship As String

End Class

''' <summary>
''' Seller repeats Buyer's members one for one but shares no base type with it, so a change to one
''' class does not reach the other.
''' </summary>
<DataContract()> Public Class Seller

    <DataMember()> Public Property EntityName As String
    <DataMember()> Public Property Name1First As String
    <DataMember()> Public Property Name1Middle As String
    <DataMember()> Public Property Name1Last As String
    <DataMember()> Public Property Name2First As String
    <DataMember()> Public Property Name2Middle As String
    <DataMember()> Public Property Name2Last As String
    <DataMember()> Public Property Vesting As String
    <DataMember()> Public Property Relationship As String

End Class
