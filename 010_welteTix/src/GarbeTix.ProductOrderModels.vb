''' <summary>
''' The member names in these classes are the keys of the service reply, because no DataMember sets
''' a Name. Renaming a member stops it from being filled.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class newGarbeTixMenuResponse
    ''' <summary>
    ''' Callers test this flag before errorDescription. A reply without the key leaves it False, so
    ''' the reply is accepted.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public hasErrors As Boolean
    ''' <summary>
    ''' This text is shown when hasErrors is True. The callers' If() substitutes a fixed message
    ''' when it is Nothing.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public errorDescription As String
    ''' <summary>
    ''' Absent from the reply, this stays Nothing rather than an empty list. DataContract
    ''' deserialization runs no constructor or initializer, so adding one here would not change
    ''' that.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public menuData As List(Of menuDatum)
End Class

''' <summary>
''' The back end's reply to GarbeTix/PostProduct: the posted product in orderResponse.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class newGarbeTixProductResponse
    ''' <summary>
    ''' UpdateOrder and PostProduct accept the reply only when this is False.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public hasErrors As Boolean
    <Runtime.Serialization.DataMember()>
    Public errorDescription As String
    ''' <summary>
    ''' This is Nothing when the reply carries no such key. Its contents are reached as
    ''' orderResponse.data and orderResponse.meta.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public orderResponse As AgOrderPostProductResponseRoot
End Class

''' <summary>
''' What GarbeTix posts to GarbeTix/PostProduct: the file, the agent, branch, state and county,
''' the chosen file type, product category and product type, and the ticked endorsements.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class newGarbeTixPostProductRequest
    ''' <summary>
    ''' PostProduct sends this class through JsonConvert, and PostOrder sends the subclass through
    ''' the form's JavaScriptSerializer. Both write the field names as keys, so a rename changes
    ''' both posts. The value is filled by CLng from the string the form carried it in.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public CCMasterID As Long
    ''' <summary>
    ''' This is filled by CInt. A non-numeric value throws inside the posting method's Try, which
    ''' shows a message and returns Nothing.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public ClientID As Integer
    <Runtime.Serialization.DataMember()> Public emailAddress As String
    ''' <summary>
    ''' The ID fields are strings because the form carries each selection in LocalParametersAsString
    ''' and copies it across unconverted.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public agentID As String
    <Runtime.Serialization.DataMember()> Public branchID As String
    <Runtime.Serialization.DataMember()> Public stateID As String
    <Runtime.Serialization.DataMember()> Public countyID As String
    <Runtime.Serialization.DataMember()> Public transactionTypeID As String
    ''' <summary>
    ''' fileType, productCategory and productType hold the drop-down Text and are sent beside their
    ''' IDs.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public fileType As String
    <Runtime.Serialization.DataMember()> Public fileTypeID As String
    <Runtime.Serialization.DataMember()> Public productCategory As String
    <Runtime.Serialization.DataMember()> Public productCategoryID As String
    <Runtime.Serialization.DataMember()> Public productType As String
    <Runtime.Serialization.DataMember()> Public productTypeID As String
    ''' <summary>
    ''' This is filled by CBool from the form's checkbox state.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public useCPLAddress As Boolean
    ''' <summary>
    ''' GetEndorsementList always returns a list, empty when no row is ticked, so the form's posts
    ''' never send Nothing here.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public endorsementList As List(Of agEndorsement)
End Class

''' <summary>
''' What GarbeTix posts to GarbeTix/PostOrder: the same values, for a file with no order yet.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class newGarbeTixPostOrderRequest
    Inherits newGarbeTixPostProductRequest
End Class

''' <summary>
''' Unlike the response classes above, this one uses properties. The property name is still the key.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class menuDiscountType
    ''' <summary>
    ''' Integer is not nullable here, so an absent key leaves 0.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property discount_type_id As Integer
    <Runtime.Serialization.DataMember()>
    Public Property discount_type As String
End Class

''' <summary>
''' The top-level reply for a posted product: the product details in data and the request details in
''' meta.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class AgOrderPostProductResponseRoot
    <Runtime.Serialization.DataMember()>
    Public Property data As AgOrderProductResponseData
    <Runtime.Serialization.DataMember()>
    Public Property meta As AgOrderProductResponseMeta
End Class

''' <summary>
''' The Integer? members let a null or missing ID read as Nothing rather than 0.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseMeta
    <Runtime.Serialization.DataMember()>
    Public Property session_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property integration_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property contact_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property environment As String
    ''' <summary>
    ''' A Double cannot hold Nothing, so an absent key leaves 0.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property duration As Double
    ''' <summary>
    ''' This is kept as the text the service sent, and nothing here parses it.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property datetime As String
    <Runtime.Serialization.DataMember()>
    Public Property request As String
    <Runtime.Serialization.DataMember()>
    Public Property uuid As String
End Class

''' <summary>
''' Members typed Object take whatever the service sends. When JsonConvert reads them, a JSON object
''' or array arrives as a Json.NET token and a plain value arrives as a boxed primitive.
''' </summary>
<Runtime.Serialization.DataContract()>
Public Class AgOrderProductResponseData
    <Runtime.Serialization.DataMember()>
    Public Property product_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property product As String
    ''' <summary>
    ''' This is held as a string, while product_id is Integer?.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property tps_product_id As String
    <Runtime.Serialization.DataMember()>
    Public Property parent_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property parent As Object
    <Runtime.Serialization.DataMember()>
    Public Property product_status_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property product_status As String
    <Runtime.Serialization.DataMember()>
    Public Property file_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property file As String
    <Runtime.Serialization.DataMember()>
    Public Property agent_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property agent As String
    <Runtime.Serialization.DataMember()>
    Public Property branch_id As Integer?
    ''' <summary>
    ''' branch_id holds the number, and branch holds the nested record.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property branch As AgOrderProductResponseBranch
    <Runtime.Serialization.DataMember()>
    Public Property escrow_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property escrow As Object
    <Runtime.Serialization.DataMember()>
    Public Property escrow_branch_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property integration_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property integration As String
    <Runtime.Serialization.DataMember()>
    Public Property contact_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property contact As String
    <Runtime.Serialization.DataMember()>
    Public Property product_category_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property product_category As String
    <Runtime.Serialization.DataMember()>
    Public Property product_type_id As Integer?
    <Runtime.Serialization.DataMember()>
    Public Property product_type As String
    <Runtime.Serialization.DataMember()>
    Public Property product_type_abbreviation As String
    ''' <summary>
    ''' issued and created stay strings, and effective and closing stay Object, so none of them is
    ''' parsed as a date here.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property issued As String
    <Runtime.Serialization.DataMember()>
    Public Property created As String
    <Runtime.Serialization.DataMember()>
    Public Property effective As Object
    <Runtime.Serialization.DataMember()>
    Public Property closing As Object
    <Runtime.Serialization.DataMember()>
    Public Property last_req_met As Object
    <Runtime.Serialization.DataMember()>
    Public Property loan_number As Object
    <Runtime.Serialization.DataMember()>
    Public Property policy_amount As Integer?
    ''' <summary>
    ''' Decimal? keeps the fee exact and allows Nothing.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property simultaneous_fee As Decimal?
    <Runtime.Serialization.DataMember()>
    Public Property notes As String
    <Runtime.Serialization.DataMember()>
    Public Property parties As AgOrderProductResponseParties
    <Runtime.Serialization.DataMember()>
    Public Property discount_type_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property discount_type As Object
    <Runtime.Serialization.DataMember()>
    Public Property rate_type_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property refi_rate_type As Object
    <Runtime.Serialization.DataMember()>
    Public Property prior_policy As AgOrderProductResponsePriorPolicy
    <Runtime.Serialization.DataMember()>
    Public Property ns_prices As AgOrderProductResponseNsPrices
    <Runtime.Serialization.DataMember()>
    Public Property tps_prices As AgOrderProductResponseTpsPrices
    <Runtime.Serialization.DataMember()>
    Public Property tps_specifics As Object
    <Runtime.Serialization.DataMember()>
    Public Property pdf As AgOrderProductResponsePdf
    <Runtime.Serialization.DataMember()>
    Public Property pdf_id As Object
    ''' <summary>
    ''' This is the only Date member, so the serializer must parse its text. It is not nullable, so
    ''' an absent key leaves the default Date value.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property pdf_timestamp As Date
    <Runtime.Serialization.DataMember()>
    Public Property pdf_file_name As String
    ''' <summary>
    ''' The file's contents are held as a string, with pdf_file_name beside them.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property pdf_file_content As String
    <Runtime.Serialization.DataMember()>
    Public Property case_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property case_status_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property overlimit_id As Object
    <Runtime.Serialization.DataMember()>
    Public Property overlimit As Object
    <Runtime.Serialization.DataMember()>
    Public Property validation_code As String
    ''' <summary>
    ''' voided is the flag. The void member below holds the nested void record.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property voided As Boolean
    ''' <summary>
    ''' The brackets escape the identifier, so the member name, and with it the key, is plain void.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property [void] As AgOrderProductResponseVoid
    ''' <summary>
    ''' The items stay untyped, as Object, so their shape is not checked on reading.
    ''' </summary>
    <Runtime.Serialization.DataMember()>
    Public Property endorsements As List(Of Object)
    <Runtime.Serialization.DataMember()>
    Public Property product_status_details As Object
    <Runtime.Serialization.DataMember()>
    Public Property product_status_url As Object
    <Runtime.Serialization.DataMember()>
    Public Property product_status_at As Object
End Class
