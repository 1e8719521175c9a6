' Nested serializable contracts. The response wraps one DisbursementFile, which holds string
' identifiers and an array of DisbursementLiens entries. Each entry carries an integer item number
' and status strings.
Imports System.Runtime.Serialization

<DataContract()>
Public Class GetFileStatusResponse

    <DataMember>
    Public Property DisbursementFile As DisbursementFile

End Class

<DataContract()>
Public Class DisbursementFile

    <DataMember>
    Public Property ProviderFileIdentifier As String
    <DataMember>
    Public Property DisbursementFileNumber As String
    ''' <summary>
    ''' OrderNo is a String here, unlike the Integer OrderNo in GetFileManagementResponse.
    ''' </summary>
    <DataMember>
    Public Property OrderNo As String
    <DataMember>
    Public Property SettlementAgency As String
    ''' <summary>
    ''' The array can be Nothing when the payload lacks this member, so check it before iterating.
    ''' </summary>
    <DataMember>
    Public Property DisbursementLiens As DisbursementLiens()

End Class

<DataContract()>
Public Class DisbursementLiens

    <DataMember>
    Public Property ProviderLienIdentifier As String
    <DataMember>
    Public Property OrderItemNo As Integer
    <DataMember>
    Public Property Status As String
    ''' <summary>
    ''' StatuExt is the serialized member name exactly as spelled, so renaming the property changes
    ''' the contract.
    ''' </summary>
    <DataMember>
    Public Property StatuExt As String
    <DataMember>
    Public Property CreatedBy As String

End Class
