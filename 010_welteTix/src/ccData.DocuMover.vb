Imports Newtonsoft.Json

''' <summary>
''' The members of ccData that 019 DocuMover calls and no piece held: the move history it writes
''' (read back by its View History through documents/getDocuMoverHistory) and the scanned-document
''' check it runs when it lists its import folder.
''' </summary>
Partial Public Class ccData

    ''' <summary>
    ''' Records one moved or copied document in the back end's DocuMover history. The client
    ''' numbers are looked up as ids; a move from a folder that belongs to no client
    ''' (sourceClientNo empty) is recorded under the target client, whose history lists it.
    ''' </summary>
    Public Sub InsertIntoDocuMoverHistory(sourceClientNo As String, sourcePath As String, targetClientNo As String, targetFileNo As String, documentName As String, movedBy As String)
        Try
            Dim sourceClientId As Integer = 0
            Dim targetClientId As Integer = 0
            Using client As New ccLink.TelteNexClient
                targetClientId = client.GetClientIDByClientNo(targetClientNo)
                sourceClientId = If(String.IsNullOrEmpty(sourceClientNo), targetClientId, client.GetClientIDByClientNo(sourceClientNo))
            End Using
            Dim entry As New With {.ClientID = sourceClientId,
                                   .DestinationClientID = targetClientId,
                                   .SourcePath = sourcePath,
                                   .DestinationFile = targetFileNo,
                                   .DocumentName = documentName,
                                   .MovedBy = movedBy}
            CallBrariZaAPI(WebMethods.POSTMethod, "documents/insertDocuMoverHistory", JsonConvert.SerializeObject(entry))
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The check for scanned documents waiting to be processed in a company's data folder. What
    ''' that processing is stands nowhere in the suite (no folder, table or route for scanned
    ''' documents is named), so there is nothing to complete and it does nothing.
    ''' </summary>
    Public Sub CheckScannedDocs(clientNo As String, dataPath As String)
    End Sub

End Class
