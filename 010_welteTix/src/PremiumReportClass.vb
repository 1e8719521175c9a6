' Defines data-transfer shapes for premium report rows: two DataContract classes, where the
' DataContractSerializer writes only the DataMember properties, plus a plain class. No class calls
' another; callers fill the properties and pass the objects on.
Imports System.Runtime.Serialization

<DataContract()>
Public Class usp_RealtorPremiumReport_Result

    <DataMember()>
    Public Property ID As Integer
    <DataMember()>
    Public Property ccMasterID As Nullable(Of Long)
    <DataMember()>
    Public Property fileNo As String
    <DataMember()>
    Public Property CustCode As String
    <DataMember()>
    Public Property CustName As String
    ''' <summary>
    ''' Not marked DataMember, so it is never serialized; it returns CustName at read time, and
    ''' Nothing when CustName is Nothing.
    ''' </summary>
    Public ReadOnly Property CloseOffcr() As String
        Get
            Return CustName
        End Get
    End Property
    <DataMember()>
    Public Property custEmail As String
    <DataMember()>
    Public Property CustPhone As String
    ''' <summary>
    ''' Amounts in this class are nullable, so an absent value stays Nothing rather than becoming
    ''' 0D.
    ''' </summary>
    <DataMember()>
    Public Property Premium As Nullable(Of Decimal)
    <DataMember()>
    Public Property Remit As Nullable(Of Decimal)
    <DataMember()>
    Public Property SetlFeeBuyer As Nullable(Of Decimal)
    <DataMember()>
    Public Property SetlFeeSeller As Nullable(Of Decimal)
    <DataMember()>
    Public Property UPSFee As Nullable(Of Decimal)

End Class
<DataContract()>
Public Class usp_PremiumReport_Result
    Public Sub New()
        MyBase.New()
    End Sub
    <DataMember()>
    Public Property ID As Integer
    <DataMember()>
    Public Property ccMasterID As Long
    <DataMember()>
    Public Property fileNo As String
    <DataMember()>
    Public Property CloseOffcr As String
    ''' <summary>
    ''' These amounts are plain Decimal, so an unset Premium reads and serializes as 0, which cannot
    ''' be told apart from a real zero.
    ''' </summary>
    <DataMember()>
    Public Property Premium As Decimal
    <DataMember()>
    Public Property Remit As Decimal
    <DataMember()>
    Public Property SetlFeeBuyer As Decimal
    <DataMember()>
    Public Property SetlFeeSeller As Decimal
    <DataMember()>
    Public Property UPSFee As Decimal

End Class

''' <summary>
''' Carries no serialization attributes; its ten properties are independent read/write values with
''' no logic linking them.
''' </summary>
Public Class Mastertable
    Public Property CloseOffcr As String
    Public Property CustCode As String
    Public Property CustEmail As String
    Public Property CustPhone As String
    Public Property ClosedFiles As Integer
    Public Property AvgPremium As Decimal
    Public Property TotalPremium As Decimal
    Public Property AvgSetlFeeBuyer As Decimal
    Public Property AvgSetlFeeSeller As Decimal
    Public Property AvgUPSFee As Decimal

End Class
