' Holds label-printing options and saves them as Labels.xml in the application settings folder.
' The options cover window geometry, paper and font choices, start position and an optional
' picture. GetSettings returns a deserialized instance, or Nothing when the file is absent or
' cannot be read, so callers must supply their own defaults in that case. SaveSettings serializes
' the instance into memory and then overwrites the file.
Imports System.Runtime.Serialization
Imports System.Xml.Serialization
Imports System.IO
Imports System.Drawing
<DataContract()> Public Class Labels
    ''' <summary>
    ''' No member carries DataMember, but XmlSerializer ignores these attributes and writes every
    ''' public read/write property, so all of them reach the file.
    ''' </summary>
    Public Property nLeft As Integer = 0
    Public Property nTop As Integer = 0
    Public Property nWidth As Integer = 11190
    Public Property nHeight As Integer = 7815
    Public Property iWindowState As Short = 0
    Public Property iLabelType As Short = 0
    ''' <summary>
    ''' iPaperSize and iPaperBin have no initializer and so start at zero, the same as the other
    ''' Short fields set to 0.
    ''' </summary>
    Public Property iPaperSize As Short
    Public Property iPaperBin As Short
    Public Property iOrientation As Short = 0
    Public Property iPrintStyle As Short = 0
    Public Property sFontName As String = "Arial"
    Public Property iFontSize As Short = 10
    Public Property bFontBold As Boolean = False
    Public Property bFontItalic As Boolean = False
    Public Property bFontUnderline As Boolean = False
    Public Property bFontStrikethru As Boolean = False
    ''' <summary>
    ''' The colour is stored as an OLE colour integer, and ColorTranslator.FromOle turns it back
    ''' into a Color.
    ''' </summary>
    Public Property nFontColor As Integer = ColorTranslator.ToOle(Color.Black)
    Public Property iStartPositionLine As Short = 1
    Public Property iStartPositionCol As Short = 1
    Public Property iPrintPicture As Short = 0
    Public Property sPictureFileName As String = String.Empty
    Public Property nPictureWidth As Single = 1
    Public Property nPictureHeight As Single = 1
    Public Property iPictureAlignment As Short = 0
    Public Property iTraverseDirection As Short = 0
    Public Property iTextAlignment As Short = 0

    Public Shared Function GetSettings() As Labels

        Dim _LabelSettings As Labels = Nothing

        Try
            ' As with ImportExport, the settings folder must end with a separator because none is
            ' added here.
            Dim fName As String = String.Format("{0}Labels.xml", Helper.GetSettingsFolder)

            If File.Exists(fName) Then
                Dim xs As New XmlSerializer(GetType(Labels))
                Using rd As New FileStream(fName, FileMode.Open, FileAccess.Read)
                    _LabelSettings = CType(xs.Deserialize(rd), Labels)
                End Using
            End If
        Catch ex As Exception

        End Try

        ' Any read or parse failure is swallowed and no fallback object is built, so Nothing here
        ' means either a missing file or an unreadable one.
        Return _LabelSettings

    End Function

    Public Shared Sub SaveSettings(settings As Labels)

        Try
            Dim fName As String = String.Format("{0}Labels.xml", Helper.GetSettingsFolder)
            Dim xs As New XmlSerializer(GetType(Labels))
            ' The file is opened only after serialization has succeeded, and save failures are
            ' passed on to the caller.
            Using ms As New MemoryStream
                xs.Serialize(ms, settings)
                ' This rewinds the stream so XmlDocument.Load reads the serialized text from its
                ' start.
                ms.Position = 0
                Dim doc = New Xml.XmlDocument()
                doc.Load(ms)
                doc.Save(fName)
            End Using
        Catch ex As Exception
            ' Throw without an argument keeps the original exception and its stack trace for the
            ' caller.
            Throw
        End Try

    End Sub


End Class
