' Data contracts for looking up files by property address: the request carries street, city,
' state, zip and client ID, and the response returns matching files with their file number,
' tracking name and buyer/seller lists.
Imports System.Runtime.Serialization
<DataContract()> Public Class FileByPropertyAddressResponse
    Inherits Response
    <DataMember()> Public files As List(Of FileByPropertyAddress)
End Class

<DataContract()> Public Class FileByPropertyAddress
    <DataMember()> Public ccMasterID As Long
    <DataMember()> Public fileNo As String
    <DataMember()> Public buyersellers As List(Of BuyerSeller)
    <DataMember()> Public trackingName As String
End Class

''' <summary>
''' Unlike the two classes above, this request class has no DataContract or DataMember attributes,
''' so it relies on its public fields alone.
''' </summary>
Public Class FileByPropertyAddressRequest
    Public PropStreet As String
    Public propCity As String
    Public PropState As String
    Public propZip As String
    Public ClientID As Integer
End Class
