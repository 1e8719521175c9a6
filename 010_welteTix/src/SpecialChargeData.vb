' Serializable special-charge amounts (actual premium, actual and calculated remittance) with a
' transaction code and its description. Unlike EndorsementData, the amounts have no Specified
' flags.
Imports System.Runtime.Serialization

<DataContract()>
Public Class SpecialChargeData
    <DataMember>
    Public Property ActualPremium As Decimal
    <DataMember>
    Public Property ActualRemittance As Decimal
    <DataMember>
    Public Property CalculatedRemittance As Decimal
    <DataMember>
    Public Property TransCode As String
    <DataMember>
    Public Property TransCodeDescription As String
End Class
