' Data contract response that extends Response with the list of documents in a completed package.
Imports System.Runtime.Serialization

Namespace Models.DocuSign
<DataContract()>
Public Class CompletedPackage
    Inherits Response
#Region "Properties"
    <DataMember()> _
    Public Property docs As List(Of Document)
#End Region
End Class
End Namespace
