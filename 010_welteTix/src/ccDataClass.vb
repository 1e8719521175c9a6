' Uploads local documents to Azure blob storage and copies documents between files. It also serves
' small actions that take an argument array. DocThread_DoWork uploads one document under a
' "container/clientId/ccMasterId/" path, mirrors it into the backup container and records or
' refreshes its metadata through TelteNexClient. DocThread_RunWorkerCompleted then deletes the
' local file, but only when DoWork returned its path. The other members first turn a client number
' and file number into a client ID and ccMasterId. They then call the web API, open a dialog or
' write escrow records. Most of them return a status string ("**SUCCESS**"/"**ERROR**" or
' "True"/"False") and either swallow exceptions or show them in a message box rather than
' rethrowing.
Imports System.Data.SqlClient
Imports System.Linq
Imports welteTix.Models.Credentials
Imports TelerikExport
Imports System.Web.Script.Serialization
Imports System.Data.OleDb
Imports welteTix.ccLink
Imports System.IO
Imports File = System.IO.File
Imports welteTix.API
Imports welteTix.Classes.Credentials
Imports System.Windows.Forms

Partial Public Class ccData

    ''' <summary>
    ''' BackgroundWorker DoWork handler; e.Argument is late-bound and must expose fileno, clientNo,
    ''' DocumentName and emailAddress. e.Result is set to the local file path only after a metadata
    ''' record exists, and every exception is swallowed, so any failure leaves e.Result as Nothing
    ''' and the local file is kept.
    ''' </summary>
    Private Sub DocThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs)
        Try
            ' A blank file number means there is no file to attach the document to, so nothing is
            ' uploaded.
            If e.Argument.fileno.Trim <> String.Empty Then

                'Only copy the docs to the cloud if the doc storage type is set to True.
                If Not APIFunctions.AreDocsInCloudForAClient(e.Argument.clientNo) Then Exit Try

                'The cloud is used for storing docs
                Dim _accountInfo As ccLink.tblCloudAccountInfo
                Dim _clientId As Integer
                Dim _ccMasterId As Long

                ' Account info and both IDs are resolved in one client session, before any storage
                ' work begins.
                Using ccLinkClient As New TelteNexClient
                    _accountInfo = ccLinkClient.GetAzureAccountInfo()
                    _clientId = ccLinkClient.GetClientIDByClientNo(e.Argument.clientno)
                    _ccMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_clientId, e.Argument.fileno.trim())
                End Using

                If _accountInfo IsNot Nothing Then
                    ' Builds the storage connection string from the account name and key kept on
                    ' the server.
                    Dim storageAcct As Microsoft.WindowsAzure.Storage.CloudStorageAccount = Microsoft.WindowsAzure.Storage.CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + _accountInfo.cloudAccountName + ";AccountKey=" + _accountInfo.cloudAccountKey)
                    Dim blobClient As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient = storageAcct.CreateCloudBlobClient()
                    ' Blob paths are nested as "<container>/<clientId>/<ccMasterId>/", so each
                    ' file's documents sit under their own prefix; the copy and lookup code below
                    ' rebuild the same path.
                    Dim blobContainerSource As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer = blobClient.GetContainerReference(_accountInfo.cloudBlobContainer + "/" + _clientId.ToString() + "/" + _ccMasterId.ToString() + "/")
                    Dim uploadedFile As FileInfo = New FileInfo(e.Argument.DocumentName)

                    ' The blob is named by the file name alone, so uploading a file with an
                    ' existing name overwrites that blob.
                    Dim blockBlobSource As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob = blobContainerSource.GetBlockBlobReference(uploadedFile.Name)
                    If blockBlobSource IsNot Nothing Then
                        blockBlobSource.UploadFromFile(uploadedFile.FullName, Nothing, Nothing, Nothing)
                    End If

                    Dim fileSize As Long = uploadedFile.Length
                    Dim docId As Long = 0

                    Dim blobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer = blobClient.GetContainerReference(_accountInfo.cloudBlobContainer + "/" + _clientId.ToString() + "/" + _ccMasterId.ToString() + "/")

                    'Handle backup
                    Dim blobContainerBackup As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer = blobClient.GetContainerReference(_accountInfo.cloudBackupContainer + "/" + _clientId.ToString() + "/" + _ccMasterId.ToString() + "/")

                    Dim blobClientBackup As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient = storageAcct.CreateCloudBlobClient()
                    Dim fileName As String = uploadedFile.Name

                    ' The backup source is a fresh reference to the blob just uploaded, since
                    ' blobContainer has the same path as blobContainerSource. StartCopy runs as a
                    ' server-side copy into the backup container under the same path.
                    Dim blockBlobBackup As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob = blobContainer.GetBlockBlobReference(fileName)
                    Dim blockBlobBackup2 As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob = blobContainerBackup.GetBlockBlobReference(fileName)
                    blockBlobBackup2.StartCopy(blockBlobBackup, Nothing, Nothing, Nothing, Nothing)

                    'Update the tblDocumentMetaData so CloudDocs table can be updated.
                    Using ccLinkClient As New TelteNexClient

                        ' Metadata is matched by document name within the client and file. No row,
                        ' or only an inactive one, leads to a new row being inserted; an active
                        ' row is updated in place.
                        Dim _document As tblDocument = ccLinkClient.GetDocumentByDocName(uploadedFile.Name, _clientId, _ccMasterId)
                        If _document Is Nothing Then

                            _document = New tblDocument()
                            _document.StorageID = 0
                            _document.DocumentName = uploadedFile.Name
                            _document.DocumentExtn = (uploadedFile.Extension.Replace(".", String.Empty)).ToLower()
                            _document.CCMasterId = _ccMasterId
                            _document.CreatedBy = e.Argument.emailAddress
                            _document.DocType = "Other"
                            _document.Active = True
                            _document.FileSize = fileSize
                            _document.CreatedDateTime = uploadedFile.CreationTime
                            _document.ModifiedDateTime = uploadedFile.LastWriteTime
                            _document.UploadedByUsername = GetUserNameByUserId(e.Argument.emailAddress)

                            docId = ccLinkClient.AddDocumentMetaDataWithTimestamp(_document, _clientId)
                        Else

                            '[IR-10120 Start]
                            If (Not _document.Active) Then

                                ' An inactive row is left as it is, and a fresh active row is
                                ' inserted beside it, so a re-uploaded document shows up again.
                                _document = New tblDocument()
                                _document.StorageID = 0
                                _document.DocumentName = uploadedFile.Name
                                _document.DocumentExtn = (uploadedFile.Extension.Replace(".", String.Empty)).ToLower()
                                _document.CCMasterId = _ccMasterId
                                _document.CreatedBy = e.Argument.emailAddress
                                _document.DocType = "Other"
                                _document.Active = True
                                _document.FileSize = fileSize
                                _document.CreatedDateTime = uploadedFile.CreationTime
                                _document.ModifiedDateTime = uploadedFile.LastWriteTime
                                _document.UploadedByUsername = GetUserNameByUserId(e.Argument.emailAddress)

                                docId = ccLinkClient.AddDocumentMetaDataWithTimestamp(_document, _clientId)
                            Else

                                ' For an active document only the size, modifier and timestamp
                                ' fields are refreshed, and the existing DocumentID becomes docId.
                                ccLinkClient.UpdateDocumentByDocumentID(fileSize, _document.DocumentID, _clientId, e.Argument.emailAddress, GetUserNameByUserId(e.Argument.emailAddress), uploadedFile.CreationTime)
                                docId = _document.DocumentID
                            End If
                            '[IR-10120 End]
                        End If

                        ' A zero docId means the metadata insert did not return an ID; e.Result
                        ' stays Nothing, so the completion handler keeps the local file.
                        If docId <> 0 Then
                            e.Result = uploadedFile.FullName
                        End If
                    End Using
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after DoWork. On Error Resume Next makes a failed attribute change or delete silent.
    ''' </summary>
    Private Sub DocThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs)
        On Error Resume Next
        If (e.Result IsNot Nothing) Then
            ' Resets attributes such as read-only first, because File.Delete throws on a read-only
            ' file.
            File.SetAttributes(e.Result.ToString, FileAttributes.Normal)
            File.Delete(e.Result.ToString)
        End If
    End Sub

    ''' <summary>
    ''' Asks the web API for the display name of a user email. Returns an empty string if the call
    ''' or the JSON deserialization fails.
    ''' </summary>
    Private Function GetUserNameByUserId(userId As String)
        Dim userName As String = String.Empty
        Try
            Dim ser = New JavaScriptSerializer()
            ' Raises the serializer's length limit to the maximum so a large response is not
            ' rejected.
            ser.MaxJsonLength = Int32.MaxValue

            Dim googleSearchResults As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "user/getusernamebyuseremail?useremail=" + Uri.EscapeDataString(userId), "")
            userName = ser.Deserialize(Of String)(googleSearchResults)

        Catch ex As Exception

        End Try

        Return userName
    End Function

    ''' <summary>
    ''' Copies every document of the source file into the target file, both blobs and metadata, and
    ''' creates the target master record if it is missing. Both clients must store documents in the
    ''' cloud, or the method exits without doing anything.
    ''' </summary>
    Public Sub CopyDocumentsToNewFile(sourceClientNo As String, sourceFileNumber As String, targetClientNo As String, targetFileNumber As String, restoreFlag As Boolean)

        Dim _sourceClientId As Integer = 0
        Dim _sourceCCMasterId As Long = 0
        Dim _targetClientId As Integer = 0
        Dim _targetCCMasterId As Long = 0
        Dim docs As tblDocument() = Nothing

        Using ccLinkClient As New TelteNexClient
            Try
                If Not APIFunctions.AreDocsInCloudForAClient(sourceClientNo) Then Exit Sub

                _sourceClientId = ccLinkClient.GetClientIDByClientNo(sourceClientNo)

                If Not APIFunctions.AreDocsInCloudForAClient(targetClientNo) Then Exit Sub
                _targetClientId = ccLinkClient.GetClientIDByClientNo(targetClientNo)

                _sourceCCMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_sourceClientId, sourceFileNumber)
                _targetCCMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_targetClientId, targetFileNumber)
                'The cloud is used for storing docs

                If _targetCCMasterId <= 0 Then

                    ' No ccMasterId for the target file number means the target file is not yet
                    ' registered; SaveCCMasterNew creates it, and a result of zero or less
                    ' abandons the copy.
                    _targetCCMasterId = SaveCCMasterNew({targetClientNo, targetFileNumber}, _targetClientId)

                    If _targetCCMasterId <= 0 Then
                        Exit Sub
                    End If
                End If

                'Copy the documents from the devTblMetadata table 
                docs = ccLinkClient.GetDocumentsByCCMasterID(_sourceCCMasterId, _sourceClientId, String.Empty)

                If docs IsNot Nothing AndAlso docs.Count > 0 Then

                    Try
                        ' Keeps only the first record for each DocumentName, so duplicate metadata
                        ' rows yield one copy each.
                        docs = (From myDocs As tblDocument In docs Group By myDocs.DocumentName Into grp = Group Select grp.First).ToArray()

                        For Each doc As tblDocument In docs
                            Dim fileName As String = String.Empty

                            ' The blob name needs an extension. For example, DocumentName
                            ' "Contract" with DocumentExtn "pdf" gives "Contract.pdf", while
                            ' "Contract.pdf" is used as it stands.
                            If Path.GetExtension(doc.DocumentName) = String.Empty Then
                                fileName = doc.DocumentName + "." + doc.DocumentExtn
                            Else
                                fileName = doc.DocumentName
                            End If
                            ' Account info and the blob client are rebuilt on each pass, from the
                            ' same server call each time.
                            Dim accountInfo As ccLink.tblCloudAccountInfo = ccLinkClient.GetAzureAccountInfo()
                            Dim storageAcct As Microsoft.WindowsAzure.Storage.CloudStorageAccount = Microsoft.WindowsAzure.Storage.CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + accountInfo.cloudAccountName + ";AccountKey=" + accountInfo.cloudAccountKey)
                            Dim blobClient As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient = storageAcct.CreateCloudBlobClient()

                            Dim sourceBlobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer = blobClient.GetContainerReference(accountInfo.cloudBlobContainer + "/" + _sourceClientId.ToString() + "/" + _sourceCCMasterId.ToString() + "/")
                            Dim targetBlobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer = blobClient.GetContainerReference(accountInfo.cloudBlobContainer + "/" + _targetClientId.ToString() + "/" + _targetCCMasterId.ToString() + "/")
                            Dim sourceDoc As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob = sourceBlobContainer.GetBlockBlobReference(fileName)
                            Dim targetDoc As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob = targetBlobContainer.GetBlockBlobReference(fileName)
                            ' A server-side copy between the two clientId/ccMasterId prefixes; the
                            ' file data never passes through this machine.
                            targetDoc.StartCopy(sourceDoc, Nothing, Nothing, Nothing, Nothing)

                            ' The new row copies the source's name, type, size, creator and
                            ' created time but points at the target ccMasterId. An exception
                            ' inside the loop stops it, and documents copied before that remain
                            ' copied.
                            Dim _document As tblDocument = New tblDocument()
                            _document.StorageID = 0
                            _document.DocumentName = doc.DocumentName
                            _document.DocumentExtn = doc.DocumentExtn
                            _document.CCMasterId = _targetCCMasterId
                            _document.CreatedBy = doc.CreatedBy
                            _document.DocType = doc.DocType
                            _document.FileSize = doc.FileSize
                            _document.Active = True
                            _document.CreatedDateTime = doc.CreatedDateTime
                            _document.UploadedByUsername = doc.UploadedByUsername

                            ccLinkClient.AddDocumentMetaDataWithTimestamp(_document, _targetClientId)
                        Next
                    Catch ex As Exception
                        MessageBox.Show(ex.Message)
                    End Try

                End If

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Tells the API to reset the user count for this client and the user stored under dataPath.
    ''' </summary>
    Public Sub VerifyUserCommand(clientNo As String, dataPath As String)
        Dim _clientID As Integer = 0
        Dim creds As Models.Credentials.LinkCredentials

        ' Reading credentials happens outside the Try, so a failure here reaches the caller;
        ' failures in the API call are swallowed.
        creds = Classes.Credentials.GetLinkCredentials(dataPath)

        Try
            Using ccLinkClient As New TelteNexClient
                _clientID = ccLinkClient.GetClientIDByClientNo(clientNo)
            End Using
            APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/setusercountbacktominusone?clientID=" & _clientID.ToString & "&useremail=" & Uri.EscapeDataString(creds.userName), "")
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Returns the client's feature names. On error it shows the message and returns an empty
    ''' array, because the list is replaced only when the API call succeeds.
    ''' </summary>
    Public Function GetClientFeatures(clientNo As String) As String()
        Dim features As New List(Of String)
        Using ccLinkClient As New TelteNexClient
            Try
                Dim clientId As Integer = ccLinkClient.GetClientIDByClientNo(clientNo)
                features = APIFunctions.GetClientFeaturesAndUpdatesOnLaunch(clientId)

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
        End Using
        Return features.ToArray
    End Function


    ''' <summary>
    ''' args(0) is the client number. The answer comes back as the string "True" or "False", for
    ''' callers that expect text.
    ''' </summary>
    Private Function IsFlipCashDealsAllowed(args() As Object) As String

        Dim receiveFilesFromCRM As Boolean = False
        Using ccLinkClient As New TelteNexClient
            Try
                Dim _clientId As Integer = ccLinkClient.GetClientIDByClientNo(args(0))
                ' A client ID of zero means the number did not resolve, so the answer stays
                ' "False" without calling the API; errors also give "False".
                If _clientId <> 0 Then
                    receiveFilesFromCRM = APIFunctions.DoesClientHaveFlipCashDeals(_clientId)
                End If
            Catch ex As Exception

            End Try
        End Using

        If receiveFilesFromCRM Then
            Return "True"
        Else
            Return "False"
        End If

    End Function

    ''' <summary>
    ''' args(0) is the client number and args(1) the file number. The answer is "True" only if the
    ''' API reports this file as a flip cash deal.
    ''' </summary>
    Private Function IsFlipCashDeal(args() As Object) As String

        Dim receiveFilesFromCRM As Boolean = False
        Using ccLinkClient As New TelteNexClient
            Try
                Dim _clientId As Integer = ccLinkClient.GetClientIDByClientNo(args(0))
                Dim _ccMasterId As Long = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_clientId, args(1).trim)
                receiveFilesFromCRM = APIFunctions.IsThisFileAFlipCashDeal(_clientId, _ccMasterId)

            Catch ex As Exception

            End Try
        End Using

        If receiveFilesFromCRM Then
            Return "True"
        Else
            Return "False"
        End If

    End Function

    ''' <summary>
    ''' Uploads a 1099 file through a dialog, then registers it in the 1099 table. The args indices
    ''' used are: 0 client number, 1 file number, 2 credentials data path, 6 full path of the file,
    ''' 11 extra text stored after the client number.
    ''' </summary>
    Private Function Save1099File(args() As Object) As String

        Dim resultCode As String = "**ERROR**"
        Dim creds As Models.Credentials.LinkCredentials
        Dim documentID As Long = 0

        ' Credential and ID lookups run outside the Try, so their exceptions reach the caller.
        creds = Classes.Credentials.GetLinkCredentials(args(2))

        Dim _clientId As Integer = 0
        Dim _ccMasterId As Long = 0

        Using ccLinkClient As New TelteNexClient
            _clientId = ccLinkClient.GetClientIDByClientNo(args(0))
            _ccMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_clientId, args(1).trim)
        End Using

        Try
            ' The dialog uploads under this generated name, and the document ID is later looked up
            ' by the same string, so both steps must use this one variable.
            Dim documentName As String = "IRS1099sFiles - " + Now.ToShortDateString + "@" + Now.ToShortTimeString
            Using form As New RadForm1()
                form.creds = creds
                form.uploadDocumentFullName = args(6)
                form.uploadDocumentName = documentName
                form.uploadDocumentType = "1099"
                form.ccMasterId = _ccMasterId
                form.clientId = _clientId
                form.ShowDialog()
            End Using

            ' The document ID is found by name after the dialog closes. If the user cancelled or
            ' the upload failed, no document matches and the result stays "**ERROR**".
            documentID = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim, documentName, creds.userName, creds.userPassword)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If (documentID > 0) Then

            Using ccLinkClient As New TelteNexClient

                ' The stored text is the client number and args(11) joined by a newline. Success
                ' is reported only if this insert returns True.
                If ccLinkClient.InsertIntoTbl1099Files(_clientId, args(0) & vbNewLine & args(11), creds.userName, documentID) Then
                    resultCode = "**SUCCESS**"
                End If

            End Using
        End If

        Return resultCode

    End Function

    ''' <summary>
    ''' Opens the Notary Loop dialog after collaboration credentials are validated; args(2) is the
    ''' credentials data path. Returns "**ERROR**" when authentication yields Nothing or any step
    ''' throws.
    ''' </summary>
    Private Function StartNotaryLoop(args() As String, clientId As Integer, ccMasterId As Long) As String

        Dim resultCode As String = "**ERROR**"
        Dim creds As Models.Credentials.LinkCredentials
        Dim credsCollab As Models.Credentials.StoredCredentialResponse

        creds = Classes.Credentials.GetLinkCredentials(args(2))
        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, "NotaryLoop")

        If credsCollab Is Nothing Then
            Return resultCode
        End If

        Try
            Using ccLinkClient As New TelteNexClient
                ' Usage is recorded and the email sent before the dialog opens, so both happen
                ' even if the user closes it at once.
                ccLinkClient.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Notary Loop", creds.userName)
            End Using
            ' SendEmailToNotaryLoop handles its own errors, so a failed email does not stop the
            ' dialog.
            SendEmailToNotaryLoop(clientId, creds)

            Using form As New NotaryLoop
                form.args = args
                form.creds = creds
                form.credsCollab = credsCollab
                form.clientId = clientId
                form.ccMasterId = ccMasterId
                form.ShowDialog()
            End Using

            ' Success means the dialog was shown and closed; it says nothing about what the user
            ' did in it.
            Return "**SUCCESS**"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return resultCode

    End Function

    ''' <summary>
    ''' Same flow as StartNotaryLoop for SafeEscrow, except the dialog also receives a DbRoutines
    ''' initialized from dataPath.
    ''' </summary>
    Private Function StartSafeEscrow(args() As String, clientId As Integer, ccMasterId As Long, dataPath As String) As String

        Dim resultCode As String = "**ERROR**"
        Dim creds As Models.Credentials.LinkCredentials
        Dim credsCollab As Models.Credentials.StoredCredentialResponse

        creds = Classes.Credentials.GetLinkCredentials(args(2))
        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, "SafeEscrow")

        If credsCollab Is Nothing Then
            Return resultCode
        End If

        Try
            Dim dbEngine As New DbRoutines
            dbEngine.InitializeCodebase(dataPath)

            Using form As New SafeEscrow
                form.args = args
                form.creds = creds
                form.credsCollab = credsCollab
                form.clientId = clientId
                form.ccMasterId = ccMasterId
                form.dbEngine = dbEngine
                form.ShowDialog()
            End Using

            Return "**SUCCESS**"

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return resultCode

    End Function

    ''' <summary>
    ''' Asks the API to send the Notary Loop email for the client, with the current user as sender;
    ''' failures are shown with the method name added.
    ''' </summary>
    Private Sub SendEmailToNotaryLoop(clientId As Integer, creds As LinkCredentials)
        Try

            Dim result As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "User/notaryloop/sendemailtonotaryloop?ClientID=" + clientId.ToString + "&senderEmailAddress=" + Uri.EscapeDataString(creds.userName), "")

        Catch ex As Exception
            MessageBox.Show(ex.Message + vbCrLf + "at SendEmailToNotaryLoop")
        End Try
    End Sub

    ''' <summary>
    ''' Copies the file's escrow checks into the check tables and, when there is more than one check
    ''' or wire in total, sends the file to the wire-closing endpoint. It always returns
    ''' "**SUCCESS**", so a failure here never blocks the caller.
    ''' </summary>
    Private Function DoChecksExist(threadParams As ThreadParameters, dbEngine As DbRoutines) As String

        ' Block to search Escrow Wire file for AML Checks
        If (threadParams.agencyName = String.Empty OrElse threadParams.bankCode = String.Empty) Then Return "**SUCCESS**"

        Dim escrowChecks As List(Of EscrowChecks) = New List(Of EscrowChecks)()
        Dim escrowWires As List(Of EscrowWires) = New List(Of EscrowWires)()
        Dim _clientId As Integer = 0
        Dim _ccMasterId As Long = 0

        Using ccLinkClient As New TelteNexClient
            _clientId = ccLinkClient.GetClientIDByClientNo(threadParams.clientNo)
            _ccMasterId = ccLinkClient.GetCCMasterIdByClientIdAndFileNo(_clientId, threadParams.fileNo.Trim)

            Try
                escrowChecks = New EscrowChecksDAL(threadParams.dataPath, dbEngine).GetRecords(threadParams.fileNo.Trim, threadParams.bankCode)
                Dim ctr As Integer = 0
                ' Only checks with a date are recorded; ctr numbers just those, so the sequence
                ' runs 1, 2, 3 and skips undated checks.
                For Each itm In escrowChecks
                    If itm.chxDated <> String.Empty Then
                        ' Turns an eight-character yyyyMMdd value into yyyy-MM-dd by splitting it
                        ' at positions 0, 4 and 6. A shorter value throws, and the catch then
                        ' drops the remaining checks and the wire step.
                        Dim dt As String = itm.chxDated.Substring(0, 4) + "-" + itm.chxDated.Substring(4, 2) + "-" + itm.chxDated.Substring(6, 2)
                        ccLinkClient.InsertIntoTblChecksForFileWithStatus(_clientId, threadParams.fileNo.Trim, itm.chxNumber, itm.chxPayee, String.Empty, itm.chxAmount.ToString, dt, itm.chxStatus)

                        ctr += 1
                        ccLinkClient.InsertIntoTblFileClosedByEscrowCheckWithCheckNumberAndCheckDate(threadParams.fileNo.Trim, _clientId, ctr, itm.chxNumber, dt)

                    End If
                Next

                escrowWires = New EscrowWiresDAL(threadParams.dataPath, dbEngine).GetRecords(threadParams.fileNo.Trim, threadParams.bankCode)
                ' Checks and wires are counted together. One check and no wires is not sent; one
                ' check and one wire is sent.
                If escrowChecks.Count + escrowWires.Count > 1 Then

                    Dim result As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "bullseye/sendwiretobullseyeforfileclosing?FileClientID=" + _clientId.ToString + "&ccMasterID=" + _ccMasterId.ToString, "")
                End If
            Catch ex As Exception

            End Try
        End Using
        ' End AML Check
        Return "**SUCCESS**"

    End Function

    ''' <summary>
    ''' Flags the file as OE when settlement checks exist, using the bank code as the status value.
    ''' It always returns "**SUCCESS**" and swallows errors.
    ''' </summary>
    Private Function IsOEFile(threadParams As ThreadParameters, dbEngine As DbRoutines) As String

        'Note: the Bank Code is used to pass in a status value to indicate that it is an OE file 
        If threadParams.bankCode = String.Empty Then Return "**SUCCESS**"

        Using ccLinkClient As New TelteNexClient
            Dim clientID As Integer = ccLinkClient.GetClientIDByClientNo(threadParams.clientNo)

            Try
                '1.  Check for existing settlement checks.
                Dim hasSettlementChecks As Boolean = New EscrowChecksDAL(threadParams.dataPath, dbEngine).SettlementChecksExist(threadParams.fileNo.Trim, threadParams.bankCode)
                If hasSettlementChecks Then
                    '2 . If has settlement checks then add the record to the OEFile table
                    Dim _ccMasterId As Long = ccLinkClient.GetCCMASTERIDByFileNoAndClientID(threadParams.fileNo.Trim, clientID)
                    ccLinkClient.insertIntoTblOEFile(_ccMasterId, clientID)
                End If
            Catch ex As Exception

            End Try
        End Using

        Return "**SUCCESS**"

    End Function

End Class
