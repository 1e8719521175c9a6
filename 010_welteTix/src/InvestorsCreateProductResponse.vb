' Data contracts for product replies: a create-product result with an error flag, tracking
' identifiers and document content, and a catalogue entry for each product with its type and
' layout ids and an array of data elements giving each field's name, whether it is required and
' its maximum length.
Imports System.Runtime.Serialization

<DataContract()> Public Class InvestorsCreateProductResponse
    <DataMember> Public Property hasErrors As Boolean
    <DataMember> Public Property errorDescription As String

    <DataMember> Public Property underwriterFileNumber As String
    <DataMember> Public Property filename As String
    <DataMember> Public Property itcTrackingNumber As String
    <DataMember> Public Property vendorOrderNumber As String
    <DataMember> Public Property requestTrackingNumber As String
    <DataMember> Public Property ofacMatches As String
    <DataMember> Public Property productNumber As String
    <DataMember> Public Property orderProductId As String
    ''' <summary>
    ''' Document content is carried as a string, not a byte array, so callers must convert it before
    ''' using it as bytes.
    ''' </summary>
    <DataMember> Public Property documentBytes As String


End Class
<DataContract()> Public Class Availableproduct
    <DataMember> Public Property productId As Int32
    <DataMember> Public Property productName As String
    ''' <summary>
    ''' Stays Nothing when the serialized data leaves out this member.
    ''' </summary>
    <DataMember> Public Property availableDataElements As availableDataElements()
    <DataMember> Public Property productItemTypeId As Int32
    <DataMember> Public Property productItemSubTypeId As Int32
    <DataMember> Public Property productDisplaySubTypeId As Int32
    <DataMember> Public Property productDisplaySubTypeName As String
    <DataMember> Public Property underwriterId As Int32
    <DataMember> Public Property layoutId As Int32
End Class
<DataContract()> Public Class availableDataElements
    <DataMember> Public Property fieldName As String
    <DataMember> Public Property isRequired As Boolean
    ''' <summary>
    ''' The maximum length is kept as a string, so any numeric check has to parse it first.
    ''' </summary>
    <DataMember> Public Property maxLength As String
End Class
