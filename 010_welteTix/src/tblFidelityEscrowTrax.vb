' Defines serializable data contracts for a response that returns a list of records, each carrying
' a client, period, creator, creation time, document name and bank account id.
Imports System.Runtime.Serialization

<DataContract()>
Public Class EscrowTraxOrders
    Inherits Response

    <DataMember()>
    Public Property orders As List(Of tblFidelityEscrowTrax)

End Class

<DataContract()>
Public Class tblFidelityEscrowTrax
    <DataMember()>
    Public Property id() As Long
    <DataMember()>
    Public Property ClientID() As Integer
    <DataMember()>
    Public Property ReconPeriod() As String
    <DataMember()>
    Public Property CreatedBy() As String
    ''' <summary>
    ''' Kept as a string, so the serializer does no date parsing or time zone conversion.
    ''' </summary>
    <DataMember()>
    Public Property CreatedDateTime() As String
    <DataMember()>
    Public Property DocumentName() As String
    <DataMember()>
    Public Property bankAccountId() As String


End Class
