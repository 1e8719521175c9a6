' Defines the data about a signing order's content: a response listing history entries, a note
' tied to an order id, and the order content itself. The order content nests a signing Address and
' borrower records for both the borrower and the seller. Address and NLOrderContent also inherit
' Response's members. Nested objects and lists default to Nothing, so callers must check them
' before reading their fields.
Imports System.Runtime.Serialization

<DataContract>
Public Class NLOrderContentResponse
        Inherits Response
    <DataMember>
    Public Property orderHistory As List(Of NLOrderHistory) = Nothing
End Class
<DataContract>
Public Class NLOrderHistory
    ''' <summary>
    ''' Kept as a string, so serialization does no date parsing or time-zone conversion.
    ''' </summary>
    <DataMember>
    Public Property createdDateTime As String = String.Empty
    <DataMember>
    Public Property requestContent As String = String.Empty
    ''' <summary>
    ''' Defaults to False, so an entry that never sets the flag is treated as not a document.
    ''' </summary>
    <DataMember>
    Public Property isDocument As Boolean = False
End Class
<DataContract>
Public Class NLOrderNote
    <DataMember>
    Public Property order_id As String = String.Empty
    <DataMember>
    Public Property order_note As String = String.Empty
End Class
<DataContract>
Public Class NLOrderContent
    Inherits Response
    <DataMember>
    Public Property agency_id As String = String.Empty
    <DataMember>
    Public Property signing_address_data As Address = Nothing
    <DataMember>
    Public Property borrower_data As borrower = Nothing
    ''' <summary>
    ''' Reuses the borrower type, so the seller carries the same name and phone fields as the
    ''' borrower.
    ''' </summary>
    <DataMember>
    Public Property seller_data As borrower = Nothing
    <DataMember>
    Public Property signing_timestamp As String = String.Empty
    <DataMember>
    Public Property document_delivery_type As String = String.Empty
End Class
<DataContract>
Public Class borrower
    <DataMember>
    Public Property first_name As String = String.Empty
    <DataMember>
    Public Property last_name As String = String.Empty
    <DataMember>
    Public Property cell_phone As String = String.Empty
    <DataMember>
    Public Property work_phone As String = String.Empty
    <DataMember>
    Public Property home_phone As String = String.Empty
End Class
<DataContract>
Public Class Address
    Inherits Response
    <DataMember>
    Public Property address_name As String = String.Empty
    <DataMember>
    Public Property address As String = String.Empty
    <DataMember>
    Public Property address2 As String = String.Empty
    <DataMember>
    Public Property city As String = String.Empty
    <DataMember>
    Public Property state As String = String.Empty
    <DataMember>
    Public Property zip As String = String.Empty
    <DataMember>
    Public Property country As String = String.Empty
End Class
