' Serializable pair of a charge name and a decimal amount, for one extra charge.
Imports System.Runtime.Serialization

<DataContract()>
Public Class AdditionalChargeData
    <DataMember>
    Public Property Name As String
    <DataMember>
    Public Property Value As Decimal
End Class
