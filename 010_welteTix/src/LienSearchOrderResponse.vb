' Data contract answering an order request with a Result, validation errors, an error description
' and the order ID assigned by the lien search partner.
Imports System.Runtime.Serialization

<DataContract()>
Public Class LienSearchOrderResponse
    <DataMember()> Public Property Result As Result
    <DataMember()> Public Property errors As ValidationErrors
    <DataMember()> Public Property ErrorDescription As String = String.Empty
    <DataMember()> Public Property OrderIDFromLienSearchPartner As String = String.Empty
End Class
