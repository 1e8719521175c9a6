' Data contract for uploading one document: its numeric identifiers, file name, type and
' extension, an XML string, the raw bytes and the acting user.
Imports System.Runtime.Serialization

<DataContract()>
Public Class DocumentUploadRequest
    <DataMember()> Public Property ccMasterId As Int64 = 0
    <DataMember()> Public Property ClientID As Int32 = 0
    <DataMember()> Public Property FileName As String = String.Empty
    <DataMember()> Public Property DocType As String = String.Empty
    <DataMember()> Public Property FileExtn As String = String.Empty
    <DataMember()> Public Property XML As String = String.Empty
    ''' <summary>
    ''' Only filebytes has no initializer, so it stays Nothing unless the caller sets it.
    ''' </summary>
    <DataMember()> Public Property filebytes As Byte()
    <DataMember()> Public Property UserID As String = String.Empty
End Class
