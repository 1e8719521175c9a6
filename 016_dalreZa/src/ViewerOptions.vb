' Stores the viewer's window layout, zoom levels, column widths and paths in an XML file in the
' settings folder. GetSettings reads that file, or builds defaults when it is absent, and then
' resets a missing import path to the desktop. SaveSettings writes an instance back to the same
' file. Both methods swallow every exception.
Imports System.IO
Imports System.Xml
Imports System.Drawing
Imports System.Runtime.Serialization

''' <summary>
''' When a stored file lacks a property, that property keeps the initializer value shown here.
''' </summary>
<DataContract()> Public Class ViewerOptions
    <DataMember> Public Property WindowState As Integer = 0
    <DataMember> Public Property Size As Size = New Size(0, 0)
    <DataMember> Public Property Location As Point = New Point(0, 0)
    <DataMember> Public Property AutoSaveScans As Integer = 1
    <DataMember> Public Property ImportPath As String = String.Empty
    <DataMember> Public Property IMGZoom As Integer = 25
    <DataMember> Public Property PDFZoom As Integer = 75
    <DataMember> Public Property RTFZoom As Integer = 75
    <DataMember> Public Property VSPZoom As Integer = 75
    <DataMember> Public Property SplitWidth As Integer = -1
    <DataMember> Public Property DocColWidth As Integer = -1
    <DataMember> Public Property DateColWidth As Integer = -1
    <DataMember> Public Property SizeColWidth As Integer = -1
    <DataMember> Public Property CreatedByColWidth As Integer = -1
    <DataMember> Public Property UseAdobeReader As Integer = 0
    <DataMember> Public Property DoxMoverSourcePath As String = String.Empty

    ''' <summary>
    ''' Retrieves the application viewer settings object
    ''' </summary>
    Shared Function GetSettings() As ViewerOptions
        Dim settings As ViewerOptions = Nothing
        Try
            ' Create the file name in the settings folder
            Dim fileName As String = String.Format("{0}Viewer.xml", Helper.GetSettingsFolder)
            ' The file name appends "Viewer.xml" directly to the folder string, so that string
            ' must end with a separator. With no file, the default branch sets three zooms to 100
            ' and AutoSaveScans to 0, while VSPZoom stays 75.
            If File.Exists(fileName) Then

                ' Deserialize the object from the settings folder
                Dim serializer As New Xml.Serialization.XmlSerializer(GetType(ViewerOptions))
                Using fs As New FileStream(fileName, FileMode.Open, FileAccess.Read)
                    ' Deserialize returns Object, and this assignment relies on implicit
                    ' conversion.
                    settings = serializer.Deserialize(fs)
                End Using

            Else
                ' Create a new instance of the object
                settings = New ViewerOptions With {.WindowState = 0,
                                                   .ImportPath = String.Empty,
                                                   .UseAdobeReader = 0,
                                                   .AutoSaveScans = 0,
                                                   .IMGZoom = 100,
                                                   .PDFZoom = 100,
                                                   .RTFZoom = 100,
                                                   .SplitWidth = -1,
                                                   .DocColWidth = -1, .DateColWidth = -1, .SizeColWidth = -1, .DoxMoverSourcePath = String.Empty}
            End If
            ' If the stored path no longer exists, reset it to the desktop.
            If Not System.IO.Directory.Exists(settings.ImportPath) Then
                ' Directory.Exists is False for an empty string, so a fresh instance always gets
                ' the desktop path.
                settings.ImportPath = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory))
            End If
        Catch ex As Exception
        End Try
        ' If the file exists but cannot be read, settings is never assigned and Nothing is
        ' returned.
        Return settings
    End Function

    ''' <summary>
    ''' Serializes the application viewer settings
    ''' </summary>
    Shared Sub SaveSettings(settings As ViewerOptions)
        ' Failures are ignored, so callers cannot tell whether the save happened.
        Try

            ' Create the file name
            Dim fileName As String = String.Format("{0}Viewer.xml", Helper.GetSettingsFolder)

            ' Serialize the object to the settings folder
            Dim serializer As New Xml.Serialization.XmlSerializer(GetType(ViewerOptions))
            ' Serializing to memory first means the file is written only after complete XML is
            ' produced.
            Using ms As New MemoryStream
                serializer.Serialize(ms, settings)
                ms.Position = 0
                Dim xdoc As New XmlDocument()
                xdoc.Load(ms)
                xdoc.Save(fileName)
            End Using

        Catch ex As Exception
        End Try
    End Sub

End Class
