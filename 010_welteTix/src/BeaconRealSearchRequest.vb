' Defines the nested request body for a search order. BeaconRealSearchRequest is the root and
' holds one loan, one property with its address, and a list of consumers, each with a mailing
' address. Every class carries DataContract, and each property carries DataMember with no Name. As
' a result, DataContract-aware serializers, Json.NET among them, use the property names exactly as
' written for the keys, so renaming a property changes the wire format.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

<DataContractAttribute()> _
Public Class BeaconRealSearchLoan
    <DataMemberAttribute()> Public Property loanAmount As Integer
End Class

<DataContractAttribute()> _
Public Class BeaconRealSearchAddress
    <DataMemberAttribute()> Public Property address1 As String
    <DataMemberAttribute()> Public Property city As String
    <DataMemberAttribute()> Public Property state As String
    <DataMemberAttribute()> Public Property zipCode As String
End Class

<DataContractAttribute()> _
Public Class BeaconRealSearchProperty
    <DataMemberAttribute()> Public Property address As BeaconRealSearchAddress
    <DataMemberAttribute()> Public Property propertyTypeId As Integer
End Class

<DataContractAttribute()> _
Public Class BeaconRealSearchMailingAddress
    ''' <summary>
    ''' This class has the same four fields as BeaconRealSearchAddress but is a separate type, so an
    ''' instance of one cannot be assigned where the other is expected.
    ''' </summary>
    <DataMemberAttribute()> Public Property address1 As String
    <DataMemberAttribute()> Public Property city As String
    <DataMemberAttribute()> Public Property state As String
    <DataMemberAttribute()> Public Property zipCode As String
End Class

<DataContractAttribute()> _
Public Class BeaconRealSearchConsumer
    <DataMemberAttribute()> Public Property firstName As String
    <DataMemberAttribute()> Public Property lastName As String
    <DataMemberAttribute()> Public Property consumerTypeId As Integer
    <DataMemberAttribute()> Public Property consumerRoleId As Integer
    <DataMemberAttribute()> Public Property mailingAddress As BeaconRealSearchMailingAddress
End Class

<DataContractAttribute()> _
Public Class BeaconRealSearchRequest

    ''' <summary>
    ''' Integer members are value types, so any that are left unset are still written, as 0, rather
    ''' than omitted.
    ''' </summary>
    <DataMemberAttribute()> Public Property flueidDecisionProductTypeId As Integer
    <DataMemberAttribute()> Public Property teamId As Integer
    ''' <summary>
    ''' Lists and nested objects stay Nothing until they are assigned, so callers must create them
    ''' before adding rulesetIds or consumers.
    ''' </summary>
    <DataMemberAttribute()> Public Property rulesetIds As List(Of Integer)
    <DataMemberAttribute()> Public Property transactionTypeId As Integer
    <DataMemberAttribute()> Public Property clientOrderReference As String
    <DataMemberAttribute()> Public Property searchTypeId As Integer
    <DataMemberAttribute()> Public Property productTypeId As Integer
    <DataMemberAttribute()> Public Property loan As BeaconRealSearchLoan
    ''' <summary>
    ''' The brackets escape the VB keyword Property, and the serialized key is still property.
    ''' </summary>
    <DataMemberAttribute()> Public Property [property] As BeaconRealSearchProperty
    <DataMemberAttribute()> Public Property consumers As List(Of BeaconRealSearchConsumer)
    <DataMemberAttribute()> Public Property orderId As Integer
    <DataMemberAttribute()> Public Property includeDocumentBinary As Boolean
End Class
