' Data-contract shapes returned after an order is submitted: a result with provider identifiers,
' response HTML, window size text, product code, per-product detail responses and one document,
' plus a variant that adds the originator's order ID. The document extends a user-field container,
' so each document can carry name/value pairs alongside its Base64 body. Both base types are
' themselves data contracts, which lets derived members serialize together with inherited ones.
Imports System.Runtime.Serialization

<DataContract()> _
Public Class ClosingMarketResult
    Inherits SubmitOrderResult
    <DataMember()> Public Property originatorOrderIDField As String = String.Empty
End Class
<DataContract()> _
Public Class SubmitOrderResult
    ''' <summary>
    ''' Integer and string defaults mean a newly constructed result holds 0 and empty text rather
    ''' than Nothing.
    ''' </summary>
    <DataMember()> Public Property closingMarketTransactionIDField As Integer = 0
    <DataMember()> Public Property providerOrderIDField As String = String.Empty
    <DataMember()> Public Property providerDetailResponseField As String = String.Empty
    <DataMember()> Public Property tradingPartnerResponseHtmlField As String = String.Empty
    <DataMember()> Public Property transactionDescriptionField As String = String.Empty
    <DataMember()> Public Property windowHeightField As String = String.Empty
    <DataMember()> Public Property windowWidthField As String = String.Empty
    <DataMember()> Public Property productField As Integer = 0
    ''' <summary>
    ''' Array of per-product responses; Nothing when none were set, so check before looping.
    ''' </summary>
    <DataMember()> Public Property detailResponsesField As DetailResponse() = Nothing
    <DataMember()> Public Property base64DocumentResultField As DocumentData = Nothing
    <DataMember()> Public Property orderNoteField As String = String.Empty
End Class
<DataContract()> _
Public Class DetailResponse
    <DataMember()> Public Property responseField As String = String.Empty
    <DataMember()> Public Property productField As Integer = 0
End Class
<DataContract()> _
Public Class DocumentData
    Inherits UserFieldDataArray
    <DataMember()> Public Property documentIDField As String = String.Empty
    <DataMember()> Public Property fileNameField As String = String.Empty
    <DataMember()> Public Property descriptionField As String = String.Empty
    <DataMember()> Public Property publishDateField As String = String.Empty
    <DataMember()> Public Property publishedByField As String = String.Empty
    <DataMember()> Public Property amOwnerField As Boolean = False
    <DataMember()> Public Property documentBase64Field As String = String.Empty
    <DataMember()> Public Property documentBodyIncludedField As Boolean = False
End Class
<DataContract()> _
Public Class UserFieldDataArray
    ''' <summary>
    ''' Nothing until set, so callers must check before indexing.
    ''' </summary>
    <DataMember()> Public Property userFieldsField As UserFieldData() = Nothing
End Class
<DataContract()> _
Public Class UserFieldData
    <DataMember()> Public Property nameField As String = String.Empty
    <DataMember()> Public Property valueField As String = String.Empty
End Class
