' Carries the order id, note and user email for a signing-order cancel request; every member
' defaults to an empty string.
Imports System.Runtime.Serialization

<DataContract>
Public Class NLCancelSigningOrderRequest
        <DataMember>
    Public Property orderid As String = String.Empty
        <DataMember>
    Public Property order_note As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty
End Class
