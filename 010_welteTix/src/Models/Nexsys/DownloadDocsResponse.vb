' Response shapes for document downloads. The document class holds per-document fields, while
' DownloadDocsResponse adds a single string-to-string dictionary on top of Response.
Imports Newtonsoft.Json
Imports System.Runtime.Serialization

Namespace Models.Nexsys

    Public Class document
        Public Property id As Integer
        Public Property name As String
        Public Property bytes As String
        Public Property pageType As String
        Public Property isPaper As Boolean
        Public Property sequenceNumber As Integer
        Public Property totalPages As Integer
        Public Property type As String
        Public Property documentID As String
    End Class
    <DataContract()>
    Public Class DownloadDocsResponse
        Inherits Response
        ''' <summary>
        ''' This is a public field rather than a property, and DataMember still includes it in the
        ''' serialized contract.
        ''' </summary>
        <DataMember()>
        Public files As Dictionary(Of String, String)
    End Class
End Namespace
