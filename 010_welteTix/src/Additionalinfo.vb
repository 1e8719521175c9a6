' Holds loan and sale details for an order as a data contract; all twelve properties are
' DataMembers, so each one travels when the object is serialized.
Imports System.Runtime.Serialization
<DataContract()> _
Public Class Additionalinfo
    <DataMember()> Public Property loannumber As String = String.Empty
    <DataMember()> Public Property mortgageamount As String = String.Empty
    <DataMember()> Public Property mortgagedate As String = String.Empty
    <DataMember()> Public Property salesPrice As String = String.Empty
    <DataMember()> Public Property closingDate As Date? = Nothing
    <DataMember()> Public Property isRefinance As Boolean = False
    <DataMember()> Public Property loanType As loanType = loanType.FHA
    <DataMember()> Public Property creatorType As creatorType = creatorType.Customer
    <DataMember()> Public Property loanamount As String = String.Empty
    <DataMember()> Public Property UserFileNo As String = String.Empty
    ''' <summary>
    ''' Unlike the members above, dateRequired and propertyOwnerName have no initializer, so a new
    ''' instance starts with both as Nothing rather than empty.
    ''' </summary>
    <DataMember()> Public Property dateRequired As Date?
    <DataMember()> Public Property propertyOwnerName As String
End Class
