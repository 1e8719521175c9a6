' Defines data contracts for requesting a title search order's documents and for returning them as
' a list of Documentbyte entries. Each entry carries its content as a string, plus a name, type,
' link and extension. Both response classes inherit from Response and add the same single
' documents list. DocumentInfo describes a document by numeric IDs rather than by its content.
Imports System.Runtime.Serialization

<DataContract()>
Public Class TitleSearchDocumentsRequest

    <DataMember()>
    Public Property TitleSearchOrderID As String = String.Empty

    <DataMember()>
    Public Property ClientNo As String = String.Empty

    <DataMember()>
    Public Property fileNo As String = String.Empty

    <DataMember()>
    Public Property emailID As String = String.Empty

    <DataMember()>
    Public Property partnerName As String = String.Empty


End Class

<DataContract()>
Public Class TitleSearchDocumentsInfoResponse
    Inherits Response
    ''' <summary>
    ''' With no initializer, the list is Nothing until it is assigned, so check it before iterating.
    ''' </summary>
    <DataMember()>
    Public Property documents As List(Of Documentbyte)

End Class

<DataContract()>
Public Class DocumentInfo

    <DataMember()>
    Public Property documentid As Long

    <DataMember()>
    Public Property DocumentName As String

    <DataMember()>
    Public Property ccmasterid As Long

    <DataMember()>
    Public Property clientid As Integer

    <DataMember()>
    Public Property extn As String

End Class

<DataContract()>
Public Class TitleSearchDocumentsResponse
    Inherits Response
    <DataMember()>
    Public Property documents As List(Of Documentbyte)

End Class
<DataContract()>
Public Class Documentbyte

    <DataMember()>
    Public Property docBytes As String = String.Empty

    <DataMember()>
    Public Property documentName As String = String.Empty

    <DataMember()>
    Public Property docType As String = String.Empty

    <DataMember()>
    Public Property docLink As String = String.Empty

    <DataMember()>
    Public Property docExtension As String = String.Empty


End Class
