' Keeps a list of named applications, each with an application path, an update path and a
' stop-updates flag, in a Launcher.xml file. There are two storage locations, each with a matching
' load and save overload: the folder returned by Helper.GetSettingsFolder, and a fixed subfolder
' under a path the caller gives. Loads return Nothing when the file is missing or any error
' occurs, while saves pass errors to the caller. GetByAppName reads only the settings-folder file
' and searches it by name.
Imports System
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Windows.Forms
Imports System.Drawing
Imports System.Xml
Imports System.Xml.Serialization


<System.Runtime.Serialization.DataContractAttribute()> _
Public Class Launcher

#Region "Base Properties"

    ''' <summary>
    ''' This stays Nothing until it is set or loaded, so callers must check before reading it.
    ''' </summary>
    Private _AppNames() As AppName

#End Region

#Region "Public accesors/mutators of properties"
    ''' <summary>
    ''' XmlElementAttribute writes each array item as a repeated &lt;AppName&gt; element directly
    ''' under the root. Without it, XmlSerializer would wrap the items in an AppNames container
    ''' element, and existing files would no longer load.
    ''' </summary>
    <System.Runtime.Serialization.DataMemberAttribute()> _
    <System.Xml.Serialization.XmlElementAttribute("AppName")> _
    Public Property AppNames() As AppName()
        Get
            Return _AppNames
        End Get
        Set(ByVal value As AppName())
            _AppNames = value
        End Set
    End Property


#End Region


#Region "Methods to GET/SET Settings"

    ''' <summary>
    ''' The settings folder is joined to "Launcher.xml" with no separator added.
    ''' </summary>
    Public Shared Function GetSettings() As Launcher

        Dim loadedLauncher As Launcher = Nothing
        Try
            Dim xmlFileName As String = String.Format("{0}Launcher.xml", Helper.GetSettingsFolder())
            If File.Exists(xmlFileName) Then
                Dim serializer As New XmlSerializer(GetType(Launcher))
                Using reader = New FileStream(xmlFileName, FileMode.Open, FileAccess.Read)
                    loadedLauncher = DirectCast(serializer.Deserialize(reader), Launcher)
                End Using
            End If
        Catch ex As Exception
        End Try
        Return loadedLauncher

    End Function

    ''' <summary>
    ''' Reads the same location that SaveSettings(myLauncher, dataPath) writes. It is not the
    ''' settings-folder file.
    ''' </summary>
    Public Shared Function GetSettings(path As String) As Launcher

        Dim loadedLauncher As Launcher = Nothing
        Try
            ' Example: a path of "D:\Data\" reads "D:\Data\TelteNex\Launcher.xml". Without the
            ' trailing separator the names run together.
            Dim xmlFileName As String = String.Format("{0}TelteNex\Launcher.xml", path)
            If File.Exists(xmlFileName) Then
                Dim serializer As New XmlSerializer(GetType(Launcher))
                Using reader = New FileStream(xmlFileName, FileMode.Open, FileAccess.Read)
                    loadedLauncher = DirectCast(serializer.Deserialize(reader), Launcher)
                End Using
            End If
        Catch ex As Exception
        End Try
        Return loadedLauncher

    End Function

    ''' <summary>
    ''' Writes the file that the parameterless GetSettings and GetByAppName read.
    ''' </summary>
    Public Shared Sub SaveSettings(myLauncher As Launcher)
        Try
            Dim xmlFileName As String = String.Format("{0}Launcher.xml", Helper.GetSettingsFolder())
            Dim serializer As New XmlSerializer(GetType(Launcher))
            Using xmlMemoryStream = New MemoryStream
                serializer.Serialize(xmlMemoryStream, myLauncher)

                ' Without this rewind, XmlDocument.Load would read from the end of the stream and
                ' fail.
                xmlMemoryStream.Position = 0

                Dim xmlDoc As XmlDocument = New XmlDocument
                xmlDoc.Load(xmlMemoryStream)
                ' Save overwrites an existing file but does not create the folder. Errors are
                ' passed on to the caller.
                xmlDoc.Save(xmlFileName)

            End Using
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Shared Sub SaveSettings(myLauncher As Launcher, dataPath As String)
        Try

            ' Uses the same TelteNex subfolder as the matching load overload, and dataPath must
            ' end with a separator.
            Dim xmlFileName As String = String.Format("{0}TelteNex\Launcher.xml", dataPath)
            Dim serializer As New XmlSerializer(GetType(Launcher))
            Using xmlMemoryStream = New MemoryStream
                serializer.Serialize(xmlMemoryStream, myLauncher)

                xmlMemoryStream.Position = 0

                Dim xmlDoc As XmlDocument = New XmlDocument
                xmlDoc.Load(xmlMemoryStream)
                xmlDoc.Save(xmlFileName)

            End Using
        Catch ex As Exception
            Throw
        End Try
    End Sub


    ''' <summary>
    ''' The file is deserialized again on every call, so calling this in a loop re-reads it each
    ''' time. The result is Nothing when the file is missing or unreadable, has no entries, or has
    ''' no matching name.
    ''' </summary>
    Public Shared Function GetByAppName(appName As String) As AppName

        Dim app As AppName = Nothing
        Try
            Dim xmlFileName As String = String.Format("{0}Launcher.xml", Helper.GetSettingsFolder())
            If File.Exists(xmlFileName) Then
                Dim serializer As New XmlSerializer(GetType(Launcher))
                Dim loadedLauncher As Launcher = Nothing
                Using reader = New FileStream(xmlFileName, FileMode.Open, FileAccess.Read)
                    loadedLauncher = DirectCast(serializer.Deserialize(reader), Launcher)
                End Using

                ' AndAlso stops at the first false test, so AppNames is never read when
                ' loadedLauncher is Nothing.
                If (Not loadedLauncher Is Nothing) AndAlso (Not loadedLauncher.AppNames Is Nothing) AndAlso (loadedLauncher.AppNames.Count > 0) Then
                    'iterate over the array and find the record with the given name
                    For Each entry In loadedLauncher.AppNames.ToList
                        ' The match ignores case, so "Editor" finds an entry named "EDITOR". Exit
                        ' For makes the first of any duplicate names win. If appName is Nothing,
                        ' Compare returns 0 for an entry whose name is also Nothing, so that entry
                        ' matches.
                        If String.Compare(appName, entry.name, True) = 0 Then
                            app = entry
                            Exit For
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
        End Try
        Return app

    End Function


#End Region

#Region "Sub-classes"

    '--------------------------
    <System.Runtime.Serialization.DataContractAttribute()> _
    Public Class AppName
        Inherits Object


#Region "Constructor"

        ''' <summary>
        ''' These defaults remain for any element missing from the XML. StopUpdates is the string
        ''' "False", not a Boolean, so callers compare text.
        ''' </summary>
        Public Sub New()
            AppPath = String.Empty
            UpdatePath = String.Empty
            StopUpdates = "False"
        End Sub

#End Region

#Region "Base Properties"
        Private _AppPath As String
        Private _UpdatePath As String
        Private _StopUpdates As String
        Private _name As String

#End Region

#Region "Public accesors/mutators of properties"
        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property AppPath() As String
            Get
                Return _AppPath
            End Get
            Set(ByVal value As String)
                _AppPath = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property UpdatePath() As String
            Get
                Return _UpdatePath
            End Get
            Set(ByVal value As String)
                _UpdatePath = value
            End Set
        End Property

        <System.Runtime.Serialization.DataMemberAttribute()> _
        Public Property StopUpdates() As String
            Get
                Return _StopUpdates
            End Get
            Set(ByVal value As String)
                _StopUpdates = value
            End Set
        End Property

        ''' <summary>
        ''' XmlAttribute makes name an attribute of the element, as in &lt;AppName name="..."&gt;,
        ''' while the other properties are written as child elements.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(), System.Xml.Serialization.XmlAttribute()> _
        Public Property name() As String
            Get
                Return _name
            End Get
            Set(ByVal value As String)
                _name = value
            End Set
        End Property
#End Region

    End Class

#End Region

End Class
