' Moves one document between the local machine and Azure Blob storage while showing byte-level
' progress, then closes itself. When the form is shown, an empty upload path selects download and
' anything else selects upload, so callers must set the public fields before showing it. Both
' directions read the storage account from the service client, address the blob as
' container/clientId/ccMasterId/name, and report progress the same way through the Data Movement
' TransferManager. Upload then starts a copy into a backup container and adds or reactivates the
' document's metadata record, using a web API lookup for the uploader's name.
Imports Telerik.WinControls
Imports System.IO
Imports System.Security.Permissions
Imports Microsoft.Win32
Imports System.Runtime.InteropServices
Imports System.Data.OleDb
Imports System.Threading
Imports Telerik.WinControls.UI
Imports welteTix
Imports welteTix.ccLink
Imports tblCloudAccountInfo = welteTix.ccLink.tblCloudAccountInfo
Imports welteTix.Models.Credentials
Imports dalreZa
Imports Microsoft.Azure.Storage
Imports Microsoft.Azure.Storage.Blob
Imports Microsoft.Azure.Storage.RetryPolicies
Imports Microsoft.Azure.Storage.DataMovement
Imports Newtonsoft.Json
Imports System.Net
Imports System.Web.Script.Serialization

Public Class UploadDownloadProgressForm
    ''' <summary>
    ''' Only userName is read: it becomes CreatedBy and is the key for the uploader name lookup.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    Public clientNo As String = String.Empty
    Public clientId As Integer = 0
    Public ccMasterId As Long = 0
    Public fileNo As String = String.Empty
    ''' <summary>
    ''' Used only by the download lookup, together with clientId.
    ''' </summary>
    Public docId As Long = -1
    ''' <summary>
    ''' Empty selects download mode; otherwise the local file whose name and extension describe the
    ''' upload.
    ''' </summary>
    Public uploadDocumentFullName As String = String.Empty
    Public uploadDocumentName As String = String.Empty
    Public uploadDocumentType As String = String.Empty
    ''' <summary>
    ''' Concatenated directly with the document name, so it needs a trailing separator, e.g.
    ''' "C:\Docs\" + "a.pdf".
    ''' </summary>
    Public archivePath As String = String.Empty
    ''' <summary>
    ''' When set, these bytes are uploaded instead of the file's content and their length sizes the
    ''' progress bar; the file path still supplies name and extension.
    ''' </summary>
    Public bytes As Byte() = Nothing

    ''' <summary>
    ''' As an Async Sub handler it cannot be awaited; both methods catch their own exceptions and
    ''' close the form.
    ''' </summary>
    Private Async Sub UploadDownloadProgressForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        If Me.uploadDocumentFullName = String.Empty Then
            Await Me.DownloadDocument()
        Else
            Await Me.UploadDocument()
        End If
    End Sub

    Private Async Function DownloadDocument() As Task
        Try
            Dim document As tblDocument = Nothing
            Dim accountInfo As tblCloudAccountInfo = Nothing
            Using service As New welteTix.ccLink.TelteNexClient
                document = service.GetDocumentByDocID(Me.docId, Me.clientId)
                If document Is Nothing Then
                    MessageBox.Show("Could not find document in database.")
                    Me.Close()
                    Exit Function
                Else
                    ' Refresh repaints the title now, before the blocking service and storage
                    ' calls that follow.
                    Me.Text = "Downloading " + document.DocumentName + " ..."
                    Me.Refresh()
                End If

                accountInfo = service.GetAzureAccountInfo()
                If accountInfo Is Nothing Then
                    MessageBox.Show("Could not get account information.")
                    Me.Close()
                    Exit Function
                End If
            End Using

            ' A malformed account name or key makes Parse throw, which the outer Catch reports.
            Dim storageAccount As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + accountInfo.cloudAccountName + ";AccountKey=" + accountInfo.cloudAccountKey)
            Dim blobClient As CloudBlobClient = storageAccount.CreateCloudBlobClient()
            ' The client and master ids are joined after the container name, so each client's
            ' documents sit under their own prefix.
            Dim documentBlob As CloudBlockBlob = blobClient.GetContainerReference(accountInfo.cloudBlobContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/").GetBlockBlobReference(document.DocumentName)
            If documentBlob Is Nothing Then
                MessageBox.Show("Could not find document by name.")
                Me.Close()
                Exit Function
            End If

            ' Properties.Length is filled only by this round trip; a missing blob throws here and
            ' lands in the Catch.
            documentBlob.FetchAttributes()

            ' A static setting, so it applies to every transfer in the process, not just this one.
            TransferManager.Configurations.ParallelOperations = 64

            Me.Text = document.DocumentName
            Me.RadProgressBar1.Minimum = 0
            ' The bar's range is in bytes so the handler can assign BytesTransferred to Value1
            ' directly.
            Me.RadProgressBar1.Maximum = documentBlob.Properties.Length

            Dim downloadOptions As New DownloadOptions
            downloadOptions.DisableContentMD5Validation = True

            If Not System.IO.Directory.Exists(Me.archivePath) Then
                System.IO.Directory.CreateDirectory(Me.archivePath)
            End If

            ' Containment check: with archivePath "C:\A\" and a name "..\x.exe", the full path
            ' resolves to "C:\x.exe", which does not start with "C:\A\" and is rejected.
            Dim filePath As String = Me.archivePath + document.DocumentName
            Dim archiveRoot As String = Path.GetFullPath(If(Me.archivePath = String.Empty, ".", Me.archivePath))
            ' The trailing separator keeps a root of "C:\A" from matching a sibling such as
            ' "C:\AB\file".
            If Not archiveRoot.EndsWith(Path.DirectorySeparatorChar.ToString()) Then
                archiveRoot += Path.DirectorySeparatorChar
            End If
            If Not Path.GetFullPath(filePath).StartsWith(archiveRoot, StringComparison.OrdinalIgnoreCase) Then
                MessageBox.Show("Invalid document name.")
                Me.Close()
                Exit Function
            End If
            ' Any earlier copy is removed so the download writes a fresh file.
            If System.IO.File.Exists(filePath) Then
                System.IO.File.Delete(filePath)
            End If

            ' A Nothing checkpoint starts a new transfer rather than resuming one.
            Dim checkpoint As TransferCheckpoint = Nothing
            Dim transferContext As New SingleTransferContext(checkpoint)
            ' Progress(Of T) is built here on the UI thread, so its callbacks are posted back to
            ' that thread and may touch the controls.
            transferContext.ProgressHandler = New Progress(Of TransferStatus)(
                Sub(progress)
                    ' Once the single file counts as transferred the form closes instead of
                    ' updating.
                    If Not progress.NumberOfFilesTransferred = 1 Then
                        Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") + " of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")

                        If progress.BytesTransferred > 0 Then
                            Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") + " of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            ' Example: 512 of 2,048 bytes gives 512 / 2048 * 100 = 25, shown as
                            ' "25%".
                            Dim percentComplete As Int64 = CLng(Math.Round(progress.BytesTransferred / Me.RadProgressBar1.Maximum * 100))
                            Me.RadProgressBar1.Text = percentComplete & "%"
                        Else
                            ' Zero formatted with an all-# pattern is an empty string, so "0" is
                            ' written explicitly.
                            Me.RadLabel1.Text = "0 of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            Me.RadProgressBar1.Text = "0%"
                        End If
                        Me.RadProgressBar1.Value1 = progress.BytesTransferred
                    Else
                        Me.Close()
                    End If
                End Sub)

            Await TransferManager.DownloadAsync(documentBlob, filePath, downloadOptions, transferContext)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Reached after a finished transfer and after a caught error alike.
        Me.Close()

    End Function

    Private Async Function UploadDocument() As Task
        Try
            Dim fileInfo As New FileInfo(Me.uploadDocumentFullName)
            If fileInfo Is Nothing Then
                MessageBox.Show("Could not retrieve document information.")
                Me.Close()
                Exit Function
            End If
            If Me.uploadDocumentName = String.Empty Then
                ' Without an explicit name the blob takes the local file's name.
                Me.uploadDocumentName = fileInfo.Name
            End If

            Dim accountInfo As tblCloudAccountInfo = Nothing
            Using service As New welteTix.ccLink.TelteNexClient
                accountInfo = service.GetAzureAccountInfo()
                If accountInfo Is Nothing Then
                    MessageBox.Show("Could not get account information.")
                    Me.Close()
                    Exit Function
                End If
            End Using

            Dim storageAccount As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + accountInfo.cloudAccountName + ";AccountKey=" + accountInfo.cloudAccountKey)
            Dim blobClient As CloudBlobClient = storageAccount.CreateCloudBlobClient()


            Dim documentBlob As CloudBlockBlob = blobClient.GetContainerReference(accountInfo.cloudBlobContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/").GetBlockBlobReference(Me.uploadDocumentName)
            If documentBlob Is Nothing Then
                MessageBox.Show("Could not create document blob.")
                Me.Close()
                Exit Function
            End If

            TransferManager.Configurations.ParallelOperations = 64

            Me.Text = "Uploading " + Me.uploadDocumentName + " ..."
            Me.Refresh()

            Me.RadProgressBar1.Minimum = 0
            ' The bar's maximum matches whichever source is actually uploaded.
            If Me.bytes Is Nothing Then
                Me.RadProgressBar1.Maximum = fileInfo.Length
            Else
                Me.RadProgressBar1.Maximum = Me.bytes.Length
            End If

            ' The pre-delete state is kept because it later decides whether a new metadata record
            ' is added or an existing one is looked up.
            Dim exists As Boolean = documentBlob.Exists()
            If exists Then
                documentBlob.Delete(DeleteSnapshotsOption.None)
            End If

            Dim checkpoint As TransferCheckpoint = Nothing
            Dim context As New SingleTransferContext(checkpoint)
            context.ProgressHandler = New Progress(Of TransferStatus)(
                Sub(progress)
                    If Not progress.NumberOfFilesTransferred = 1 Then
                        Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") + " of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")

                        If progress.BytesTransferred > 0 Then
                            Me.RadLabel1.Text = progress.BytesTransferred.ToString("###,###,###,###") + " of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            Dim percentComplete As Int64 = CLng(Math.Round(progress.BytesTransferred / Me.RadProgressBar1.Maximum * 100))
                            Me.RadProgressBar1.Text = percentComplete & "%"
                        Else
                            Me.RadLabel1.Text = "0 of " + Me.RadProgressBar1.Maximum.ToString("###,###,###,###")
                            Me.RadProgressBar1.Text = "0%"
                        End If
                        Me.RadProgressBar1.Value1 = progress.BytesTransferred
                    Else
                        Me.Close()
                    End If
                End Sub)

            Dim uopts As New UploadOptions
            ' No condition: the blob is gone (deleted above), and the transfer's read of it refuses If-None-Match.
            uopts.DestinationAccessCondition = AccessCondition.GenerateEmptyCondition()

            Dim uploadTask As Task
            If Me.bytes Is Nothing Then
                uploadTask = TransferManager.UploadAsync(Me.uploadDocumentFullName, documentBlob, uopts, context)
            Else
                uploadTask = TransferManager.UploadAsync(New System.IO.MemoryStream(Me.bytes), documentBlob, uopts, context)
            End If
            ' Awaiting here makes the blob complete before the backup copy below reads it.
            Await uploadTask

            Dim archiveDir As CloudBlobContainer = blobClient.GetContainerReference(accountInfo.cloudBlobContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/")
            ' The backup blob uses the same clientId/ccMasterId/name path, only under the backup
            ' container.
            Dim dailyUpdateDir As CloudBlobContainer = blobClient.GetContainerReference(accountInfo.cloudBackupContainer & "/" & Me.clientId & "/" & Me.ccMasterId & "/")

            storageAccount.CreateCloudBlobClient()

            Dim blobName As String = Me.uploadDocumentName

            Dim sourceBlob As CloudBlockBlob = archiveDir.GetBlockBlobReference(blobName)

            Dim destBlob As CloudBlockBlob = dailyUpdateDir.GetBlockBlobReference(blobName)

            ' StartCopy begins a server-side copy and returns without waiting for it to finish.
            destBlob.StartCopy(sourceBlob)

            If Me.uploadDocumentType = String.Empty Then
                Me.uploadDocumentType = "Other"
            End If

            Dim document As tblDocument = New tblDocument
            Using service As New welteTix.ccLink.TelteNexClient
                ' A blob that did not exist before gets a fresh active record with StorageID 0.
                If Not exists Then
                    document.StorageID = 0
                    document.DocumentName = Me.uploadDocumentName
                    ' ".PDF" becomes "pdf": the dot is removed and the rest lowercased.
                    document.DocumentExtn = fileInfo.Extension.Replace(".", String.Empty).ToLower()
                    document.CCMasterId = Me.ccMasterId
                    document.CreatedBy = Me.creds.userName
                    document.DocType = Me.uploadDocumentType
                    document.Active = True
                    document.UploadedByUsername = Me.GetUserNameByUserId(Me.creds.userName)
                    service.AddDocumentMetaData(document, Me.clientId)
                Else
                    ' The lookup uses the local file's name, not uploadDocumentName, so an upload
                    ' under a different name is searched under the original file name.
                    document = service.GetDocumentByDocName(fileInfo.Name, Me.clientId, Me.ccMasterId)
                    If Not document Is Nothing Then
                        ' An inactive record is refilled, marked active and sent through
                        ' AddDocumentMetaData; an active one is left unchanged.
                        If Not document.Active = True Then
                            document.StorageID = 0
                            document.DocumentName = Me.uploadDocumentName
                            document.DocumentExtn = fileInfo.Extension.Replace(".", String.Empty).ToLower()
                            document.CCMasterId = Me.ccMasterId
                            document.CreatedBy = Me.creds.userName
                            document.DocType = Me.uploadDocumentType
                            document.Active = True
                            document.UploadedByUsername = Me.GetUserNameByUserId(Me.creds.userName)
                            service.AddDocumentMetaData(document, Me.clientId)
                        Else
                            Dim docId As Long = document.DocumentID
                        End If
                    Else
                        document.StorageID = 0
                        document.DocumentName = Me.uploadDocumentName
                        document.DocumentExtn = fileInfo.Extension.Replace(".", String.Empty).ToLower()
                        document.CCMasterId = Me.ccMasterId
                        document.CreatedBy = Me.creds.userName
                        document.DocType = Me.uploadDocumentType
                        document.Active = True
                        document.UploadedByUsername = Me.GetUserNameByUserId(Me.creds.userName)
                        service.AddDocumentMetaData(document, Me.clientId)
                    End If
                End If
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Me.Close()

    End Function

    ''' <summary>
    ''' Returns an empty string when the request or parsing fails, so the upload still records
    ''' metadata.
    ''' </summary>
    Private Function GetUserNameByUserId(ByVal userId As String)
        Dim userName As String = String.Empty
        Try
            ' The user name is sent as the useremail query value, escaped so characters such as
            ' "@" or "+" survive in the URL.
            Dim request As WebRequest = WebRequest.Create(welteTix.APIFunctions.MakeRequestPath("user/getusernamebyuseremail?useremail=" + Uri.EscapeDataString(userId)))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' ServicePointManager is process-wide, so this protocol set affects every later web
            ' request in the application.
            ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls Or SecurityProtocolType.Tls11 Or SecurityProtocolType.Tls12
            Dim ser As JavaScriptSerializer = New JavaScriptSerializer()
            ser.MaxJsonLength = Int32.MaxValue
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                userName = reader.ReadToEnd()
                ' The body is a JSON string literal; deserializing removes the surrounding quotes
                ' and escapes.
                userName = ser.Deserialize(Of String)(userName)
            End Using
        Catch ex As Exception

        End Try
        Return userName
    End Function
End Class
