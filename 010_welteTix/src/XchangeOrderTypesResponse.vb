' Pairs a partner-and-email request with a response whose order types form a string-to-string
' dictionary that defaults to Nothing.
Imports System.Runtime.Serialization

<DataContract>
Public Class XchangeOrderTypesRequest
    <DataMember>
    Public partnerName As String = String.Empty
    <DataMember>
    Public emailID As String = String.Empty
End Class
<DataContract>
Public Class XchangeOrderTypesResponse
    Inherits Response
    <DataMember>
    Public orderTypes As Dictionary(Of String, String) = Nothing
End Class
