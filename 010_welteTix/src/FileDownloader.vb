''' <summary>
''' Saves what a URL serves to a file; the CPL/jacket document links of CplJackets come down through it.
''' </summary>
Public NotInheritable Class FileDownloader

    ''' <summary>
    ''' An existing file at path is overwritten; a failed request throws a WebException.
    ''' </summary>
    Public Shared Sub DownloadFileFromURLToPath(ByVal url As String, ByVal path As String)
        Using client As New System.Net.WebClient()
            client.DownloadFile(url, path)
        End Using
    End Sub

End Class
