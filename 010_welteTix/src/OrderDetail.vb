' Holds one escrow transaction's summary as a data contract. Every property is a DataMember, and
' the nullable dates serialize as null while unset.
Imports System.Runtime.Serialization
<DataContract>
Public Class OrderDetail
    <DataMember()>
    Public Property SafeEscrowID As Integer
    <DataMember()>
    Public Property TransactionID As Guid
    <DataMember()>
    Public Property CreatedBy As String
    <DataMember()>
    Public Property CreatedDate As Date?
    <DataMember()>
    Public Property TransactionStatus As String
    <DataMember()>
    Public Property LastPulledDate As Date?
    <DataMember()>
    Public Property FinalLedgerDate As Date?
End Class
