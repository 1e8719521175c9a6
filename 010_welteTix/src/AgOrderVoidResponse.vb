' Typed containers for the parts of an order-void response, filled and read by the DataContract
' serializer: each property marked DataMember is serialized and deserialized under its own name.
Imports System.Runtime.Serialization

#Region "Order Void Class"
<DataContract()> Public Class AgOrderVoidResponsePriorPolicy
    <DataMember()> Public Property number As Object
    <DataMember()> Public Property amount As Integer
    ''' <summary>
    ''' The brackets only escape the Visual Basic keyword Date, so the member name stays "date";
    ''' being Object, it takes whatever value the serializer produces.
    ''' </summary>
    <DataMember()> Public Property [date] As Object
    <DataMember()> Public Property underwriter As Object
End Class

<DataContract()> Public Class AgOrderVoidResponseNsPrices
    <DataMember()> Public Property gross As Decimal
    <DataMember()> Public Property discount As Decimal
    <DataMember()> Public Property net As Decimal
    <DataMember()> Public Property retained As Decimal
    <DataMember()> Public Property remittance As Decimal
End Class

''' <summary>
''' It has the same five price fields as the Ns class but is a separate type, so changing one leaves
''' the other's contract unchanged.
''' </summary>
<DataContract()> Public Class AgOrderVoidResponseTpsPrices
    <DataMember()> Public Property gross As Decimal
    <DataMember()> Public Property discount As Decimal
    <DataMember()> Public Property net As Decimal
    <DataMember()> Public Property retained As Decimal
    <DataMember()> Public Property remittance As Decimal
End Class

<DataContract()> Public Class AgOrderVoidResponsePdf
    <DataMember()> Public Property request As Boolean
    <DataMember()> Public Property content As Boolean
    <DataMember()> Public Property created As Boolean
    <DataMember()> Public Property ns_url As String
    <DataMember()> Public Property gdrive_url As Object
    <DataMember()> Public Property template As String
    <DataMember()> Public Property template_type As String
End Class

<DataContract()> Public Class AgOrderVoidResponseVoid
    <DataMember()> Public Property request As Boolean
    <DataMember()> Public Property voided As Boolean
    <DataMember()> Public Property reason As Object
    ''' <summary>
    ''' Here date is a String, not Object as in the prior-policy class, so the text is kept as it
    ''' arrives and never parsed into a DateTime.
    ''' </summary>
    <DataMember()> Public Property [date] As String
End Class
#End Region
