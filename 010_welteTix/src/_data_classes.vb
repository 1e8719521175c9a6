' Declares the serializable data contracts for an order-creation exchange: a flat request with
' identifiers, dates, flags and document IDs, and a richer title-plant order that nests parties,
' addresses, documents and a three-level fee tree. Only members marked DataMember are written,
' under their exact names, so renaming one changes the wire format. When DataContractSerializer
' reads these types it does not run constructors or initializers, so members absent from the input
' stay Nothing or zero rather than String.Empty. Option Strict Off allows implicit narrowing in
' initializers below.
Option Strict Off
Imports System.Runtime.Serialization

''' <summary>
''' Uses public fields rather than properties; DataContract serialization treats both the same.
''' Dates are plain strings, so no date format is checked here.
''' </summary>
<DataContract()> Public Class XchangeCreateRequest
    <DataMember()> Public partnerName As String = String.Empty
    <DataMember()> Public fileNo As String = String.Empty
    <DataMember()> Public clientNo As String = String.Empty
    <DataMember()> Public emailID As String = String.Empty
    <DataMember()> Public orderTypeID As Integer = 0
    <DataMember()> Public dateNeededBy As String = String.Empty
    <DataMember()> Public datesearchFrom As String = String.Empty
    <DataMember()> Public highPriority As Boolean = False
    ''' <summary>
    ''' Starts as Nothing rather than an empty list, so callers must test for Nothing before
    ''' iterating or adding IDs.
    ''' </summary>
    <DataMember()> Public documentStorageIDs As List(Of Long) = Nothing
    <DataMember()> Public Notes As String = String.Empty
    <DataMember()> Public TitleWriteOrderId As String = String.Empty
    <DataMember()> Public additionalNotificationEmail As String = String.Empty
End Class

''' <summary>
''' Order payload that groups parties, the property address, documents, critical items and fees.
''' Every list starts as Nothing until a caller assigns one.
''' </summary>
<DataContract()> Public Class TitlePlantCreate
    <DataMember()> Public Property orderFunc As String = String.Empty
    <DataMember()> Public Property clientNo As String = String.Empty
    <DataMember()> Public Property orderTypeID As Integer = 0
    <DataMember()> Public Property orderTypeDescription As String = String.Empty
    <DataMember()> Public Property neededBy As String = String.Empty
    <DataMember()> Public Property searchStartDate As String = String.Empty
    <DataMember()> Public Property highPriority As Boolean = False
    <DataMember()> Public Property parties As List(Of Party) = Nothing
    <DataMember()> Public Property propertyAddress As Address1 = Nothing
    <DataMember()> Public Property additionalInfo As Additionalinfo = Nothing
    <DataMember()> Public Property documents As List(Of document) = Nothing
    <DataMember()> Public Property criticalItemsList As List(Of CriticalItems) = Nothing
    <DataMember()> Public Property notes As String = String.Empty
    <DataMember()> Public Property underwriterClientID As Integer = 0
    ''' <summary>
    ''' Unlike the other strings these have no initializer, so a new instance holds Nothing here.
    ''' </summary>
    <DataMember()> Public Property buyerNames As String
    <DataMember()> Public Property sellerNames As String
    <DataMember()> Public Property isPropertyInformantReport As Boolean = False
    <DataMember()> Public Property paidClosingCost As Boolean = False
    <DataMember()> Public Property ClosingCostType As Boolean = False
    ''' <summary>
    ''' Single amounts default to 0 and carry single-precision rounding, unlike the Decimal amounts
    ''' on Party.
    ''' </summary>
    <DataMember()> Public Property closingCostAmount As Single
    <DataMember()> Public Property totalCommissionAmount As Single
    <DataMember()> Public Property Fees As List(Of Fee)
    <DataMember()> Public Property existingProperty As Boolean = False
End Class

<DataContract()> Public Class Fee
    <DataMember()> Public Property Name As String
    <DataMember()> Public Property Count As Integer
    ''' <summary>
    ''' Count is set independently of Fees and nothing here keeps it equal to Fees.Count.
    ''' </summary>
    <DataMember()> Public Property Fees As List(Of Fee1)
End Class

<DataContract()> Public Class Fee1
    <DataMember()> Public Property Description As String
    <DataMember()> Public Property BuyerAmount As Single
    <DataMember()> Public Property SellerAmount As Single
    <DataMember()> Public Property BuyerPercent As Single
    <DataMember()> Public Property SellerPercent As Single
    ''' <summary>
    ''' The second level of the fee tree; each ChildFee repeats the same amount and percent fields.
    ''' </summary>
    <DataMember()> Public Property ChildFees As List(Of ChildFee)
End Class

<DataContract()> Public Class ChildFee
    <DataMember()> Public Property Description As String
    <DataMember()> Public Property BuyerAmount As Single
    <DataMember()> Public Property SellerAmount As Single
    <DataMember()> Public Property BuyerPercent As Single
    <DataMember()> Public Property SellerPercent As Single
    ''' <summary>
    ''' The element type is Object, so the contract fixes no type for the third level. Non-primitive
    ''' entries need known types supplied to the serializer to round-trip.
    ''' </summary>
    <DataMember()> Public Property ChildFees As List(Of Object)
End Class

''' <summary>
''' Shared by TitlePlantCreate.propertyAddress and Party.Address, so a change to its members affects
''' both places.
''' </summary>
<DataContract()> Public Class Address1
    <DataMember()> Public Property street As String = String.Empty
    <DataMember()> Public Property city As String = String.Empty
    <DataMember()> Public Property state As String = String.Empty
    <DataMember()> Public Property zipcode As String = String.Empty
    <DataMember()> Public Property parcelid As String = String.Empty
    <DataMember()> Public Property county As String = String.Empty
    <DataMember()> Public Property shortLegalDescription As String = String.Empty
    <DataMember()> Public Property ownerName As String = String.Empty
    <DataMember()> Public Property orderCreatedBy As String = String.Empty
End Class

<DataContract()> Public Class Party
    <DataMember()> Public Property partytype As String = String.Empty
    <DataMember()> Public Property name As String = String.Empty
    <DataMember()> Public Property firstname As String = String.Empty
    <DataMember()> Public Property middlename As String = String.Empty
    <DataMember()> Public Property lastname As String = String.Empty
    <DataMember()> Public Property homephone As String = String.Empty
    <DataMember()> Public Property cellphone As String = String.Empty
    <DataMember()> Public Property email As String = String.Empty
    <DataMember()> Public Property Address As Address1 = Nothing
    <DataMember()> Public Property PartySubType As String = String.Empty
    <DataMember()> Public Property contact As String = String.Empty
    <DataMember()> Public Property SSN As String = String.Empty
    ''' <summary>
    ''' Nullable, so Nothing stands for an unknown birth date rather than a default date.
    ''' </summary>
    <DataMember()> Public Property dateOfBirth As Date? = Nothing
    ''' <summary>
    ''' 0.0 is a Double literal implicitly converted to Decimal, which Option Strict Off permits.
    ''' </summary>
    <DataMember()> Public Property agentPercentage As Decimal = 0.0
    <DataMember()> Public Property brokerageFee As Decimal = 0.0
End Class
