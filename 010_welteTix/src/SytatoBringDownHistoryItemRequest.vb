''' <summary>
''' Declares data-contract shapes for the bring-down workflow: a history-item request, a stored
''' history row, and the request the dialog serializes with Json.NET. Json.NET honours these
''' attributes, and since no `Name` is given, each JSON key is spelled exactly as its property.
''' </summary>
<System.Runtime.Serialization.DataContract()>
Public Class SytatoBringDownHistoryItemRequest

    <Runtime.Serialization.DataMember()> Public Property emailAddress As String = String.Empty
    <Runtime.Serialization.DataMember()> Public Property ClientID As Integer = 0
    <Runtime.Serialization.DataMember()> Public Property ccMasterID As Long = 0
    ''' <summary>
    ''' `Notes` has no initializer, so it is null until set. `NeedByDate` defaults to
    ''' `DateTime.MinValue` unless the caller assigns it.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property Notes As String
    <Runtime.Serialization.DataMember()> Public Property NeedByDate As DateTime
    ''' <summary>
    ''' A single string here, unlike the list in SytatoBringDownRequest.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property Products As String = String.Empty
    <Runtime.Serialization.DataMember()> Public Property OrderID As String = String.Empty
End Class

<System.Runtime.Serialization.DataContract()>
Public Class tblSytatoBringDownHistory

    ''' <summary>
    ''' `id` is typed `Long`, as is `ccMasterID`, while `ClientID` stays `Integer` as in the request
    ''' classes.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property id As Long = 0
    <Runtime.Serialization.DataMember()> Public Property ClientID As Integer = 0
    <Runtime.Serialization.DataMember()> Public Property ccMasterID As Long = 0
    <Runtime.Serialization.DataMember()> Public Property Notes As String
    <Runtime.Serialization.DataMember()> Public Property NeedByDate As DateTime
    <Runtime.Serialization.DataMember()> Public Property CreatedDateTime As DateTime
    <Runtime.Serialization.DataMember()> Public Property Products As String = String.Empty
    <Runtime.Serialization.DataMember()> Public Property CreatedBy As String = String.Empty
    ''' <summary>
    ''' The provider's order ID is carried as `SytatoOrderID` here, whereas the request classes name
    ''' it `OrderID` or `orderID`.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property SytatoOrderID As String = String.Empty
End Class

<System.Runtime.Serialization.DataContract()>
Public Class SytatoBringDownRequest

    <Runtime.Serialization.DataMember()> Public Property orderID As String = String.Empty
    <Runtime.Serialization.DataMember()> Public Property ClientID As Integer = 0
    ''' <summary>
    ''' Spelled `ccMasterid`, so its JSON key differs in case from the `ccMasterID` used by the
    ''' other two classes.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property ccMasterid As Long = 0
    <Runtime.Serialization.DataMember()> Public Property emailAddress As String
    <Runtime.Serialization.DataMember()> Public Property comment As String
    ''' <summary>
    ''' `Products` starts as null, so the caller must create the list before adding to it, as the
    ''' dialog does.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property Products As List(Of String)
End Class
