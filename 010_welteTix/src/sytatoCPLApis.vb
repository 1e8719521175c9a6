' Declares three data holders with no behavior: a settlement company record marked for
' data-contract serialization, a request record bundling identifiers, option strings and optional
' attorney, secondary agency and settlement company records with matching flags, and a void result
' carrying a success flag with two text fields.
Imports System.Net.Http
Imports System.Web.Script.Serialization
Imports System.Security.Cryptography
Imports Newtonsoft.Json
Imports System.Net.Http.Headers
Imports System.IO.Compression
Imports IxmeFen.sytatoCPLESigningRequest
Imports Newtonsoft.Json.Linq
Imports CefSharp

''' <summary>
''' Under the data contract, only members marked DataMember are serialized, and each of the eight
''' properties here is marked.
''' </summary>
<System.Runtime.Serialization.DataContract>
Public Class sytatoSettlementCompany
    <System.Runtime.Serialization.DataMember>
    Public Property DisplayName As String
    <System.Runtime.Serialization.DataMember>
    Public Property Name As String
    <System.Runtime.Serialization.DataMember>
    Public Property AddressLine1 As String
    <System.Runtime.Serialization.DataMember>
    Public Property AddressLine2 As String
    <System.Runtime.Serialization.DataMember>
    Public Property City As String
    <System.Runtime.Serialization.DataMember>
    Public Property State As String
    <System.Runtime.Serialization.DataMember>
    Public Property Zip As String
    ''' <summary>
    ''' The count is held as text, so numeric comparison or arithmetic needs parsing first.
    ''' </summary>
    <System.Runtime.Serialization.DataMember>
    Public Property UsageCount As String
End Class
Public Class sytatoCPLRequest
    Public Property AgencyID As String
    Public Property Agencyname As String
    Public Property Location As String
    Public Property Branch As String
    Public Property emailAddress As String
    Public Property ClientID As Integer
    Public Property CCMasterID As Long
    Public Property transactionTypeStr As String
    Public Property productActionStr As String
    Public Property propertyTypeStr As String
    Public Property coveredPartyStr As String
    Public Property cplFormStr As String
    ''' <summary>
    ''' These three nested records may be left Nothing, and nothing in the class ties them to the
    ''' Boolean flags below.
    ''' </summary>
    Public Property sytatoAppAttorney As sytatoApprovedAttorney
    Public Property sytatoSecAgency As sytatoSecondaryAgency
    Public Property sytatoSettCompany As sytatoSettlementCompany
    Public Property isApprovedAttorneyAllowed As Boolean
    Public Property isSecondaryAgencyAllowed As Boolean
    Public Property isSettlementCompanyAllowed As Boolean
    Public Property cplOrderID As String
    Public Property useCPlAddress As Boolean
    Public Property cpljacketID As Long
    Public Property orderNumber As String
    Public Property orderID As String
    Public Property PrintAttorneyOnly As Boolean
End Class
''' <summary>
''' A new instance starts with success False and both strings Nothing until they are set.
''' </summary>
Public Class sytatoCPLVoidResponse
    Public Property success As Boolean
    Public Property errorDescription As String
    Public Property commentFromSytatoAfterVoid As String

End Class
