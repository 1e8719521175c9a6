' Holds one buyer or seller information sheet as a plain data-contract record for serialization.
' It carries the property address, the party's contact and personal answers, first and second
' lender and association contacts, forwarding and post-closing addresses, and up to three
' authorized corporate signors. It has no logic: every member is an auto-property, so callers fill
' and read fields directly, in no required order.
Imports System.Runtime.Serialization

''' <summary>
''' With DataContract, the DataContractSerializer writes only members marked DataMember; with no
''' Order given, members are written alphabetically, not in declaration order.
''' </summary>
<DataContract()>
Public Class tblBuyerSellerInformationSheet

    ''' <summary>
    ''' A non-nullable Long, so an unassigned record carries 0 here rather than Nothing.
    ''' </summary>
    <DataMember()> Public Property id As Long
    <DataMember()> Public Property PropertyStreet As String
    <DataMember()> Public Property PropertyCity As String
    <DataMember()> Public Property PropertyState As String
    <DataMember()> Public Property PropertyZip As String
    <DataMember()> Public Property PlayerType As String
    <DataMember()> Public Property PlayerFirstName As String
    <DataMember()> Public Property PlayerMiddleInitial As String
    <DataMember()> Public Property PlayerLastName As String
    <DataMember()> Public Property PlayerCellPhone As String
    <DataMember()> Public Property PlayerWorkPhone As String
    <DataMember()> Public Property PlayerHomePhone As String
    <DataMember()> Public Property PlayerEmailAddress As String
    <DataMember()> Public Property PlayerSSN As String
    <DataMember()> Public Property PlayerMaritalStatus As String
    ''' <summary>
    ''' These questionnaire answers are free strings, so this class enforces no format or allowed
    ''' values; any checking must happen where they are produced or read.
    ''' </summary>
    <DataMember()> Public Property PlayerMailAwayAttendingClosing As String
    <DataMember()> Public Property PlayerPowerOfAttorney As String
    <DataMember()> Public Property PlayerUSCitizen As String
    <DataMember()> Public Property PlayerNameTitleHeld As String
    <DataMember()> Public Property PlayerPropertyPrimaryResidence As String
    <DataMember()> Public Property PlayerBuyerForwardEmailAddress As String
    <DataMember()> Public Property PlayerGettingLoan As String
    <DataMember()> Public Property PlayerLenderContactPhoneNumber As String
    <DataMember()> Public Property PlayerLenderContactEmailAddress As String
    <DataMember()> Public Property PlayerPropertyMobileHome As String
    <DataMember()> Public Property PlayerDivorceOrBanruptcy As String
    <DataMember()> Public Property PlayerFederalTaxLiens As String
    ''' <summary>
    ''' A non-nullable DateTime, so a record that never sets it carries DateTime.MinValue.
    ''' </summary>
    <DataMember()> Public Property CreatedDateTime As DateTime
    ''' <summary>
    ''' A non-nullable Integer that defaults to 0 when not assigned.
    ''' </summary>
    <DataMember()> Public Property ClientID As Integer

    ''' <summary>
    ''' Nullable Booleans keep three states: Nothing for unanswered, separate from an explicit
    ''' False, and the serializer writes Nothing as a nil element.
    ''' </summary>
    <DataMember()> Public Property speakEnglish As Boolean?
    <DataMember()> Public Property active As Boolean?
    <DataMember()> Public Property PlayerAttendingClosing As Boolean?
    <DataMember()> Public Property PlayerLenderName As String
    <DataMember()> Public Property PlayerLenderContactName As String
    ''' <summary>
    ''' Kept as a string, so leading zeros and non-digit characters survive unchanged.
    ''' </summary>
    <DataMember()> Public Property PlayerLenderFullAccountNumber As String
    ''' <summary>
    ''' The Second-prefixed lender fields mirror the first lender fields above for a second lender;
    ''' each one may be left Nothing when there is none.
    ''' </summary>
    <DataMember()> Public Property PlayerSecondLenderContactPhoneNumber As String
    <DataMember()> Public Property PlayerSecondLenderContactEmailAddress As String
    <DataMember()> Public Property PlayerSecondLenderName As String
    <DataMember()> Public Property PlayerSecondLenderContactName As String
    <DataMember()> Public Property PlayerSecondLenderFullAccountNumber As String
    <DataMember()> Public Property PlayerNewAddressAfterClosing As String
    <DataMember()> Public Property PlayerHOCAManagementCompany As String
    <DataMember()> Public Property PlayerHOCAContactNumber As String
    <DataMember()> Public Property PlayerSecondHOCAManagementCompany As String
    <DataMember()> Public Property PlayerSecondHOCAContactNumber As String
    ''' <summary>
    ''' Nullable, so a sheet can exist with no value in this field at all.
    ''' </summary>
    <DataMember()> Public Property CCMasterID As Long?
    <DataMember()> Public Property PlayerBuyerForwardStreetAddress As String
    <DataMember()> Public Property PlayerBuyerForwardCity As String
    <DataMember()> Public Property PlayerBuyerForwardState As String
    <DataMember()> Public Property PlayerBuyerForwardZip As String
    <DataMember()> Public Property PlayerNewStreetAddressAfterClosing As String
    <DataMember()> Public Property PlayerNewCityAfterClosing As String
    <DataMember()> Public Property PlayerNewStateAfterClosing As String
    <DataMember()> Public Property PlayerNewZipAfterClosing As String
    ''' <summary>
    ''' When Nothing, the corporate status is unanswered, not the same as False.
    ''' </summary>
    <DataMember()> Public Property IsCorporatePlayer As Boolean?
    <DataMember()> Public Property StateIncorporatedIn As String
    <DataMember()> Public Property IsSignorCorporation As Boolean?
    ''' <summary>
    ''' Signor data is held in numbered slots 1 to 3 instead of a collection, so a fourth signor has
    ''' no place in this record.
    ''' </summary>
    <DataMember()> Public Property SignorCorporationCompanyName1 As String
    <DataMember()> Public Property SignorCorporationCompanyName2 As String
    <DataMember()> Public Property AuthorizedSignorName1 As String
    <DataMember()> Public Property AuthorizedSignorTitle1 As String
    <DataMember()> Public Property AuthorizedSignorCellPhone1 As String
    ''' <summary>
    ''' The email for slot 1 has no numeric suffix, unlike the slot 2 and 3 emails.
    ''' </summary>
    <DataMember()> Public Property AuthorizedSignorEmailAddress As String
    <DataMember()> Public Property AuthorizedSignorName2 As String
    <DataMember()> Public Property AuthorizedSignorTitle2 As String
    <DataMember()> Public Property AuthorizedSignorCellPhone2 As String
    <DataMember()> Public Property AuthorizedSignorEmailAddress2 As String
    <DataMember()> Public Property AuthorizedSignorName3 As String
    <DataMember()> Public Property AuthorizedSignorTitle3 As String
    <DataMember()> Public Property AuthorizedSignorCellPhone3 As String
    <DataMember()> Public Property SignorCorporationCompanyName3 As String
    <DataMember()> Public Property AuthorizedSignorEmailAddress3 As String
    ''' <summary>
    ''' Both ordering values are nullable, so any code that sorts on them must handle Nothing.
    ''' </summary>
    <DataMember()> Public Property sortOrder As Integer?
    <DataMember()> Public Property corpOrder As Integer?

End Class
