Imports System.Runtime.Serialization

''' <summary>
''' One endorsement saved with a GarbeTix order, as GarbeTix/GetOrderEndorsements returns it:
''' GarbeTixUpdateOptions ticks the matching endorsement row and takes these prices.
''' </summary>
<DataContractAttribute()> _
Public Class tblGarbeTixOrderEndorsement
    <DataMemberAttribute()> Public Property productTypeID As Integer
    <DataMemberAttribute()> Public Property tpsPriceNet As Decimal
    <DataMemberAttribute()> Public Property tpsPriceRemittance As Decimal
End Class
