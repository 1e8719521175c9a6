' Holds one product entry of an order response as a data contract, so a DataContract serializer
' can fill it member by member from the payload; each property name matches its wire key exactly
' as written, and the class has no behavior of its own. Nested records such as the branch,
' parties, prices, prior policy, PDF and void details are carried in their own contract types,
' while fields whose shape varies are kept as Object.
Imports System.Collections.Generic
Imports System.Runtime.Serialization

<DataContract()> Public Class AgOrderResponseProduct
    ''' <summary>
    ''' Non-nullable Integer members such as this one keep 0 when the key is absent from the
    ''' payload, so a missing id and an id of 0 read the same to callers.
    ''' </summary>
    <DataMember()> Public Property product_id As Integer

    <DataMember()> Public Property product As String

    <DataMember()> Public Property tps_product_id As String

    ''' <summary>
    ''' Object members take whatever the serializer produces for the value, null included, so
    ''' callers must check the runtime type before using one.
    ''' </summary>
    <DataMember()> Public Property parent_id As Object

    <DataMember()> Public Property parent As Object

    <DataMember()> Public Property product_status_id As Integer

    <DataMember()> Public Property product_status As String

    <DataMember()> Public Property file_id As Integer

    <DataMember()> Public Property file As String

    <DataMember()> Public Property agent_id As Integer

    <DataMember()> Public Property agent As String

    <DataMember()> Public Property branch_id As Integer

    <DataMember()> Public Property branch As AgOrderResponseBranch

    <DataMember()> Public Property escrow_id As Object

    <DataMember()> Public Property escrow As Object

    <DataMember()> Public Property escrow_branch_id As Object

    <DataMember()> Public Property integration_id As Integer

    <DataMember()> Public Property integration As String

    <DataMember()> Public Property contact_id As Integer

    <DataMember()> Public Property contact As String

    <DataMember()> Public Property product_category_id As Integer

    <DataMember()> Public Property product_category As String

    <DataMember()> Public Property product_type_id As Integer

    <DataMember()> Public Property product_type As String

    <DataMember()> Public Property product_type_abbreviation As String

    ''' <summary>
    ''' Issued and created stay raw strings, so no date parsing happens for them here, unlike
    ''' pdf_timestamp and product_status_at.
    ''' </summary>
    <DataMember()> Public Property issued As String

    <DataMember()> Public Property created As String

    <DataMember()> Public Property effective As Object

    <DataMember()> Public Property closing As Object

    <DataMember()> Public Property last_req_met As Object

    <DataMember()> Public Property loan_number As Object

    <DataMember()> Public Property policy_amount As Integer

    ''' <summary>
    ''' Nullable so that a missing or null fee stays Nothing instead of turning into 0.
    ''' </summary>
    <DataMember()> Public Property simultaneous_fee As Decimal?

    <DataMember()> Public Property notes As Object

    <DataMember()> Public Property parties As AgOrderResponseParties

    <DataMember()> Public Property discount_type_id As Object

    <DataMember()> Public Property discount_type As Object

    <DataMember()> Public Property rate_type_id As Object

    <DataMember()> Public Property refi_rate_type As Object

    <DataMember()> Public Property prior_policy As AgOrderResponsePriorPolicy

    <DataMember()> Public Property ns_prices As AgOrderResponseNsPrices

    <DataMember()> Public Property tps_prices As AgOrderResponseTpsPrices

    <DataMember()> Public Property tps_specifics As Object

    <DataMember()> Public Property pdf As AgOrderResponsePdf

    <DataMember()> Public Property pdf_id As Object

    ''' <summary>
    ''' A non-nullable Date that the payload never sets keeps Date.MinValue rather than Nothing.
    ''' </summary>
    <DataMember()> Public Property pdf_timestamp As Date

    <DataMember()> Public Property pdf_file_name As String

    <DataMember()> Public Property pdf_file_content As Object

    <DataMember()> Public Property case_id As Object

    <DataMember()> Public Property case_status_id As Object

    <DataMember()> Public Property overlimit_id As Object

    <DataMember()> Public Property overlimit As Object

    <DataMember()> Public Property validation_code As String

    <DataMember()> Public Property voided As Integer

    ''' <summary>
    ''' The brackets only escape the identifier; the contract member name remains void.
    ''' </summary>
    <DataMember()> Public Property [void] As AgOrderResponseVoid

    ''' <summary>
    ''' The list elements are untyped, so each endorsement arrives as whatever object the serializer
    ''' builds for it.
    ''' </summary>
    <DataMember()> Public Property endorsements As List(Of Object)

    <DataMember()> Public Property product_status_details As Object

    <DataMember()> Public Property product_status_url As Object

    ''' <summary>
    ''' Follows the same default rule as pdf_timestamp when the key is absent.
    ''' </summary>
    <DataMember()> Public Property product_status_at As Date
End Class
