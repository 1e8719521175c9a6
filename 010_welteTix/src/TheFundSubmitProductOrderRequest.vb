' Order submission carrying caller, client and file identifiers, one product's code and name, two
' dates, notes and a list of Long document ids.
Imports System.Runtime.Serialization
Imports Newtonsoft.Json

<DataContract()>
Public Class TheFundSubmitProductOrderRequest

    <DataMember()>
    Public Property emailID As String = String.Empty

    <DataMember()>
    Public Property clientNo As String = String.Empty

    <DataMember()>
    Public Property fileNo As String = String.Empty

    <DataMember()>
    Public Property productCode As String = String.Empty

    <DataMember()>
    Public Property productName As String = String.Empty

    ''' <summary>
    ''' The two dates have no initializer, so an unset date holds Date's default, midnight on 1
    ''' January of year 1.
    ''' </summary>
    <DataMember()>
    Public Property searchFromDate As Date

    <DataMember()>
    Public Property neededByDate As Date

    <DataMember()>
    Public Property notes As String = String.Empty

    ''' <summary>
    ''' documentIds starts as Nothing, not as an empty list.
    ''' </summary>
    <DataMember()>
    Public Property documentIds As List(Of Long)

End Class
