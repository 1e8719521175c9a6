' Serializable response shape, extending welteTix.Response, that carries selection lists: four
' lists of id/code/description entries, a list of town records with community, county and postal
' details, and a state number.
Imports welteTix.Response
Imports System.Runtime.Serialization
<DataContract>
Public Class CATICTitleIntialize : Inherits welteTix.Response
    <DataMember>
    Public Property productTypes As List(Of CaticIDValue)
    <DataMember>
    Public Property municipalTypes As List(Of CaticIDValue)
    <DataMember>
    Public Property TransactionTypes As List(Of CaticIDValue)
    <DataMember>
    Public Property propertyTypes As List(Of CaticIDValue)
    <DataMember>
    Public Property town As List(Of CATICTown)

    ''' <summary>
    ''' Integer here, while SubmitRequest carries stateID as a String.
    ''' </summary>
    <DataMember>
    Public Property StateID As Integer
End Class

<DataContract>
Public Class CATICTown
    <DataMember>
    Public Property townKey As String
    <DataMember>
    Public Property townName As String
    <DataMember>
    Public Property communityKey As String
    <DataMember>
    Public Property communityName As String
    <DataMember>
    Public Property countyName As String
    <DataMember>
    Public Property postalCode As String
End Class

''' <summary>
''' Shared entry type for all four type lists above.
''' </summary>
<DataContract>
Public Class CaticIDValue
    <DataMember>
    Public Property id As Integer
    <DataMember>
    Public Property code As String
    <DataMember>
    Public Property description As String

End Class
