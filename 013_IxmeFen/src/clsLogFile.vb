' Appends who-did-what entries to a per-file XML activity log. Callers set the four public fields
' and then call SaveLogFile. It opens or creates the log for sFileNo, groups entries under an
' element named from sWhat, and adds one User element per call.
Imports System.Xml



Public Class clsLogFile

    Public sFileNo As String
    Public sUser As String
    Public sWhen As String
    Public sWhat As String

    Private Sub Class_Initialize_Renamed()
        sFileNo = ""
        sUser = ""
        sWhen = ""
        sWhat = ""
    End Sub
    Public Sub New()
        Class_Initialize_Renamed()
    End Sub

    Public Sub SaveLogFile()

        Dim XMLDoc As New XmlDocument

        Dim nodeHeader As XmlNode
        Dim nodeWhat As XmlNode
        Dim nodeUser As XmlNode

        ' Each file number gets its own log under DATA\LOGS, and ValidFileName is applied to
        ' sFileNo before it becomes part of the name.
        Dim logFilename = dataPath.DatabasesPath & "LOGS\" & ValidFileName(sFileNo) & ".xml"
        If IO.File.Exists(logFilename) Then
            Try
                XMLDoc.Load(logFilename)
            Catch ex As Exception
                ' An unreadable log is renamed to .bad, replacing any earlier .bad copy, and a
                ' fresh log is started. If the original still exists after the move, it is deleted
                ' and nothing is logged.
                If IO.File.Exists(Replace(logFilename, ".xml", ".bad")) Then IO.File.Delete(Replace(logFilename, ".xml", ".bad"))
                IO.File.Move(logFilename, Replace(logFilename, ".xml", ".bad"))
                If IO.File.Exists(logFilename) Then
                    IO.File.Delete(logFilename)
                    Exit Sub
                End If
            End Try
        End If

        If Not IO.File.Exists(logFilename) Then
            XMLDoc.AppendChild(XMLDoc.CreateProcessingInstruction("xml", "version=""1.0"" encoding=""UTF-8"""))

            nodeUser = XMLDoc.CreateElement("Activity")
            nodeHeader = XMLDoc.AppendChild(nodeUser)
            XMLDoc.Save(logFilename)
        Else
            nodeHeader = XMLDoc.SelectSingleNode("/Activity")
            If nodeHeader Is Nothing Then
                nodeHeader = XMLDoc.AppendChild(XMLDoc.CreateElement("Activity"))
            End If
        End If


        ' The action text without slashes and spaces names the grouping element, so 'Print /
        ' Email' becomes 'PrintEmail'. That name must be a valid XML name, or the XPath lookup or
        ' CreateElement throws.
        nodeWhat = nodeHeader.SelectSingleNode(sWhat.Replace("/", String.Empty).Replace(" ", String.Empty))
        If nodeWhat Is Nothing Then
            nodeWhat = nodeHeader.AppendChild(XMLDoc.CreateElement(sWhat.Replace("/", String.Empty).Replace(" ", String.Empty)))
        End If

        nodeUser = nodeWhat.AppendChild(XMLDoc.CreateElement("User"))
        ' The entry text is 'user - when', with both values used exactly as the caller formatted
        ' them.
        nodeUser.InnerText = sUser & " - " & sWhen
        XMLDoc.Save(logFilename)

    End Sub
End Class
