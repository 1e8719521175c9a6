' Keeps the dashboard window layout (window state, size, location, split width and three column
' widths) in an XML file named by the settings folder that Helper.GetSettingsFolder returns.
' GetSettings starts from built-in defaults, replaces them with the deserialized file when it
' exists, and falls back to defaults if reading fails. SaveSettings serializes into memory, loads
' that XML into an XmlDocument and writes it to the same path. Read and write errors are
' swallowed, so callers always get an object and never see a save failure.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Serialization

<DataContract>
Public Class DashboardOptions
    Public Shared Function GetSettings() As DashboardOptions
        ' These values are returned unchanged when no settings file exists yet.
        Dim _Settings As New DashboardOptions With {.ClosingDateColWidth = "140", .FileColWidth = "120", .Location = New Point(0, 0), _
                                                    .Size = New Size(458, 581), .SplitWidth = 458, .TrackingColWidth = 200, .WindowState = 0}
        Try
            Dim _settingsFileName = String.Format("{0}welviLix.xml", Helper.GetSettingsFolder)
            If IO.File.Exists(_settingsFileName) Then
                Dim deserializer = New XmlSerializer(GetType(DashboardOptions))

                Using txtReader = New IO.FileStream(_settingsFileName, IO.FileMode.Open, IO.FileAccess.Read)
                    _Settings = CType(deserializer.Deserialize(txtReader), DashboardOptions)
                End Using
            End If
        Catch ex As Exception
            ' A failed Deserialize leaves _Settings as the default instance, so this resets its
            ' fields, but Size becomes 1540x798 instead of the 458x581 used when no file exists.
            _Settings.ClosingDateColWidth = "140"
            _Settings.FileColWidth = "120"
            _Settings.Location = New Point(0, 0)
            _Settings.Size = New Size(1540, 798)
            _Settings.SplitWidth = 458
            _Settings.TrackingColWidth = 200
            _Settings.WindowState = 0
        End Try
        Return (_Settings)
    End Function
    Public Shared Sub SaveSettings(settings As DashboardOptions)
        Try
            Dim _settingsFileName = String.Format("{0}welviLix.xml", Helper.GetSettingsFolder)
            Dim XmlSer = New XmlSerializer(GetType(DashboardOptions))
            Using memStream = New IO.MemoryStream
                XmlSer.Serialize(memStream, settings)
                ' Rewinding is required: after Serialize the position is at the end, and Load
                ' would find no XML.
                memStream.Position = 0
                Dim xDoc = New XmlDocument
                xDoc.Load(memStream)
                xDoc.Save(_settingsFileName)
            End Using
        Catch ex As Exception
        End Try
    End Sub

    <DataMember()>
    Public Property WindowState() As Integer = 0
    <DataMember()>
    Public Property Size() As Size = New Size(0, 0)
    <DataMember()>
    Public Property Location() As Point = New Point(0, 0)
    ''' <summary>
    ''' A -1 stays only when an instance is built without these initializers being overwritten, for
    ''' example when the XML lacks that element.
    ''' </summary>
    <DataMember()>
    Public Property SplitWidth() As Integer = -1
    <DataMember()>
    Public Property FileColWidth() As Integer = -1
    <DataMember()>
    Public Property TrackingColWidth() As Integer = -1
    <DataMember()>
    Public Property ClosingDateColWidth() As Integer = -1
End Class
