' Holds one CPL jacket order record under a data contract, where only the properties marked
' DataMember take part in serialization.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

<DataContractAttribute()> _
Public Class tblGarbeTixCPLJacketOrderValue
    <DataMemberAttribute()> Public Property id As Long
    <DataMemberAttribute()> Public Property CCMasterID As Long
    <DataMemberAttribute()> Public Property ClientID As Integer
    <DataMemberAttribute()> Public Property OrderID As String
    <DataMemberAttribute()> Public Property CreatedBy As String
    ''' <summary>
    ''' DateTime is a non-nullable structure, so an unset CreatedDateTime holds DateTime.MinValue.
    ''' </summary>
    <DataMemberAttribute()> Public Property CreatedDateTime As DateTime
    ''' <summary>
    ''' These ids are kept as String although ClientID is Integer, so comparing them with numeric
    ''' ids needs an explicit conversion.
    ''' </summary>
    <DataMemberAttribute()> Public Property agentID As String
    <DataMemberAttribute()> Public Property stateID As String
    <DataMemberAttribute()> Public Property countyID As String
    <DataMemberAttribute()> Public Property transactionTypeID As String
    <DataMemberAttribute()> Public Property fileTypeID As String
    <DataMemberAttribute()> Public Property productCategoryID As String
    <DataMemberAttribute()> Public Property productTypeID As String
    <DataMemberAttribute()> Public Property branchID As String
    ''' <summary>
    ''' This defaults to False when the value is not supplied.
    ''' </summary>
    <DataMemberAttribute()> Public Property useCPLAddress As Boolean
    <DataMemberAttribute()> Public Property productCategory As String
    <DataMemberAttribute()> Public Property fileType As String
    <DataMemberAttribute()> Public Property productType As String


End Class
