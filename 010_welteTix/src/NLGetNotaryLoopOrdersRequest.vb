' Defines a request naming a file, client and user email, and a response returning orders as
' tblNotaryLoop rows with ids, status, creator and creation time. Members are serialized under
' their exact property names, so renaming one changes the contract.
Imports System.Runtime.Serialization


<DataContract>
Public Class NLGetNotaryLoopOrdersRequest
    <DataMember>
    Public Property fileNo As String = String.Empty
    <DataMember>
    Public Property clientNo As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty 'user email id
End Class
<DataContract>
    Public Class NLGetNotaryLoopOrdersResponse
        Inherits Response
    ''' <summary>
    ''' Nothing until filled, so check it before iterating.
    ''' </summary>
    <DataMember>
    Public Property orders As List(Of tblNotaryLoop) = Nothing
End Class
<DataContract>
Public Class tblNotaryLoop
        ''' <summary>
        ''' Assigning Nothing to an Integer gives 0, so an unset ID reads as 0; CCMasterID and
        ''' ClientID behave the same way.
        ''' </summary>
        <DataMember>
        Public Property ID As Integer = Nothing
        <DataMember>
        Public Property NLOrderID As String = String.Empty
        <DataMember>
        Public Property CCMasterID As Long = Nothing
        <DataMember>
        Public Property ClientID As Integer = Nothing
        <DataMember>
        Public Property OrderStatus As String = String.Empty
        <DataMember>
    Public Property userID As String = String.Empty
        <DataMember>
        Public Property CreatedDateTime As DateTime
        <DataMember>
        Public Property CreatedBy As String = String.Empty
End Class
