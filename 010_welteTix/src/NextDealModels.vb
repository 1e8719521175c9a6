''' <summary>
''' Plain data carriers with no behaviour. NextDealRequest bundles a client's identifiers with lists
''' of documents, buyers and sellers. NextDealResponse returns an error flag and description, an
''' order ID and a URL. NextDealOrders and NextDeal are marked for DataContract serialization, so
''' only their DataMember properties take part, while the other classes expose public fields without
''' serialization attributes.
''' </summary>
Public Class NextDealRequest
    Public emailAddress As String
    Public ClientID As Integer
    Public CCMasterID As Long
    Public partner As String
    Public specificFeatureOnly As Boolean
    Public documentList As List(Of NextDealDocument)
    Public buyerInfo As List(Of BuyerDetails)
    Public sellerInfo As List(Of SellerDetails)
    Public updateOrSubmit As String
    Public orderID As String
End Class
Public Class BuyerDetails
    Public emailAddress As String
    Public buyerFirstName As String
    Public buyerLastName As String
    Public buyerOrder As Integer
End Class
Public Class SellerDetails
    Public emailAddress As String
    Public sellerFirstName As String
    Public sellerLastName As String
    Public sellerOrder As Integer
End Class
Public Class NextDealDocument
    Public documentID As Integer
    Public documentType As String
    Public docTypeName As String
End Class
Public Class NextDealResponse
    Public hasErrors As Boolean
    Public errorDescription As String
    Public orderID As String
    Public nextDealURL As String
End Class
<Runtime.Serialization.DataContract()> Public Class NextDealOrders
    Inherits Response
    ''' <summary>
    ''' Nothing here initialises orders, so it stays Nothing until assigned or filled by
    ''' deserialization; check it before iterating.
    ''' </summary>
    <Runtime.Serialization.DataMember()> Public Property orders As List(Of NextDeal)
End Class
<Runtime.Serialization.DataContract()> Public Class NextDeal
    <Runtime.Serialization.DataMember()> Public Property ID As Integer
    <Runtime.Serialization.DataMember()> Public Property orderID As String
    <Runtime.Serialization.DataMember()> Public Property orderStatus As String
    <Runtime.Serialization.DataMember()> Public Property CreatedDateTime As Date
    <Runtime.Serialization.DataMember()> Public Property NextDealURI As String
End Class
