' Data contracts for the JSON exchanged with an agent service. They cover one order record with
' nested property, void and product objects, and wrapper responses that each pair an error flag
' and message with one payload. They also cover small lookup rows for file types, product
' categories, product types, branches and addresses. Only members marked DataMember are
' serialized, and since none sets a Name, each wire name is the member name exactly as written,
' including its lowercase and underscores. No logic lives here; callers fill or read the members
' directly.
Imports System.Runtime.Serialization

''' <summary>
''' Members typed Integer or Boolean read as 0 or False when their key is absent, so a missing value
''' cannot be told apart from a real zero or false here.
''' </summary>
<DataContract()> Public Class AgOrderResponseData
    <DataMember()> Public Property file_id As Integer
    <DataMember()> Public Property file As String
    ''' <summary>
    ''' Object members have no fixed shape in this class, so code reading them must check the
    ''' runtime type first and allow for Nothing.
    ''' </summary>
    <DataMember()> Public Property tps_file_id As Object
    <DataMember()> Public Property file_status_id As Integer
    <DataMember()> Public Property file_status As String
    <DataMember()> Public Property agent_file As String
    <DataMember()> Public Property agent_id As Integer
    <DataMember()> Public Property agent As String
    <DataMember()> Public Property agent_code As String
    <DataMember()> Public Property branch_id As Integer
    <DataMember()> Public Property branch As String
    <DataMember()> Public Property contact_id As Integer
    <DataMember()> Public Property contact As String
    <DataMember()> Public Property email As Object
    <DataMember()> Public Property integration_id As Integer
    <DataMember()> Public Property integration As String
    <DataMember()> Public Property state_id As Integer
    <DataMember()> Public Property state_fips As String
    <DataMember()> Public Property state_abbreviation As String
    <DataMember()> Public Property state As String
    <DataMember()> Public Property transaction_type_id As Integer
    <DataMember()> Public Property transaction_type As String
    <DataMember()> Public Property file_type_id As Integer
    <DataMember()> Public Property file_type As String
    <DataMember()> Public Property started As String
    <DataMember()> Public Property signatory As Object
    <DataMember()> Public Property notes As String
    ''' <summary>
    ''' The brackets escape the Visual Basic keyword, so the member is still written and read under
    ''' the plain name property; the same holds for void below.
    ''' </summary>
    <DataMember()> Public Property [property] As AgOrderResponseProperty
    <DataMember()> Public Property tps_specifics As Object
    ''' <summary>
    ''' The list elements are typed Object, so their shape is unknown until inspected, and an absent
    ''' key leaves the list Nothing rather than empty.
    ''' </summary>
    <DataMember()> Public Property parcels_ids As List(Of Object)
    <DataMember()> Public Property pdf_timestamp As Object
    <DataMember()> Public Property case_id As Object
    <DataMember()> Public Property case_status_id As Object
    <DataMember()> Public Property overlimit_id As Object
    <DataMember()> Public Property overlimit As Object
    <DataMember()> Public Property invoice_id As Object
    <DataMember()> Public Property voided As Boolean
    <DataMember()> Public Property [void] As AgOrderResponseVoid
    <DataMember()> Public Property inactive As Boolean
    <DataMember()> Public Property natty_light As Boolean
    <DataMember()> Public Property folder_id As Integer
    <DataMember()> Public Property file_status_details As Object
    <DataMember()> Public Property file_status_url As Object
    <DataMember()> Public Property file_status_at As Object
    ''' <summary>
    ''' These two are DateTime while started stays a String, so only these values must arrive in a
    ''' form the serializer can parse as a date.
    ''' </summary>
    <DataMember()> Public Property created_at As DateTime
    <DataMember()> Public Property updated_at As DateTime
    <DataMember()> Public Property products As List(Of AgOrderResponseProduct)
End Class

''' <summary>
''' Each wrapper from here on uses public fields rather than properties, which DataMember serializes
''' the same way. Each carries hasErrors and errorDescription beside one payload, and nothing in
''' these classes ties the flag to whether the payload is filled, so callers decide which to trust.
''' </summary>
<DataContract()> Public Class newGarbeTixStateListResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public stateList As StateListRoot
End Class

<DataContract()> Public Class newGarbeTixCountyListResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public countyList As CountyListRoot
End Class

<DataContract()> Public Class newGarbeTixGetAgentsResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public agentsList As List(Of AgAgent)
End Class

<DataContract()> Public Class newGarbeTixGetAgentBranchesResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public agentBranchesList As List(Of AgBranch)
End Class

<DataContract()> Public Class AgAddress
    <DataMember()> Public Property address_1 As String
    <DataMember()> Public Property address_2 As String
    <DataMember()> Public Property city As String
    <DataMember()> Public Property zip As String
    ''' <summary>
    ''' county_id and state_id are nullable, so a null or missing id stays Nothing instead of
    ''' collapsing to 0 as the plain Integer ids elsewhere do.
    ''' </summary>
    <DataMember()> Public Property county_id As System.Nullable(Of Integer)
    <DataMember()> Public Property county As String
    <DataMember()> Public Property state_id As System.Nullable(Of Integer)
    <DataMember()> Public Property state As String
    <DataMember()> Public Property phone As Object
End Class

<DataContract()> Public Class newGarbeTixFileTypeResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public fileTypeData As List(Of FileTypeDatum)
End Class

<DataContract()> Public Class newGarbeTixProductCategoryResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public productCategoryData As List(Of ProductCategoryDatum)
End Class

<DataContract()> Public Class ProductCategoryDatum
    <DataMember()> Public Property product_category_id As Integer
    <DataMember()> Public Property product_category As String
End Class

<DataContract()> Public Class newGarbeTixProductTypeResponse
    <DataMember()> Public hasErrors As Boolean
    <DataMember()> Public errorDescription As String
    <DataMember()> Public productTypeData As List(Of ProductTypeDatum)
End Class

<DataContract()> Public Class ProductTypeDatum
    <DataMember()> Public Property product_type_id As Integer
    <DataMember()> Public Property product_type As String
End Class

<DataContract()> Public Class FileTypeDatum
    <DataMember()> Public Property file_type_id As Integer
    <DataMember()> Public Property file_type As String
End Class

''' <summary>
''' main and default_billing are plain Integer values, not Boolean, so any test on them compares
''' numbers.
''' </summary>
<DataContract()> Public Class AgBranch
    <DataMember()> Public Property agent_id As Integer
    <DataMember()> Public Property branch_id As Integer
    <DataMember()> Public Property branch_external_id As Object
    <DataMember()> Public Property branch As String
    <DataMember()> Public Property main As Integer
    <DataMember()> Public Property address As AgAddress
    ''' <summary>
    ''' state_id appears here as well as inside address, each nullable, and nothing in this class
    ''' keeps the two equal.
    ''' </summary>
    <DataMember()> Public Property state_id As System.Nullable(Of Integer)
    <DataMember()> Public Property default_billing As Integer
End Class
