' Serializable response that extends Response with keyed option lists, most of them
' string-to-string dictionaries, along with the office, underwriter and firm selections and the
' flags that go with them.
Imports System.Runtime.Serialization

<DataContract>
Public Class JALROVIOBusTransResponse
    Inherits Response
    <DataMember>
    Public Property transactionType As Dictionary(Of String, String)
    <DataMember>
    Public Property businessSegment As Dictionary(Of String, String)
    <DataMember>
    Public Property offices As Dictionary(Of String, String)
    <DataMember>
    Public Property officeID As String = String.Empty
    <DataMember>
    Public Property orderinfo As Boolean = False
    <DataMember>
    Public Property searchType As Dictionary(Of String, String)
    <DataMember>
    Public Property municipalSearchType As Dictionary(Of String, String)
    ''' <summary>
    ''' This is the only dictionary whose values are JALROVIOCopyType objects, which hold a short
    ''' and a full description.
    ''' </summary>
    <DataMember>
    Public Property copyType As Dictionary(Of String, JALROVIOCopyType)
    <DataMember>
    Public Property underWriters As Dictionary(Of String, String)
    <DataMember>
    Public Property UnderwriterCode As String = String.Empty
    <DataMember>
    Public Property lockinOfficeandUnderwriterCode As Boolean = False
    ''' <summary>
    ''' Lacks a DataMember attribute, so DataContractSerializer leaves it out of the serialized
    ''' response.
    ''' </summary>
    Public Property isCPL As Boolean
    <DataMember>
    Public Property firms As Dictionary(Of String, String)
    <DataMember>
    Public Property firmID As String
    <DataMember>
    Public Property firmloaded As Boolean
    <DataMember>
    Public Property enableUWR As Boolean
End Class
