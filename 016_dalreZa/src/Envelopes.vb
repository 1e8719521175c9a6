' Persists envelope printing settings (window geometry, address and return-address positions,
' paper, orientation, font and picture placement) in Envelopes.xml inside the folder from
' Helper.GetSettingsFolder. GetSettings returns Nothing when the file is missing or cannot be
' read, so callers must supply their own defaults in that case. SaveSettings follows the same path
' as the dashboard options: serialize to a memory stream, rewind, load into an XmlDocument and
' save. Unlike the dashboard version, it rethrows any failure to the caller.
Imports System.Runtime.Serialization
Imports System.Xml
Imports System.Xml.Serialization

<DataContract>
Public Class Envelopes
    Public Shared Function GetSettings() As Envelopes
        ' Stays Nothing unless the file exists and deserializes, because the Catch below does
        ' nothing.
        Dim _Settings As Envelopes = Nothing
        Try
            Dim _settingsFileName = String.Format("{0}Envelopes.xml", Helper.GetSettingsFolder)
            If IO.File.Exists(_settingsFileName) Then
                Dim deserializer = New XmlSerializer(GetType(Envelopes))

                Using txtReader = New IO.FileStream(_settingsFileName, IO.FileMode.Open, IO.FileAccess.Read)
                    _Settings = CType(deserializer.Deserialize(txtReader), Envelopes)
                End Using
            End If
        Catch ex As Exception
        End Try
        Return _Settings
    End Function
    Public Shared Sub SaveSettings(settings As Envelopes)
        Try
            Dim _settingsFileName = String.Format("{0}Envelopes.xml", Helper.GetSettingsFolder)
            Dim XmlSer = New XmlSerializer(GetType(Envelopes))
            Using memStream = New IO.MemoryStream
                XmlSer.Serialize(memStream, settings)
                ' Rewinding is required so that Load reads the XML from the start rather than from
                ' the end of the stream.
                memStream.Position = 0
                Dim xDoc = New XmlDocument
                xDoc.Load(memStream)
                xDoc.Save(_settingsFileName)
            End Using
        Catch ex As Exception
            ' Rethrows with the original stack trace, so a failed save reaches the caller.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor to create the instance before filling
    ''' it from the XML.
    ''' </summary>
    Public Sub New()

    End Sub

#Region " Properties "
    <DataMember()>
    Public Property nLeft() As Integer = 0

    <DataMember()>
    Public Property nTop() As Integer = 0

    <DataMember()>
    Public Property nWidth() As Integer = 11190

    <DataMember()>
    Public Property nHeight() As Integer = 7815

    <DataMember()>
    Public Property iWindowState() As Short = 0

    <DataMember()>
    Public Property nAddressPositionLeft() As Single = 0

    <DataMember()>
    Public Property nAddressPositionTop() As Single = 0

    <DataMember()>
    Public Property iPrintReturnAddress() As Short = 0

    <DataMember()>
    Public Property nReturnAddressPositionLeft() As Single = 0

    <DataMember()>
    Public Property nReturnAddressPositionTop() As Single = 0

    ''' <summary>
    ''' Paper size and bin have no initializer, so they are 0 unless set or read from the file.
    ''' </summary>
    <DataMember()>
    Public Property iPaperSize() As Integer

    <DataMember()>
    Public Property iPaperBin() As Integer

    <DataMember()>
    Public Property iOrientation() As Short = 1

    <DataMember()>
    Public Property sFontName() As String = "Arial"

    <DataMember()>
    Public Property iFontSize() As Short = 10

    ''' <summary>
    ''' Typed as String, so the default is the text "False"; it is not a Boolean like the other font
    ''' flags.
    ''' </summary>
    <DataMember()>
    Public Property bFontBold() As String = CStr(False)

    <DataMember()>
    Public Property bFontItalic() As Boolean = False

    <DataMember()>
    Public Property bFontUnderline() As Boolean = False

    <DataMember()>
    Public Property bFontStrikethru() As Boolean = False

    ''' <summary>
    ''' Stored as an OLE color integer rather than a Color, so it serializes as a plain number.
    ''' </summary>
    <DataMember()>
    Public Property nFontColor() As Integer = ColorTranslator.ToOle(Color.Black)

    <DataMember()>
    Public Property iPrintPicture() As Short = 0

    ''' <summary>
    ''' An empty name stands for no picture file.
    ''' </summary>
    <DataMember()>
    Public Property sPictureFileName() As String = String.Empty

    <DataMember()>
    Public Property nPictureWidth() As Single = 1.0

    <DataMember()>
    Public Property nPictureHeight() As Single = 1.0

    <DataMember()>
    Public Property nPicturePositionLeft() As Single = 0.0

    <DataMember()>
    Public Property nPicturePositionTop() As Single = 0.0
#End Region
End Class
