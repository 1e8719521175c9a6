Imports System.Runtime.Serialization
<DataContract()> _
Public Class CriticalItems
    <DataMember()> Public Property nameType As Integer = 0
    <DataMember()> Public Property name As String = String.Empty
    ''' <summary>
    ''' Starts as Nothing; check before reading its members.
    ''' </summary>
    <DataMember()> Public Property address As Address1 = Nothing
    <DataMember()> Public Property notes As String = String.Empty
End Class

''' <summary>
''' One row of OrderExpress's required-items grid (columns Type, Name and Notes), made from a
''' CriticalItems entry of the order.
''' </summary>
Public Class CriticalItemsClass
    Public Property Type As String
    Public Property Name As String
    Public Property Notes As String
End Class
