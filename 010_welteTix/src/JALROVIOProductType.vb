' Data contract for one product: an ID, a description and an ID code, each defaulting to empty.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOProductType
    <DataMember>
    Public Property productID As String = String.Empty
    <DataMember>
    Public Property ProductDescr As String = String.Empty
    <DataMember>
    Public Property ProductIdCode As String = String.Empty
End Class
