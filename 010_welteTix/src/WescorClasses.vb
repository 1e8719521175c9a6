' Defines request and response shapes marked as data contracts, so DataContractSerializer writes
' and reads only their DataMember members. The zip-search, file-detail and search-type requests
' each embed a WCCreds object. The document and upload requests carry their identifiers as flat
' members instead. WescorSearchZipResponse nests a list of SearchTypesClass pairs, and
' WestCorResponse adds a single string to Response. Strings start empty and numbers start at zero,
' but lists, arrays, streams and nested objects start as Nothing.
Imports System.Runtime.Serialization

<DataContract>
Public Class WCSearchZip
    <DataMember>
    Public Property ZipCode As String = String.Empty
    <DataMember>
    Public Property credentials As WCCreds
End Class

<DataContract>
Public Class WCGetFileDetails
    <DataMember>
    Public Property orderID As String = String.Empty
    <DataMember>
    Public Property fileNo As String = String.Empty
    <DataMember>
    Public Property emailID As String = String.Empty
    <DataMember>
    Public Property credentials As WCCreds
End Class


<DataContract>
Public Class SearchTypesRequest
    <DataMember>
    Public Property ZipCode As String = String.Empty
    <DataMember>
    Public Property credentials As WCCreds
End Class

<DataContract>
Public Class WCCreds
    ''' <summary>
    ''' Declared as Object, so any value assigned here must be a type the serializer knows, or
    ''' serializing the whole request fails.
    ''' </summary>
    <DataMember>
    Public Property extensionData As Object
    <DataMember>
    Public Property AgentNumber As String = String.Empty
    <DataMember>
    Public Property EmailAddress As String = String.Empty
    <DataMember>
    Public Property Password As String = String.Empty
    <DataMember>
    Public Property UserName As String = String.Empty
End Class

<DataContract>
Public Class WestCorResponse
    Inherits Response
    ''' <summary>
    ''' With DataMember this property is included by DataContractSerializer and is written
    ''' to and read from the payload.
    ''' </summary>
    <DataMember>
    Public Property jsonresponse As String = String.Empty
End Class

<DataContract>
Public Class WescorSearchZipResponse
    ''' <summary>
    ''' DataContractSerializer runs neither constructors nor these initializers when reading, so a
    ''' member missing from the payload comes back as Nothing rather than an empty string.
    ''' </summary>
    <DataMember>
    Public Property city As String = String.Empty
    <DataMember>
    Public Property counties As List(Of String)
    <DataMember>
    Public Property state As String = String.Empty
    <DataMember>
    Public Property searchTypes As List(Of SearchTypesClass)
    <DataMember>
    Public Property sellerJoiningPhrases As List(Of String)
    <DataMember>
    Public Property buyerJoiningPhrases As List(Of String)
    <DataMember>
    Public Property mortgageTypes As List(Of String)
    ''' <summary>
    ''' Kept as text, so the payload's date format passes through unchanged and any parsing is left
    ''' to the caller.
    ''' </summary>
    <DataMember>
    Public Property dueDate As String = String.Empty
    <DataMember>
    Public Property email_requestor As String = String.Empty
End Class

<DataContract>
Public Class TestList
    <DataMember>
    Public Property items As List(Of String)
End Class

<DataContract>
Public Class SearchTypesClass
    ''' <summary>
    ''' With no Order set, the serializer writes members alphabetically, so Key comes before Value
    ''' despite the declaration order here.
    ''' </summary>
    <DataMember>
    Public Property Value As String = String.Empty
    <DataMember>
    Public Property Key As String = String.Empty
End Class
'=========================
'=== LienSearch.com Classes per Swagger/Developer Documentation
'=========================
<DataContract>
Public Class LienSearchGetDocumentsRequest
    ''' <summary>
    ''' Sign-in values travel here as separate EmailID and Password members instead of inside a
    ''' WCCreds object.
    ''' </summary>
    <DataMember>
    Public Property EmailID As String = String.Empty
    <DataMember>
    Public Property Password As String = String.Empty
    <DataMember>
    Public Property FileNo As String = String.Empty
    <DataMember>
    Public Property ClientNo As String = String.Empty
    <DataMember>
    Public Property LienSearchPartner As String = String.Empty
End Class

<DataContract>
Public Class LienSearchGetDocumentBytesRequest
    <DataMember>
    Public Property EmailID As String = String.Empty
    <DataMember>
    Public Property Password As String = String.Empty
    <DataMember>
    Public Property FileNo As String = String.Empty
    <DataMember>
    Public Property ClientNo As String = String.Empty
    <DataMember>
    Public Property LienSearchPartner As String = String.Empty
    <DataMember>
    Public Property OrderID As Integer = 0
    <DataMember>
    Public Property CloudStorageID As Int64 = 0
    <DataMember>
    Public Property documentName As String = String.Empty
    <DataMember>
    Public Property documentId As Int64 = 0
End Class

<DataContract>
Public Class UploadDocumentRequest
    <DataMember>
    Public Property ccMasterID As Int64 = 0
    <DataMember>
    Public Property ClientID As Integer = 0
    <DataMember>
    Public Property DocumentName As String = String.Empty
    <DataMember>
    Public Property DocType As String = String.Empty
    <DataMember>
    Public Property DocumentExtn As String = String.Empty
    <DataMember>
    Public Property XML As String = String.Empty
    ''' <summary>
    ''' Content can be supplied either as this byte array or through inputFileStream below, and both
    ''' start as Nothing.
    ''' </summary>
    <DataMember>
    Public Property documentBytes As Byte()
    <DataMember>
    Public Property UserID As String = String.Empty
    <DataMember>
    Public Property FileNo As String = String.Empty
    <DataMember>
    Public Property ClientNo As String = String.Empty
    <DataMember>
    Public Property inputFileStream As IO.Stream
    <DataMember>
    Public Property wantDuplicateBlob As Boolean = False
End Class

' The following are Clear Choice Lien Search Specific classes

<DataContract>
Public Class ClearChoiceLienSearchOrderTypesResponse
    <DataMember>
    Public Property Result As Result
    <DataMember>
    Public Property OrderTypes As OrderType()
    ''' <summary>
    ''' Unlike its neighbours this is a public field, which DataMember still includes in the
    ''' payload.
    ''' </summary>
    <DataMember>
    Public errors As ValidationErrors
    <DataMember>
    Public Property ErrorDescription As String = String.Empty
End Class
