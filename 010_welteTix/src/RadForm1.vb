' This form moves one document between a local folder and Azure Blob Storage, and it picks the
' direction when it is first shown: an empty uploadDocumentFullName means download, anything else
' means upload. Callers set the public fields before showing the form, and clientId and ccMasterId
' must both be nonzero. Both paths get the storage account name, key and container names from the
' welteTix service and address the blob under the container, clientId and ccMasterId. Transfers
' run through the Data Movement TransferManager, with a progress handler that updates the bar and
' label. After an upload, the code also copies the blob to a backup container and adds or updates
' the document record.
Imports Microsoft.Azure.Storage.Blob

Public Class RadForm1
    ''' <summary>
    ''' Read only by UploadDocument when it writes the document record, so it must be set before an
    ''' upload reaches that step.
    ''' </summary>
    Public creds As welteTix.Models.Credentials.LinkCredentials = Nothing
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0

    ''' <summary>
    ''' Identifies the record to download; it is looked up together with clientId.
    ''' </summary>
    Public docId As Long = -1
    ''' <summary>
    ''' An empty value makes the Shown handler download; otherwise this is the local file uploaded
    ''' when bytes is Nothing.
    ''' </summary>
    Public uploadDocumentFullName As String = String.Empty
    ''' <summary>
    ''' Used as both the blob name and the record name; if empty and a file is being uploaded, it is
    ''' filled from that file's name.
    ''' </summary>
    Public uploadDocumentName As String = String.Empty
    Public uploadDocumentType As String = String.Empty
    Public lkpDocumentType As Integer = 0
    ''' <summary>
    ''' Destination folder for downloads; it is created if missing and given a trailing backslash
    ''' before use.
    ''' </summary>
    Public archivePath As String = String.Empty
    ''' <summary>
    ''' When set, the upload reads from these bytes instead of a file, skips the file existence
    ''' check, and uses their length as the size.
    ''' </summary>
    Public bytes() As Byte = Nothing
    ''' <summary>
    ''' "-1" means no order; any other value links a newly created record to the order after upload.
    ''' </summary>
    Public orderId As String = "-1"

    ''' <summary>
    ''' After an upload, holds the id of the new record or of the existing active record that was
    ''' updated.
    ''' </summary>
    Public documentIDCreated As Long = 0

    ''' <summary>
    ''' Sends a GET to the user endpoint with the escaped email and deserializes the JSON string
    ''' body into a plain string; any exception is swallowed and the result stays empty.
    ''' </summary>
    Private Function GetUserNameByUserId(userId As String)
        Dim res As String = String.Empty

        Try

            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("user/getusernamebyuseremail?useremail=" + Uri.EscapeDataString(userId)))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim js As New System.Web.Script.Serialization.JavaScriptSerializer
            ' Raised from the serializer's default limit so a long response body still
            ' deserializes.
            js.MaxJsonLength = Int32.MaxValue
            Using sr As New IO.StreamReader(request.GetResponse().GetResponseStream())
                res = sr.ReadToEnd()
                res = (js.Deserialize(Of String)(res))
            End Using
        Catch ex As Exception

        End Try
        Return res
    End Function

    ''' <summary>
    ''' Shown fires after the window first appears, so the title and progress bar are visible while
    ''' the awaited transfer runs on the UI thread without blocking it.
    ''' </summary>
    Private Async Sub RadForm1_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If Me.uploadDocumentFullName = String.Empty Then
            Await Me.DownloadDocument()
        Else
            Await Me.UploadDocument()
        End If
    End Sub

    ''' <summary>
    ''' Looks up the record by docId, builds the blob reference, and downloads to archivePath plus
    ''' the stored document name; if the blob is gone, it offers to delete the stale record.
    ''' </summary>
    Private Async Function DownloadDocument() As Task
        Try
            If Me.clientId = 0 OrElse Me.ccMasterId = 0 Then
                MessageBox.Show("ClientId or CcMasterId can not be 0.")
                Me.Close()
                Exit Function
            End If

            Dim e As welteTix.ccLink.tblDocument = Nothing
            Dim info As welteTix.ccLink.tblCloudAccountInfo = Nothing
            ' The service client is disposed before the transfer starts; only the record and the
            ' account info are kept.
            Using bClient As New welteTix.ccLink.TelteNexClient
                e = bClient.GetDocumentByDocID(Me.docId, Me.clientId)
                If e Is Nothing Then
                    MessageBox.Show("Could not find document in database.")
                    Me.Close()
                    Exit Function
                End If
                Me.Text = "Downloading " & e.DocumentName & " ..."
                Me.Refresh()
                info = bClient.GetAzureAccountInfo()
                If info Is Nothing Then
                    MessageBox.Show("Could not get account information.")
                    Me.Close()
                    Exit Function
                End If
            End Using

            ' Parse throws on a malformed string, and that lands in the outer Catch rather than in
            ' the Nothing check below.
            Dim strl As String = "DefaultEndpointsProtocol=https;AccountName=" & info.cloudAccountName & ";AccountKey=" & info.cloudAccountKey
            Dim la As Microsoft.Azure.Storage.CloudStorageAccount = Microsoft.Azure.Storage.CloudStorageAccount.Parse(strl)
            If la Is Nothing Then
                MessageBox.Show("Could not get storage account.")
                Me.Close()
                Exit Function
            End If
            Dim blClient As Microsoft.Azure.Storage.Blob.CloudBlobClient = la.CreateCloudBlobClient()
            If blClient Is Nothing Then
                MessageBox.Show("Could not create blob client.")
                Me.Close()
                Exit Function
            End If
            ' UploadDocument builds the same container string, trailing slash included, so both
            ' directions address the same blob for a given clientId, ccMasterId and name.
            Dim bCon As Microsoft.Azure.Storage.Blob.CloudBlobContainer = blClient.GetContainerReference(info.cloudBlobContainer & "/" & Me.clientId & "/" & ccMasterId & "/")
            If bCon Is Nothing Then
                MessageBox.Show("Could not get a blob container reference.")
                Me.Close()
                Exit Function
            End If

            Dim bb As Microsoft.Azure.Storage.Blob.CloudBlockBlob = bCon.GetBlockBlobReference(e.DocumentName)
            If bb Is Nothing Then
                MessageBox.Show("Could not find document by name.")
                Me.Close()
                Exit Function
            End If
            ' Exists queries the service synchronously; whatever the user answers, the form closes
            ' without downloading.
            If Not bb.Exists() Then
                If MessageBox.Show(e.DocumentName & " does not exist.  Remove from list?", "Document Does Not Exist", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                    Using bc As New welteTix.ccLink.TelteNexClient
                        bc.DeleteTblDocument(e.DocumentID, Me.clientId)
                    End Using
                End If
                Me.Close()
                Exit Function
            End If
            ' Properties.Length is read for the progress maximum just below, so the attributes
            ' must be fetched first.
            bb.FetchAttributes()

            ' This is a process-wide TransferManager setting, not tied to this transfer.
            Microsoft.Azure.Storage.DataMovement.TransferManager.Configurations.ParallelOperations = 64

            Me.Text = "Downloading " & e.DocumentName

            Me.RadProgressBar1.Minimum = 0
            Me.RadProgressBar1.Maximum = bb.Properties.Length
            Dim dOpt As New Microsoft.Azure.Storage.DataMovement.DownloadOptions
            dOpt.DisableContentMD5Validation = True
            If Not System.IO.Directory.Exists(Me.archivePath) Then
                System.IO.Directory.CreateDirectory(Me.archivePath)
            End If
            ' Makes concatenation land inside the folder, e.g. "C:\Arch" becomes "C:\Arch\" and
            ' the name "a.pdf" gives "C:\Arch\a.pdf".
            Me.archivePath = If(Me.archivePath.EndsWith("\"), Me.archivePath, Me.archivePath & "\")
            Dim fullFilePath As String = Me.archivePath & e.DocumentName
            Dim archiveRoot As String = System.IO.Path.GetFullPath(Me.archivePath)
            ' Blocks names that resolve outside the folder: "C:\Arch\..\x.pdf" resolves to
            ' "C:\x.pdf", which does not start with "C:\Arch\", so the download is refused.
            If Not System.IO.Path.GetFullPath(fullFilePath).StartsWith(archiveRoot, StringComparison.OrdinalIgnoreCase) Then
                MessageBox.Show("Document name is not a valid file name.")
                Me.Close()
                Exit Function
            End If
            ' A read-only leftover could not be deleted, so its attributes are reset first and the
            ' download writes a fresh file.
            If System.IO.File.Exists(fullFilePath) Then
                System.IO.File.SetAttributes(fullFilePath, IO.FileAttributes.Normal)
                System.IO.File.Delete(fullFilePath)
            End If
            ' A Nothing checkpoint starts a new transfer instead of resuming an earlier one.
            Dim checkpoint As Microsoft.Azure.Storage.DataMovement.TransferCheckpoint = Nothing
            Dim ctxd As New Microsoft.Azure.Storage.DataMovement.SingleTransferContext(checkpoint)
            If ctxd Is Nothing Then
                MessageBox.Show("Could not get Data Movement Context.")
                Me.Close()
                Exit Function
            End If
            ' The Progress object is created on the UI thread, so its callbacks are posted back
            ' there and may touch the controls directly.
            ctxd.ProgressHandler = New Progress(Of Microsoft.Azure.Storage.DataMovement.TransferStatus)(
                Sub(progress)
                    ' With a single-file transfer, a count of 1 means the whole file has arrived.
                    If progress.NumberOfFilesTransferred = 1 Then
                        'This code gets called when the download succeeds
                        Me.Close()
                    Else
                        'The byte 0 is the first byte
                        Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") & " of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                        ' The "#" format renders zero as an empty string, so zero gets its own
                        ' branch with a literal "0".
                        If progress.BytesTransferred > 0 Then
                            Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") & " of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            ' For example, 512 of 2048 bytes gives 0.25 * 100 = 25, shown as
                            ' "25%"; CLng rounds fractional percentages.
                            Me.RadProgressBar1.Text = CLng(((progress.BytesTransferred / Me.RadProgressBar1.Maximum) * 100)).ToString & "%"
                        Else
                            Me.RadLabel1.Text = "0 of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            Me.RadProgressBar1.Text = "0%"
                        End If
                        Me.RadProgressBar1.Value1 = progress.BytesTransferred
                    End If
                End Sub)
            ' Failures inside the transfer surface when the task is awaited and reach the Catch
            ' below.
            Dim dTask As Task = Microsoft.Azure.Storage.DataMovement.TransferManager.DownloadAsync(bb, fullFilePath, dOpt, ctxd)

            If dTask Is Nothing Then
                MessageBox.Show("Could not define task.")
                Me.Close()
                Exit Function
            End If

            Await dTask
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DownloadDocument")
        End Try
        ' Runs after success or a caught error; by then the progress handler may already have
        ' closed the form.
        Me.Close()
    End Function

    ''' <summary>
    ''' Takes the source from bytes, or else from the file at uploadDocumentFullName, replaces any
    ''' blob with the same name, and then starts a backup copy and writes the document record.
    ''' </summary>
    Private Async Function UploadDocument() As Task
        Try

            If Me.clientId = 0 OrElse Me.ccMasterId = 0 Then
                MessageBox.Show("ClientId and CcMasterId can not be 0.")
                Me.Close()
                Exit Function
            End If
            Dim finfo As System.IO.FileInfo = Nothing
            If Me.bytes Is Nothing Then
                ' When the file is missing, this returns with no message.
                If Not System.IO.File.Exists(Me.uploadDocumentFullName) Then
                    Exit Function
                End If

                finfo = New System.IO.FileInfo(Me.uploadDocumentFullName)
                If finfo Is Nothing Then
                    MessageBox.Show("Could not retrieve document information.")
                    Me.Close()
                    Exit Function
                End If
            End If
            ' A name can be derived only from a file; with in-memory bytes, uploadDocumentName
            ' must be supplied or the blank-name check stops the upload.
            If Me.uploadDocumentName = String.Empty AndAlso finfo IsNot Nothing Then
                Me.uploadDocumentName = finfo.Name
            End If
            If Me.uploadDocumentName = String.Empty Then
                MessageBox.Show("Document name can not be blank.")
                Me.Close()
                Exit Function
            End If

            Dim info As welteTix.ccLink.tblCloudAccountInfo = Nothing
            Using bClient As New welteTix.ccLink.TelteNexClient
                info = bClient.GetAzureAccountInfo()
                If info Is Nothing Then
                    MessageBox.Show("Could not get account information.")
                    Me.Close()
                    Exit Function
                End If
            End Using
            Dim strl As String = "DefaultEndpointsProtocol=https;AccountName=" & info.cloudAccountName & ";AccountKey=" & info.cloudAccountKey
            Dim la As Microsoft.Azure.Storage.CloudStorageAccount = Microsoft.Azure.Storage.CloudStorageAccount.Parse(strl)
            If la Is Nothing Then
                MessageBox.Show("Could not get storage account.")
                Me.Close()
                Exit Function
            End If
            Dim blClient As Microsoft.Azure.Storage.Blob.CloudBlobClient = la.CreateCloudBlobClient()
            If blClient Is Nothing Then
                MessageBox.Show("Could not create blob client.")
                Me.Close()
                Exit Function
            End If
            ' Same container path as the download uses, so a later download finds this blob by its
            ' name.
            Dim bCon As Microsoft.Azure.Storage.Blob.CloudBlobContainer = blClient.GetContainerReference(info.cloudBlobContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/")
            If bCon Is Nothing Then
                MessageBox.Show("Could not get a blob container reference.")
                Me.Close()
                Exit Function
            End If

            Dim bb As Microsoft.Azure.Storage.Blob.CloudBlockBlob = bCon.GetBlockBlobReference(Me.uploadDocumentName)
            If bb Is Nothing Then
                MessageBox.Show("Could not find document by name.")
                Me.Close()
                Exit Function
            End If

            Microsoft.Azure.Storage.DataMovement.TransferManager.Configurations.ParallelOperations = 64

            Me.Text = "Uploading " & Me.uploadDocumentName & " ..."
            Me.Refresh()

            ' The size drives both the progress maximum and the FileSize stored on the record.
            Dim fileSize As Long = 0
            If Me.bytes Is Nothing Then
                If finfo IsNot Nothing Then
                    fileSize = finfo.Length
                End If
            Else
                fileSize = Me.bytes.Length
            End If

            Me.RadProgressBar1.Minimum = 0
            Me.RadProgressBar1.Maximum = fileSize

            ' Any existing blob of the same name is removed before the new content is uploaded.
            If bb.Exists() Then
                bb.Delete(Nothing, Nothing, Nothing, Nothing)
            End If
            Dim checkpoint As Microsoft.Azure.Storage.DataMovement.TransferCheckpoint = Nothing
            ' A Nothing checkpoint gives a fresh upload with no resume.
            Dim ctx As New Microsoft.Azure.Storage.DataMovement.SingleTransferContext(checkpoint)
            If ctx Is Nothing Then
                MessageBox.Show("Could not get Data Movement Context.")
                Me.Close()
                Exit Function
            End If
            ctx.ProgressHandler = New Progress(Of Microsoft.Azure.Storage.DataMovement.TransferStatus)(
                Sub(progress)
                    If progress.NumberOfFilesTransferred = 1 Then
                        'This code gets called when the upload succeeds
                        Me.Close()
                    Else
                        'The byte 0 is the first byte
                        Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") & " of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                        ' Zero formats as empty with the "#" pattern, hence the explicit "0 of"
                        ' branch.
                        If progress.BytesTransferred > 0 Then
                            Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") & " of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            ' For example, 300 of 1200 bytes gives 25%.
                            Me.RadProgressBar1.Text = CLng(((progress.BytesTransferred / Me.RadProgressBar1.Maximum) * 100)).ToString & "%"
                        Else
                            Me.RadLabel1.Text = "0 of " & Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            Me.RadProgressBar1.Text = "0%"
                        End If
                        Me.RadProgressBar1.Value1 = progress.BytesTransferred
                    End If
                End Sub)
            Dim uOpt As New Microsoft.Azure.Storage.DataMovement.UploadOptions
            'Call the Upload Method on the TransferManager and pass in the FileName.
            Dim uTask As Task
            ' A file path is streamed from disk; otherwise the bytes are wrapped in a
            ' MemoryStream.
            If Me.bytes Is Nothing Then
                uTask = Microsoft.Azure.Storage.DataMovement.TransferManager.UploadAsync(Me.uploadDocumentFullName, bb, uOpt, ctx)
            Else
                uTask = Microsoft.Azure.Storage.DataMovement.TransferManager.UploadAsync(New System.IO.MemoryStream(Me.bytes), bb, uOpt, ctx)
            End If

            If uTask Is Nothing Then
                MessageBox.Show("Could not define task.")
                Me.Close()
                Exit Function
            End If

            'Wait for the file to upload.
            Await uTask

            ' After the upload completes, starts a server-side copy of the new blob to the same
            ' path and name in the backup container; StartCopy returns without waiting for the
            ' copy to finish.
            Dim bCopyCon As Microsoft.Azure.Storage.Blob.CloudBlobContainer = blClient.GetContainerReference(info.cloudBackupContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/")
            Dim copyName As String = Me.uploadDocumentName
            bCopyCon.GetBlockBlobReference(copyName).StartCopy(bb)
            ' The record's DocType falls back to "Other".
            If Me.uploadDocumentType = String.Empty Then
                Me.uploadDocumentType = "Other"
            End If
            Dim isNew As Boolean = False
            Using bc As New welteTix.ccLink.TelteNexClient
                ' There are three cases: no record creates one; an inactive record gets a new
                ' record in its place; an active record only has its size, user and timestamp
                ' updated.
                Dim e As welteTix.ccLink.tblDocument = bc.GetDocumentByDocName(Me.uploadDocumentName, Me.clientId, Me.ccMasterId)
                If e Is Nothing Then
                    e = New welteTix.ccLink.tblDocument
                    e.StorageID = 0
                    e.DocumentName = Me.uploadDocumentName
                    ' For example, "Report.PDF" yields ".PDF", then "PDF", then "pdf"; a name with
                    ' no extension gives an empty string.
                    e.DocumentExtn = System.IO.Path.GetExtension(Me.uploadDocumentName).Replace(".", String.Empty).ToLower
                    e.CCMasterId = Me.ccMasterId
                    e.CreatedBy = Me.creds.userName
                    e.DocType = Me.uploadDocumentType
                    e.Active = True
                    e.FileSize = fileSize
                    e.CreatedDateTime = Now
                    e.lkpDocumentType = Me.lkpDocumentType
                    ' This may be empty, since the lookup helper swallows request errors.
                    e.UploadedByUsername = GetUserNameByUserId(Me.creds.userName)
                    Me.documentIDCreated = bc.AddDocumentMetaDataWithTimestamp(e, Me.clientId)
                    isNew = True
                Else
                    If Not e.Active Then
                        ' Instead of reviving the inactive record, the code inserts a fresh one,
                        ' and documentIDCreated takes the new id.
                        e = New welteTix.ccLink.tblDocument
                        e.StorageID = 0
                        e.DocumentName = Me.uploadDocumentName
                        e.DocumentExtn = System.IO.Path.GetExtension(Me.uploadDocumentName).Replace(".", String.Empty).ToLower
                        e.CCMasterId = Me.ccMasterId
                        e.CreatedBy = Me.creds.userName
                        e.DocType = Me.uploadDocumentType
                        e.Active = True
                        e.FileSize = fileSize
                        e.CreatedDateTime = Now
                        e.UploadedByUsername = GetUserNameByUserId(Me.creds.userName)
                        Me.documentIDCreated = bc.AddDocumentMetaDataWithTimestamp(e, Me.clientId)
                        isNew = True
                    Else
                        ' The record keeps its existing id, which is returned to the caller below.
                        bc.UpdateDocumentByDocumentID(fileSize, e.DocumentID, Me.clientId, Me.creds.userName, GetUserNameByUserId(Me.creds.userName), DateTime.MinValue)
                        Me.documentIDCreated = e.DocumentID
                    End If
                End If
                ' Only newly created records are linked, so re-uploading an active document with
                ' orderId "123" adds no order link.
                If Me.orderId <> "-1" Then
                    If isNew Then
                        bc.insertIntoTblTitleSearchDocument(Me.clientId, Me.ccMasterId, Me.orderId, Me.uploadDocumentName, Me.documentIDCreated)
                    End If
                End If
            End Using
        Catch ex As Exception
            ' Errors from any step, including the service calls above, end here before the form
            ' closes.
            MessageBox.Show(ex.Message)
        End Try
        Me.Close()
    End Function
End Class
