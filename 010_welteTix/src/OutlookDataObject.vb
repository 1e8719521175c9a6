Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.InteropServices.ComTypes

''' <summary>
''' Reads the files that a mail program drops as virtual files (mail messages and attachments
''' dragged out of Outlook): GetData("FileGroupDescriptor") or ("FileGroupDescriptorW") gives their
''' names, GetData("FileContents") their contents, one MemoryStream per name in the same order. Any
''' other format comes from the dropped data as it is.
''' </summary>
Public Class OutlookDataObject
    Private ReadOnly _data As System.Windows.Forms.IDataObject

    Public Sub New(ByVal data As System.Windows.Forms.IDataObject)
        _data = data
    End Sub

    Public Function GetData(ByVal format As String) As Object
        Select Case format
            Case "FileGroupDescriptor", "FileGroupDescriptorW"
                Return FileNames(format = "FileGroupDescriptorW")
            Case "FileContents"
                Dim names As String() = FileNames(_data.GetDataPresent("FileGroupDescriptorW"))
                Dim contents(names.Length - 1) As MemoryStream
                For index As Integer = 0 To names.Length - 1
                    contents(index) = FileContents(index)
                Next
                Return contents
            Case Else
                Return _data.GetData(format)
        End Select
    End Function

    ' FILEGROUPDESCRIPTOR: a count, then one 72-byte header and a 260-character name per file
    ' (ANSI bytes, or UTF-16 in the W form).
    Private Function FileNames(ByVal unicode As Boolean) As String()
        Dim descriptor As New MemoryStream()
        DirectCast(_data.GetData(If(unicode, "FileGroupDescriptorW", "FileGroupDescriptor")), Stream).CopyTo(descriptor)
        Dim bytes As Byte() = descriptor.ToArray()
        Dim nameBytes As Integer = If(unicode, 520, 260)
        Dim names(BitConverter.ToInt32(bytes, 0) - 1) As String
        For index As Integer = 0 To names.Length - 1
            Dim offset As Integer = 4 + index * (72 + nameBytes) + 72
            Dim name As String = If(unicode, Text.Encoding.Unicode, Text.Encoding.Default).GetString(bytes, offset, nameBytes)
            names(index) = name.Substring(0, name.IndexOf(ChrW(0)))
        Next
        Return names
    End Function

    ' The index-th file's contents: asked of the drop source by index where it answers in COM's
    ' terms, as a stream; otherwise the one FileContents the data carries.
    Private Function FileContents(ByVal index As Integer) As MemoryStream
        Dim source As ComTypes.IDataObject = TryCast(_data, ComTypes.IDataObject)
        Dim contents As New MemoryStream()
        If source Is Nothing Then
            DirectCast(_data.GetData("FileContents"), Stream).CopyTo(contents)
            Return contents
        End If
        Dim request As New FORMATETC With {.cfFormat = CShort(System.Windows.Forms.DataFormats.GetFormat("FileContents").Id), .dwAspect = DVASPECT.DVASPECT_CONTENT, .lindex = index, .ptd = IntPtr.Zero, .tymed = TYMED.TYMED_ISTREAM}
        Dim medium As STGMEDIUM
        source.GetData(request, medium)
        Dim stream As IStream = DirectCast(Marshal.GetObjectForIUnknown(medium.unionmember), IStream)
        Marshal.Release(medium.unionmember)
        Dim stat As ComTypes.STATSTG
        stream.Stat(stat, 1)
        Dim buffer(CInt(stat.cbSize) - 1) As Byte
        stream.Read(buffer, buffer.Length, IntPtr.Zero)
        contents.Write(buffer, 0, buffer.Length)
        contents.Position = 0
        Return contents
    End Function
End Class
