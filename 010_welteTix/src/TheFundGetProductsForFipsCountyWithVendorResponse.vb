' Returns products as a string-to-string dictionary with success and ErrorMessage. It does not
' inherit Response, so it has no orderId.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class TheFundGetProductsForFipsCountyWithVendorResponse

    <DataMember()>
    Public Property success As Boolean = False

    <DataMember()>
    Public Property ErrorMessage As String = String.Empty

    ''' <summary>
    ''' products starts as Nothing, so check it before reading when success is False.
    ''' </summary>
    <DataMember()>
    Public Property products As Dictionary(Of String, String)


End Class
