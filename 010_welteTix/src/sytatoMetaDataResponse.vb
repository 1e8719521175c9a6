' Declares the data contracts exchanged with the Sytato service: an agency metadata response,
' standalone list responses for secondary agencies, approved attorneys, settlement companies and
' settlement agencies, a filter request, and the result of a CPL order. Only members marked
' DataMember are serialized, and each wire name is the class or property name, so renaming either
' changes the contract. The agency metadata reuses the attorney, secondary agency and settlement
' agency classes, so editing one changes both the metadata and its standalone list. No list is
' created by these classes, so a list missing from the payload stays Nothing.
Imports System.Runtime.Serialization

<DataContract()>
Public Class sytatoMetaDataResponse
    Inherits Response

    <DataMember()>
    Public Property lAgency As List(Of sytatoAgency)

End Class

<DataContract()>
Public Class sytatoAgency

    <DataMember()>
    Public Property agencyName As String

    <DataMember()>
    Public Property agencyID As String

    <DataMember()>
    Public Property lPropertyTypes As List(Of String)

    <DataMember()>
    Public Property lTransactionTypes As List(Of String)

    <DataMember()>
    Public Property lContractedCounties As List(Of String)

    <DataMember()>
    Public Property lLocations As List(Of String)

    <DataMember()>
    Public Property lBranches As List(Of String)

    <DataMember()>
    Public Property lProducts As List(Of String)

    <DataMember()>
    Public Property lProductsCPLProductActions As List(Of String)

    <DataMember()>
    Public Property lProductsCPLVoidReasons As List(Of String)

    ''' <summary>
    ''' Covered parties name their attorney, secondary agency and settlement company as plain
    ''' strings, not as the nested attorney and agency objects listed below.
    ''' </summary>
    <DataMember()>
    Public Property lProductsCPLCoveredParties As List(Of SytatoAccessIntegrationNewCoveredParties)

    <DataMember()>
    Public Property lProductsJacketProductActions As List(Of String)

    <DataMember()>
    Public Property lProductsJacketVoidReasons As List(Of String)

    <DataMember()>
    Public Property lProductsJacketFormNames As List(Of String)

    <DataMember()>
    Public Property appAttorney As List(Of sytatoApprovedAttorney)

    <DataMember()>
    Public Property secAgency As List(Of sytatoSecondaryAgency)

    <DataMember()>
    Public Property setlAgency As List(Of sytatoSettlementAgency)

End Class

<DataContract()>
Public Class sytatoSecondaryAgencyResponse
    ''' <summary>
    ''' Unlike most responses here, this class does not inherit Response and carries its own
    ''' hasErrors and errorMessage, so callers read those fields directly.
    ''' </summary>
    <DataMember()>
    Public Property hasErrors As Boolean

    <DataMember()>
    Public Property errorMessage As String

    <DataMember()>
    Public Property sytatoSecondaryAgencyList As List(Of sytatoSecondaryAgency)

End Class

<DataContract()>
Public Class sytatoSecondaryAgency

    <DataMember()>
    Public Property DisplayName As String

    <DataMember()>
    Public Property Name As String

    <DataMember()>
    Public Property AddressLine1 As String

    <DataMember()>
    Public Property AddressLine2 As String

    <DataMember()>
    Public Property City As String

    <DataMember()>
    Public Property State As String

    <DataMember()>
    Public Property Zip As String

    ''' <summary>
    ''' UsageCount travels as a String, so ranking by usage needs a parse first: compared as text,
    ''' "10" sorts before "9".
    ''' </summary>
    <DataMember()>
    Public Property UsageCount As String

    ''' <summary>
    ''' A Favorite missing from the payload deserializes as False.
    ''' </summary>
    <DataMember()>
    Public Property Favorite As Boolean

End Class

<DataContract()>
Public Class sytatoApprovedAttorneyResponse
    Inherits Response

    <DataMember()>
    Public Property sytatoApprovedAttorneyList As List(Of sytatoApprovedAttorney)

End Class

<DataContract()>
Public Class sytatoApprovedAttorney

    <DataMember()>
    Public Property DisplayName As String

    <DataMember()>
    Public Property ApprovedAttorneyName As String

    <DataMember()>
    Public Property IndividualAttorneyName As String

    <DataMember()>
    Public Property AddressLine1 As String

    <DataMember()>
    Public Property AddressLine2 As String

    <DataMember()>
    Public Property City As String

    <DataMember()>
    Public Property State As String

    <DataMember()>
    Public Property Zip As String

    <DataMember()>
    Public Property Country As String

    <DataMember()>
    Public Property UsageCount As String

    <DataMember()>
    Public Property Favorite As Boolean
End Class

<DataContract()>
Public Class sytatoFilterRequest
    <DataMember()>
    Public Property emailAddress As String
    ''' <summary>
    ''' ClientID and CCMasterID are value types, so a request that leaves them unset sends 0 rather
    ''' than omitting them.
    ''' </summary>
    <DataMember()>
    Public Property ClientID As Integer
    <DataMember()>
    Public Property CCMasterID As Long
    <DataMember()>
    Public Property Name As String
    <DataMember()>
    Public Property Address As String
    <DataMember()>
    Public Property City As String
    <DataMember()>
    Public Property State As String
    <DataMember()>
    Public Property Zip As String
End Class

<DataContract()>
Public Class SytatoAccessIntegrationNewCoveredParties

    <DataMember()>
    Public Property CoveredPartyType As String

    <DataMember()>
    Public Property ApprovedAttorney As String

    <DataMember()>
    Public Property SecondaryAgency As String

    <DataMember()>
    Public Property SettlementCompany As String

    <DataMember()>
    Public Property PrintAttorney As String

    <DataMember()>
    Public Property CPLForms As List(Of String)

End Class

<DataContract()>
Public Class SytatoAccessIntegrationNewCPLResponse

    <DataMember()>
    Public Property FileType As String

    <DataMember()>
    Public Property DocumentIdentifier As String

    <DataMember()>
    Public Property EncodeType As String

    <DataMember()>
    Public Property FileName As String

    ''' <summary>
    ''' The document content is held as a String rather than a byte array, and FileType and
    ''' EncodeType describe it.
    ''' </summary>
    <DataMember()>
    Public Property bytesReturned As String

    ''' <summary>
    ''' success reads in the opposite sense to hasErrors in the list responses: True means the order
    ''' went through.
    ''' </summary>
    <DataMember()>
    Public Property success As Boolean

    <DataMember()>
    Public Property errorMessage As String

    <DataMember()>
    Public Property orderID As String

    <DataMember()>
    Public Property orderNumber As String

    <DataMember()>
    Public Property xml As String

End Class

<DataContract()>
Public Class sytatoSettlementCompanyResponse
    <DataMember()>
    Public Property hasErrors As Boolean

    <DataMember()>
    Public Property errorMessage As String

    ''' <summary>
    ''' The wire name stays sytatoSecondaryAgencyList even though the items are
    ''' sytatoSettlementCompany, so readers of this response must look for that key.
    ''' </summary>
    <DataMember()>
    Public Property sytatoSecondaryAgencyList As List(Of sytatoSettlementCompany)

End Class

''' <summary>
''' A settlement agency of the user's Sytato account, as GetAllSettlementAgencies and the metadata
''' list them: the CPL agency drop-down shows agencyName and keeps agencyID.
''' </summary>
<DataContract()>
Public Class sytatoSettlementAgency
    <DataMember()>
    Public Property agencyName As String

    <DataMember()>
    Public Property agencyID As String
End Class

<DataContract()>
Public Class sytatoSettlementAgencyResponse
    Inherits Response

    ''' <summary>
    ''' Inherits Response, unlike sytatoSettlementCompanyResponse, and declares no error fields of
    ''' its own.
    ''' </summary>
    <DataMember()>
    Public Property settlementAgencyList As List(Of sytatoSettlementAgency)
End Class
