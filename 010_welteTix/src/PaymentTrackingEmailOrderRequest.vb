' Request payload for a payment-tracking order email, naming the file, client, partner and
' recipient, with a need-by date, key/value body content and attached documents.
Imports System.Runtime.Serialization

<DataContract()>
Public Class PaymentTrackingEmailOrderRequest

#Region "PROPERTIES"
    <DataMember()> Public Property FileNo As String = String.Empty
    <DataMember()> Public Property ClientNo As String = String.Empty
    <DataMember()> Public Property BodyContent As Dictionary(Of String, String) = Nothing
    <DataMember()> Public Property PaymentTrackingPartner As String = String.Empty
    <DataMember()> Public Property EmailID As String = String.Empty
    ''' <summary>
    ''' Value type with no initializer, so it defaults to DateTime.MinValue when unset.
    ''' </summary>
    <DataMember()> Public Property NeedByDate As DateTime
    <DataMember()> Public Property documentBytes As List(Of Byte()) = Nothing
    <DataMember()> Public Property documentIDList As List(Of Long) = Nothing
#End Region

End Class
