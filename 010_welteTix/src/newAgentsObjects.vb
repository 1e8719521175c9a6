' Declares data-contract shapes that a serializer maps to and from service payloads: agent records
' with nested escrow and branch lists, transaction types, state and county lookup lists wrapped
' with request metadata, and result envelopes for void, jacket type, authentication, branch agency
' and property type calls. Only members marked DataMember take part, and by default each is
' matched to a payload key by its exact name, so renaming a property breaks the mapping. The
' classes hold no logic. A key absent from the payload leaves its member at the type's default,
' such as 0, False or Nothing.
Imports System.Runtime.Serialization

<DataContract>
Public Class AgEscrow

    <DataMember>
    Property agent_id As Integer
    <DataMember>
    Property agent As String
    <DataMember>
    Property email As [Object]
    <DataMember>
    Property domain As [Object]
    <DataMember>
    Property agent_type_id As [Object]
    <DataMember>
    Property access As Boolean
    <DataMember>
    Property inactive As Boolean
    ''' <summary>
    ''' Entries stay untyped here, whereas AgAgent.states expects nullable integers.
    ''' </summary>
    <DataMember>
    Property states As List(Of [Object])
    <DataMember>
    Property branches As List(Of AgBranch)

End Class

''' <summary>
''' An agent carries its own branches plus a list of escrow records, and each escrow record carries
''' branches again, giving two levels of nested lists.
''' </summary>
<DataContract>
Public Class AgAgent

    <DataMember>
    Property agent_id As Integer
    <DataMember>
    Property agent_external_id As [Object]
    <DataMember>
    Property agent As String
    <DataMember>
    Property agent_code As String
    <DataMember>
    Property email As String
    <DataMember>
    Property domain As String
    <DataMember>
    Property agent_type_id As [Object]
    <DataMember>
    Property access As Boolean
    <DataMember>
    Property inactive As Boolean
    <DataMember>
    Property states As List(Of Integer?)
    <DataMember>
    Property branches As List(Of AgBranch)
    <DataMember>
    Property escrow As List(Of AgEscrow)

End Class

''' <summary>
''' Uses public fields instead of properties; DataMember applies to fields the same way.
''' </summary>
<DataContract>
Public Class newGarbeTixTransactionTypeResponse
    <DataMember>
    Public hasErrors As Boolean
    <DataMember>
    Public errorDescription As String
    <DataMember>
    Public transactionTypeData As List(Of TransactionTypeDatum)
End Class

<DataContract>
Public Class TransactionTypeDatum
    <DataMember>
    Property transaction_type_id As Integer
    <DataMember>
    Property transaction_type As String
End Class

<DataContract>
Public Class StateListDatum
    <DataMember> Public Property state_id As Integer
    <DataMember> Public Property state As String
    <DataMember> Public Property state_fips As Integer
    <DataMember> Public Property abbreviation As String
End Class

<DataContract>
Public Class StateListMeta
    <DataMember> Public Property count As Integer
    <DataMember> Public Property session_id As Integer
    <DataMember> Public Property integration_id As Integer
    <DataMember> Public Property contact_id As Integer
    <DataMember> Public Property environment As String
    <DataMember> Public Property duration As Double
    ''' <summary>
    ''' The timestamp stays a string and is not parsed into a date.
    ''' </summary>
    <DataMember> Public Property datetime As String
    <DataMember> Public Property request As String
    <DataMember> Public Property uuid As String
End Class

<DataContract>
Public Class StateListRoot
    <DataMember> Public Property data As List(Of StateListDatum)
    <DataMember> Public Property meta As StateListMeta
End Class

<DataContract>
Public Class CountyListDatum
    <DataMember> Public Property state_id As Integer
    <DataMember> Public Property county_id As Integer
    <DataMember> Public Property county As String
    <DataMember> Public Property county_fips As Integer
End Class

''' <summary>
''' Has the same members as StateListMeta but is a separate type, so changing one does not change
''' the other.
''' </summary>
<DataContract>
Public Class CountyListMeta
    <DataMember> Public Property count As Integer
    <DataMember> Public Property session_id As Integer
    <DataMember> Public Property integration_id As Integer
    <DataMember> Public Property contact_id As Integer
    <DataMember> Public Property environment As String
    <DataMember> Public Property duration As Double
    <DataMember> Public Property datetime As String
    <DataMember> Public Property request As String
    <DataMember> Public Property uuid As String
End Class

<DataContract>
Public Class CountyListRoot
    <DataMember> Public Property data As List(Of CountyListDatum)
    <DataMember> Public Property meta As CountyListMeta
End Class

''' <summary>
''' Void results return the service's reply as a plain string next to the error flag and message.
''' </summary>
<DataContract>
Public Class PRIBETORVoidCPLResponse
    <DataMember> Property hasErrors As Boolean
    <DataMember> Property errorString As String
    <DataMember> Property cplVoidRespStr As String
End Class

<DataContract>
Public Class PRIBETORVoidJacketResponse
    <DataMember> Property hasErrors As Boolean
    <DataMember> Property errorString As String
    <DataMember> Property jacketVoidRespStr As String
End Class

<DataContract>
Public Class PRIBETORPolicyJacketTypesResponse
    <DataMember> Property hasErrors As Boolean
    <DataMember> Property errorString As String
    <DataMember> Property PRIBETORPolicyJacketTypes As List(Of PRIBETORPolicy_Jacket_Types)
End Class

<DataContract>
Public Class PRIBETORPolicy_Jacket_Types
    ''' <summary>
    ''' The jacket type id is held as a String, unlike the Integer ids elsewhere in these types.
    ''' </summary>
    <DataMember> Property Policy_Jacket_Type_Id As String
    <DataMember> Property Type_Short_Name As String
End Class

<DataContract>
Public Class PRIBETORAuthenticationResponse
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property hasErrors As Boolean
    ''' <summary>
    ''' Token text from the authentication reply, read alongside hasErrors and errorDescription.
    ''' </summary>
    <DataMember> Public Property accessToken As String
End Class

<DataContract>
Public Class PRIBETORBranchAgencyResponse
    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property branchAgencyList As List(Of PRIBETORBranch_Agency)
End Class

<DataContract>
Public Class PRIBETORPropertyTypeResponse
    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String
    <DataMember> Public Property propertyTypeList As List(Of PRIBETORProperty)
End Class
