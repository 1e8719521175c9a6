' Carries one title plant request as a data contract. It shares its ID, number, client, status,
' creation and isTitleRequest members with tblTitlePlantRequest, and adds RequestContent and
' fileNumberAcceptedByTitleAgent.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class TitlePlantOrder

    <DataMember()> Public Property TitlePlantRequestID As Long = 0
    <DataMember()> Public Property OrderNumber As String = String.Empty
    ''' <summary>
    ''' Assigning Nothing to a Long or Integer gives 0, so CCMasterID and ClientID start at 0, like
    ''' TitlePlantRequestID.
    ''' </summary>
    <DataMember()> Public Property CCMasterID As Long = Nothing
    <DataMember()> Public Property ClientID As Integer = Nothing
    <DataMember()> Public Property UnderWriterClientID As Integer = 0
    <DataMember()> Public Property RequestType As String = String.Empty
    <DataMember()> Public Property OrderStatus As String = String.Empty
    <DataMember()> Public Property CreatedBy As String = String.Empty
    <DataMember()> Public Property CreatedDateTime As Date
    <DataMember()> Public Property UpdateInCC As Boolean = False
    <DataMember()> Public Property isTitleRequest As Boolean = False
    <DataMember()> Public Property RequestContent As String = String.Empty
    <DataMember()> Public Property fileNumberAcceptedByTitleAgent As String = String.Empty


End Class
