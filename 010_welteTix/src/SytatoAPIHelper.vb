' Data-contract classes for two response shapes: an order result with success flag, order ID,
' status and error text, and a product listing whose items hold an ID and name.
Imports System.Runtime.Serialization

<DataContract>
Public Class SytatoBringDownResponse
    <DataMember>
    Public Property success() As Boolean = False
    <DataMember>
    Public Property orderID() As String = String.Empty
    <DataMember>
    Public Property ErrorMessage() As String
    <DataMember>
    Public Property orderStatus() As String
End Class

<DataContract>
Public Class SytatoBringDownProductsResponse
    <DataMember>
    Public Property success() As Boolean = False
    <DataMember>
    Public Property Products() As List(Of SytatoBringDownProduct)
    <DataMember>
    Public Property ErrorMessage() As String
End Class

<DataContract>
Public Class SytatoBringDownProduct
    <DataMember>
    Public Property Id() As String = String.Empty
    <DataMember>
    Public Property Name() As String = String.Empty
End Class
