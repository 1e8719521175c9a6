' Defines the data contracts for a search request, its response and the status entries that
' response carries, plus a record of a note linked to a file number. Each class is marked for
' data-contract serialization, and only its DataMember properties are sent. The request and
' response constructors give string members empty values so that freshly built objects do not
' carry Nothing. The serializer does not run these constructors when it deserializes, so members
' missing from incoming data stay Nothing or zero.
Imports System.Runtime.Serialization
<DataContract()>
Public Class JALROVIORequestSearchRequest

    ''' <summary>
    ''' Sets all 18 string properties to empty and both integer ids to 0. The array, list and date
    ''' properties are not touched: municipalSearchTypesId, optionalDocumentStorageID and
    ''' BuyersellerSSN start as Nothing, and dueDate and neededBy start at Date's default of year 1.
    ''' </summary>
    Public Sub New()
        fileNo = String.Empty
        orderId = String.Empty
        transactionTypeId = 0
        businessSegmentTypeId = 0
        productIdCode = String.Empty
        productId = String.Empty
        productDescr = String.Empty
        propertyType = String.Empty
        searchTypeId = String.Empty
        copyTypeID = String.Empty
        notificationEmail = String.Empty
        Notes = String.Empty
        disclaimerAccepted = False
        emailID = String.Empty
        officeID = String.Empty
        underWriterCode = String.Empty
        clientNo = String.Empty
        StateCode = String.Empty
        updateType = String.Empty
        firmID = String.Empty
        firmName = String.Empty
    End Sub

    <DataMember()>
    Public Property fileNo As String

    <DataMember()>
    Public Property orderId As String

    <DataMember()>
    Public Property transactionTypeId As Integer

    <DataMember()>
    Public Property businessSegmentTypeId As Integer

    <DataMember()>
    Public Property productIdCode As String

    <DataMember()>
    Public Property productId As String

    <DataMember()>
    Public Property productDescr As String

    <DataMember()>
    Public Property propertyType As String

    <DataMember()>
    Public Property municipalSearchTypesId As String()

    ''' <summary>
    ''' The constructor leaves this alone, so a request built in code without setting it sends
    ''' Date.MinValue. neededBy behaves the same way.
    ''' </summary>
    <DataMember()>
    Public Property dueDate As Date

    <DataMember()>
    Public Property searchTypeId As String

    <DataMember()>
    Public Property copyTypeID As String

    <DataMember()>
    Public Property notificationEmail As String

    <DataMember()>
    Public Property Notes As String

    <DataMember()>
    Public Property neededBy As Date

    <DataMember()>
    Public Property disclaimerAccepted As Boolean

    ''' <summary>
    ''' Starts as Nothing, so callers must create the list before adding ids.
    ''' </summary>
    <DataMember()>
    Public Property optionalDocumentStorageID As List(Of Long)

    <DataMember()>
    Public Property emailID As String

    <DataMember()>
    Public Property officeID As String

    <DataMember()>
    Public Property underWriterCode As String

    <DataMember()>
    Public Property clientNo As String

    <DataMember()>
    Public Property StateCode As String

    <DataMember()>
    Public Property updateType As String

    <DataMember()>
    Public Property firmID As String

    <DataMember()>
    Public Property firmName As String

    <DataMember()>
    Public Property BuyersellerSSN As List(Of BSINFOSSN)

End Class

<DataContract()>
Public Class JALROVIORequestSearchResponse
    Inherits Response

    ''' <summary>
    ''' Only the two strings get empty defaults, so status stays Nothing until a caller assigns an
    ''' array.
    ''' </summary>
    Public Sub New()
        orderNumber = String.Empty
        orderStatus = String.Empty
    End Sub

    <DataMember()>
    Public Property status As STATUS()

    <DataMember()>
    Public Property orderNumber As String

    <DataMember()>
    Public Property orderStatus As String

End Class


<DataContract()>
Public Class STATUS

    ''' <summary>
    ''' Sets all four strings to empty, so a STATUS built in code serializes as empty text and not
    ''' null.
    ''' </summary>
    Public Sub New()
        StatusCode = String.Empty
        StatusConditionDescription = String.Empty
        StatusDescription = String.Empty
        StatusName = String.Empty
    End Sub

    <DataMember()>
    Public Property StatusCode As String

    <DataMember()>
    Public Property StatusConditionDescription As String

    <DataMember()>
    Public Property StatusDescription As String

    <DataMember()>
    Public Property StatusName As String

End Class

''' <summary>
''' Has no constructor, so a new instance starts with Nothing strings, zero ids, Date.MinValue for
''' CreatedDateTime and Active set to False.
''' </summary>
<DataContract()>
Public Class tblNoteBetweenPlayerAndSettlementAgent

    <DataMember()>
    Public Property id As Integer

    <DataMember()>
    Public Property ClientID As Integer

    <DataMember()>
    Public Property CCMasterID As Long

    <DataMember()>
    Public Property FileNo As String

    <DataMember()>
    Public Property CreatedBy As String

    <DataMember()>
    Public Property CreatedDateTime As Date

    <DataMember()>
    Public Property Recipient As String

    <DataMember()>
    Public Property Message As String

    <DataMember()>
    Public Property Player As String

    <DataMember()>
    Public Property CreatedByEmailAddress As String

    <DataMember()>
    Public Property Active As Boolean

End Class
