' Stores window positions, last selections and per-screen folder paths for the import and export
' screens in an XML file under the application settings folder. One root object holds the
' top-level values plus optional nested objects, one per screen, each with Left, Top and Path.
' GetSettings reads the file or builds a fresh object, and in both cases replaces an empty Import
' or Export path with the desktop folder. A caller can change properties on the returned instance
' and pass it to SaveSettings, which rewrites the whole file.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.IO
<DataContract()> Public Class ImportExport

    ''' <summary>
    ''' XmlSerializer calls the parameterless constructor before reading, so any element missing
    ''' from an older file keeps these initial values; for example, Left and Top stay 500.
    ''' </summary>
    <DataMember()> Public Property Left As Long = 500
    <DataMember()> Public Property Top As Long = 500
    <DataMember()> Public Property LastSelection As String = String.Empty
    <DataMember()> Public Property LastUWCode As String = String.Empty
    <DataMember()> Public Property LastUWState As String = String.Empty
    <DataMember()> Public Property LastUWArea As String = String.Empty

    ''' <summary>
    ''' When no file exists, GetSettings creates only Import and Export. The other nested objects
    ''' stay Nothing until a caller assigns them, and XmlSerializer writes no element for a Nothing
    ''' member.
    ''' </summary>
    <DataMember()> Public Property Import As ImportClass = Nothing
    <DataMember()> Public Property ImportCX As ImportCXClass = Nothing
    <DataMember()> Public Property ImportEL As ImportELClass = Nothing
    <DataMember()> Public Property ImportRQ As ImportRQClass = Nothing
    <DataMember()> Public Property ImportST As ImportSTClass = Nothing

    <DataMember()> Public Property Export As ExportClass = Nothing
    <DataMember()> Public Property ExportAL As ExportALClass = Nothing
    <DataMember()> Public Property ExportRQ As ExportRQClass = Nothing

    <DataContract()> Public Class ImportClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ImportCXClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ImportELClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ImportRQClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty
        ''' <summary>
        ''' Fields wraps a string array, and XmlSerializer writes each entry as its own child
        ''' element inside Field.
        ''' </summary>
        <DataMember()> Public Property Fields As ImportRQFieldClass = Nothing

    End Class

    <DataContract()> Public Class ImportRQFieldClass

        <DataMember()> Public Property Field As String()

    End Class

    <DataContract()> Public Class ImportSTClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ExportClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ExportALClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    <DataContract()> Public Class ExportRQClass

        <DataMember()> Public Property Left As Long = 500
        <DataMember()> Public Property Top As Long = 500
        <DataMember()> Public Property Path As String = String.Empty

    End Class

    Public Shared Function GetSettings() As ImportExport

        Dim _ImportExportSettings As ImportExport = Nothing

        Try
            ' The settings folder is joined directly with no separator added, so it must already
            ' end with one for the file to land inside the ccImportExport subfolder.
            Dim fName As String = String.Format("{0}ccImportExport\ImportExport.xml", Helper.GetSettingsFolder)

            ' A missing file is not treated as an error: a new object is built with only Import
            ' and Export set, both pointing at the user's desktop folder.
            If File.Exists(fName) Then
                Dim xs As New XmlSerializer(GetType(ImportExport))
                Using rd As New FileStream(fName, FileMode.Open, FileAccess.Read)
                    ' The whole file is read into a new instance. A malformed file throws here,
                    ' and the exception ends in the empty Catch below.
                    _ImportExportSettings = CType(xs.Deserialize(rd), ImportExport)
                End Using
            Else
                _ImportExportSettings = New ImportExport
                _ImportExportSettings.Export = New ExportClass
                _ImportExportSettings.Import = New ImportClass
                _ImportExportSettings.Export.Path = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                _ImportExportSettings.Import.Path = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End If

            ' These checks also cover a file that was saved with an empty Path, so the desktop
            ' folder is put back on every load.
            If _ImportExportSettings.Export.Path = String.Empty Then
                _ImportExportSettings.Export.Path = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End If

            If _ImportExportSettings.Import.Path = String.Empty Then
                _ImportExportSettings.Import.Path = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
            End If

        Catch ex As Exception

        End Try

        ' The Catch block discards every exception, so the caller gets whatever was assigned
        ' before the failure. That is Nothing if reading or deserialization failed, or a partly
        ' defaulted object if a later step failed.
        Return _ImportExportSettings

    End Function

    Public Shared Sub SaveSettings(settings As ImportExport)

        Try
            Dim fName As String = String.Format("{0}ccImportExport\ImportExport.xml", Helper.GetSettingsFolder)
            Dim xs As New XmlSerializer(GetType(ImportExport))
            ' Serializing into memory first means a serialization error is raised before the file
            ' is touched, so any existing file stays as it was.
            Using ms As New MemoryStream
                xs.Serialize(ms, settings)
                ' This rewinds the stream after writing; without it, XmlDocument.Load would start
                ' at the end and find no root element.
                ms.Position = 0
                Dim doc = New Xml.XmlDocument()
                doc.Load(ms)
                ' This overwrites the file. Failures, including a missing ccImportExport folder,
                ' are passed on to the caller.
                doc.Save(fName)
            End Using
        Catch ex As Exception
            ' Throw without an argument rethrows the same exception and keeps its original stack
            ' trace.
            Throw
        End Try

    End Sub

End Class
