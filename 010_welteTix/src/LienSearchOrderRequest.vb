' Data contract for placing a lien search order. It carries the login and partner credentials,
' file and client numbers, the chosen order type, product options and flags, and references to
' attached documents. Strings default to empty and numbers to zero, so unset members serialize as
' those values rather than Nothing.
Imports System.Runtime.Serialization

<DataContract()>
Public Class LienSearchOrderRequest
    <DataMember()> Public Property EmailID As String = String.Empty
    <DataMember()> Public Property Password As String = String.Empty
    <DataMember()> Public Property FileNo As String = String.Empty
    <DataMember()> Public Property ClientNo As String = String.Empty
    <DataMember()> Public Property NeedByDate As String = String.Empty
    <DataMember()> Public Property SpecialInstructions As String = String.Empty
    <DataMember()> Public Property LienSearchCredentialsID As String = String.Empty
    <DataMember()> Public Property LienSearchCredentialsPWD As String = String.Empty
    <DataMember()> Public Property LienSearchPartner As String = String.Empty
    ''' <summary>
    ''' OrderType holds the numeric ID and OrderTypeDescription the text, the same pair an OrderType
    ''' entry carries.
    ''' </summary>
    <DataMember()> Public Property OrderType As Int32 = 0
    <DataMember()> Public Property OrderTypeDescription As String = String.Empty
    <DataMember()> Public Property LienProductOptions As String = String.Empty
    ''' <summary>
    ''' RushOrder, PayOffLetterOnly and IsShortSale travel as strings, while isRefinance and
    ''' HasHELOC are Booleans that default to False.
    ''' </summary>
    <DataMember()> Public Property RushOrder As String = String.Empty
    <DataMember()> Public Property PayOffLetterOnly As String = String.Empty
    ''' <summary>
    ''' DocumentInfo and documentIDList have no initializer and stay Nothing unless the caller
    ''' assigns them.
    ''' </summary>
    <DataMember()> Public Property DocumentInfo As Dictionary(Of String, Integer)
    <DataMember()> Public Property documentIDList As List(Of Int64)
    <DataMember()> Public Property IsShortSale As String = String.Empty
    <DataMember()> Public Property AdditionalContactEmail As String = String.Empty
    <DataMember()> Public Property isRefinance As Boolean = False
    <DataMember()> Public Property HasHELOC As Boolean = False
End Class
