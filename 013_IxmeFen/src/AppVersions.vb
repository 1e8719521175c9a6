' Defines two plain data holders: an XML-serializable launcher entry of three strings plus a name
' attribute, and a record of a window's size, position and state.
Imports System.ComponentModel
Imports System.Xml.Serialization

<Serializable(), _
  DesignerCategory("code"), _
  XmlType(AnonymousType:=True)> _
Public Class LauncherAppName
    ''' <summary>
    ''' Starts the three element strings empty rather than Nothing; name stays unset.
    ''' </summary>
    Public Sub New()
        AppPath = String.Empty
        UpdatePath = String.Empty
        StopUpdates = String.Empty
    End Sub

    Public Property AppPath As String
    Public Property UpdatePath As String
    Public Property StopUpdates As String
    <XmlAttribute()> _
    Public Property name As String
End Class

Public Class WindowPositions
    Public windowSize As New Size
    Public windowLocation As New Point
    Public Left As Integer = 0
    Public Top As Integer = 0
    Public Width As Integer = 0
    Public Height As Integer = 0
    Public WindowState As FormWindowState
End Class
