' Defines the data shapes that hold the result of voiding an order. A void response root holds a
' `data` record describing the voided product and a `meta` record describing the request.
' `newGarbeTixVoidOrderResponse` wraps that root together with an error flag, an error description
' and an order status string. Every class is marked `DataContract`, and every serialized member is
' marked `DataMember`, so these members are what an opt-in serializer such as Newtonsoft.Json
' reads and writes.
Imports System.Diagnostics.Eventing.Reader
Imports System.IO
Imports System.Runtime.Serialization
Imports Newtonsoft.Json
Imports welteTix.myNational_API_Helper


#Region "Void request"
''' <summary>
''' Uses public fields rather than properties; `DataMember` still marks each one for serialization,
''' and the error flag and description sit beside the parsed root so one object can carry either
''' outcome.
''' </summary>
<DataContract>
Public Class newGarbeTixVoidOrderResponse
    <DataMember>
    Public hasErrors As Boolean
    <DataMember>
    Public errorDescription As String
    <DataMember>
    Public orderResponse As AgOrderVoidResponseRoot
    <DataMember>
    Public orderStatus As String
End Class
''' <summary>
''' Splits the response into `data`, the record of the voided product, and `meta`, the details of
''' the request that produced it.
''' </summary>
<DataContract>
Public Class AgOrderVoidResponseRoot
    <DataMember>
    Public Property data As AgOrderVoidResponseData
    <DataMember>
    Public Property meta As AgOrderVoidResponseMeta
End Class

''' <summary>
''' Holds the identifiers and timing of the request (session, integration, contact, duration, uuid);
''' `datetime` and `request` stay as raw strings, not parsed types.
''' </summary>
<DataContract>
Public Class AgOrderVoidResponseMeta
    <DataMember>
    Public Property session_id As Integer

    <DataMember>
    Public Property integration_id As Integer

    <DataMember>
    Public Property contact_id As Integer

    <DataMember>
    Public Property environment As String

    <DataMember>
    Public Property duration As Double

    <DataMember>
    Public Property datetime As String

    <DataMember>
    Public Property request As String

    <DataMember>
    Public Property uuid As String
End Class

''' <summary>
''' Members typed `Object` accept any JSON value, including null, without a fixed type; callers must
''' inspect or cast them before use.
''' </summary>
<DataContract>
Public Class AgOrderVoidResponseData

    <DataMember>
    Public Property product_id As Integer

    <DataMember>
    Public Property product As String

    <DataMember>
    Public Property tps_product_id As String

    <DataMember>
    Public Property parent_id As Object

    <DataMember>
    Public Property parent As Object

    <DataMember>
    Public Property product_status_id As Integer

    <DataMember>
    Public Property product_status As String

    <DataMember>
    Public Property file_id As Integer

    <DataMember>
    Public Property file As String

    <DataMember>
    Public Property agent_id As Integer

    <DataMember>
    Public Property agent As String

    <DataMember>
    Public Property branch_id As Integer

    <DataMember>
    Public Property branch As Branch

    <DataMember>
    Public Property escrow_id As Object

    <DataMember>
    Public Property escrow As Object

    <DataMember>
    Public Property escrow_branch_id As Object

    <DataMember>
    Public Property integration_id As Integer

    <DataMember>
    Public Property integration As String

    <DataMember>
    Public Property contact_id As Integer

    <DataMember>
    Public Property contact As String

    <DataMember>
    Public Property product_category_id As Integer

    <DataMember>
    Public Property product_category As String

    <DataMember>
    Public Property product_type_id As Integer

    <DataMember>
    Public Property product_type As String

    <DataMember>
    Public Property product_type_abbreviation As String

    <DataMember>
    Public Property issued As String

    <DataMember>
    Public Property created As String

    <DataMember>
    Public Property effective As Object

    <DataMember>
    Public Property closing As Object

    <DataMember>
    Public Property last_req_met As Object

    <DataMember>
    Public Property loan_number As Object

    ''' <summary>
    ''' `Integer` and other non-nullable value types here cannot hold a JSON null, unlike the
    ''' `Object` and `Nullable` members around them.
    ''' </summary>
    <DataMember>
    Public Property policy_amount As Integer

    ''' <summary>
    ''' Declared `Nullable(Of Decimal)`, so a missing or null fee stays `Nothing` instead of being
    ''' forced to zero.
    ''' </summary>
    <DataMember>
    Public Property simultaneous_fee As Nullable(Of Decimal)

    <DataMember>
    Public Property notes As Object

    <DataMember>
    Public Property parties As AgOrderVoidResponseParties

    <DataMember>
    Public Property discount_type_id As Object

    <DataMember>
    Public Property discount_type As Object

    <DataMember>
    Public Property rate_type_id As Object

    <DataMember>
    Public Property refi_rate_type As Object

    <DataMember>
    Public Property prior_policy As AgOrderVoidResponsePriorPolicy

    <DataMember>
    Public Property ns_prices As AgOrderVoidResponseNsPrices

    <DataMember>
    Public Property tps_prices As AgOrderVoidResponseTpsPrices

    <DataMember>
    Public Property tps_specifics As Object

    <DataMember>
    Public Property pdf As AgOrderVoidResponsePdf

    <DataMember>
    Public Property pdf_id As Integer

    ''' <summary>
    ''' A non-nullable `Date`; a null timestamp has no value it could hold here.
    ''' </summary>
    <DataMember>
    Public Property pdf_timestamp As Date

    <DataMember>
    Public Property pdf_file_name As String

    <DataMember>
    Public Property pdf_file_content As String

    <DataMember>
    Public Property case_id As Object

    <DataMember>
    Public Property case_status_id As Object

    <DataMember>
    Public Property overlimit_id As Object

    <DataMember>
    Public Property overlimit As Object

    <DataMember>
    Public Property validation_code As String

    ''' <summary>
    ''' `voided` is a simple flag, while the `void` member below carries the structured details of
    ''' the void.
    ''' </summary>
    <DataMember>
    Public Property voided As Boolean

    ''' <summary>
    ''' The brackets escape the identifier so the member can be named `void`, matching the key it
    ''' maps to.
    ''' </summary>
    <DataMember>
    Public Property [void] As AgOrderVoidResponseVoid

    ''' <summary>
    ''' Elements stay untyped `Object`, so each endorsement keeps whatever JSON shape it arrives in.
    ''' </summary>
    <DataMember>
    Public Property endorsements As List(Of Object)

    <DataMember>
    Public Property product_status_details As Object

    <DataMember>
    Public Property product_status_url As Object

    <DataMember>
    Public Property product_status_at As Date
End Class
#End Region

''' <summary>
''' Sits outside the region but is the type of `AgOrderVoidResponseData.branch`; the address nests
''' one level further, in `Branch_Address`.
''' </summary>
<DataContract>
Public Class Branch
    <DataMember>
    Public Property branch_name As String

    <DataMember>
    Public Property branch_address As Branch_Address
End Class
