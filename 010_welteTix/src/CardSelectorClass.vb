''' <summary>
''' Holds a card's code, name, address, city-state-zip, phone and fax as strings, each starting as
''' String.Empty rather than Nothing.
''' </summary>
Public Class CardSelectorClass
    Public Property CardAddress As String = String.Empty
    Public Property CardCityStateZip As String = String.Empty
    Public Property CardCode As String = String.Empty
    Public Property CardFax As String = String.Empty
    Public Property CardName As String = String.Empty
    Public Property CardPhone As String = String.Empty
End Class
