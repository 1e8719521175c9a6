' Lists the file names in a local folder, and downloads a named template as bytes from Azure blob
' storage using account details fetched through TelteNexClient. The two methods share no state and
' can be called in any order.
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports System.IO

Namespace Classes
Public Class Documents

    ''' <summary>
    ''' Returns bare file names, not full paths, of files directly in folderPath. Subfolders are not
    ''' searched, and a missing folder raises an exception from Directory.GetFiles.
    ''' </summary>
    Public Shared Function GetDocumentNames(folderPath As String, documentClass As String) As List(Of String)
        Dim documentNames() As String = Directory.GetFiles(folderPath)
        Return documentNames.Select(Function(i) System.IO.Path.GetFileName(i)).ToList()
    End Function

    ''' <summary>
    ''' Fetches the account info anew on every call. Returns Nothing when no account info comes
    ''' back; a download failure, such as a missing blob, propagates from DownloadToStream to the
    ''' caller.
    ''' </summary>
    Public Shared Function GetDocumentTemplate(docName As String) As Byte()
        Dim doc As Byte() = Nothing
        Dim azureAcctInfo As welteTix.ccLink.tblCloudAccountInfo = Nothing
        Using client As welteTix.ccLink.TelteNexClient = New welteTix.ccLink.TelteNexClient()
            azureAcctInfo = client.GetAzureAccountInfo()
        End Using
        If azureAcctInfo IsNot Nothing Then
            Dim cloudSA As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" & azureAcctInfo.cloudAccountName & ";AccountKey=" & azureAcctInfo.cloudAccountKey)
            If cloudSA IsNot Nothing Then
                Dim blobClient As CloudBlobClient = cloudSA.CreateCloudBlobClient
                If blobClient IsNot Nothing Then
                    Dim container As CloudBlobContainer = blobClient.GetContainerReference(azureAcctInfo.cloudBlobContainer & "/Templates/")
                    If container IsNot Nothing Then
                        Dim blob As CloudBlockBlob = container.GetBlockBlobReference(docName)
                        If blob IsNot Nothing Then
                            Using mem As New MemoryStream()
                                blob.DownloadToStream(mem)
                                doc = mem.ToArray()
                            End Using
                        End If
                    End If
                End If
            End If
        End If
        Return doc
    End Function

End Class
End Namespace
