' Connects the desktop client to the hosted service, its blob storage and a static map service for
' work on one client and file. Many methods follow the same path: a ccLink.TelteNexClient turns
' the client number into a client ID and the file number into a ccMaster ID, then a GET through
' APIFunctions.CallBrariZaAPI carries those IDs, and its text reply is returned as is or parsed.
' Document renames and downloads use the blob folder built from the configured container, the
' client ID and the ccMaster ID. Two background worker handlers open a DbRoutines codebase from
' the thread parameters, run policy-number and related updates against it, and close it in a
' Finally. Many methods catch exceptions and fall back to a default such as False, "false", an
' empty string, 0 or Nothing, so callers see a default rather than an error.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Data.SqlClient
Imports welteTix.ccData
Imports welteTix.Models
Imports welteTix.Classes
Imports WebMethods = welteTix.APIFunctions.WebMethods
Imports MsgBox = System.Windows.Forms.MessageBox
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob

Partial Public Class ccData
    ''' <summary>
    ''' Deletes every document of the file through the API, one call per document ID, and returns
    ''' the reply of the last delete call. If the file has no documents, it returns "false".
    ''' Exceptions are not caught here and reach the caller.
    ''' </summary>
    Public Function DeleteAllDocument(clientNo As String, fileNo As String) As String
        Dim retVal As String = "false"
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0

        Dim documents As New List(Of ccLink.tblDocument)
        Dim x As ccLink.tblDocument = Nothing
        Using clLink As New ccLink.TelteNexClient
            clientId = clLink.GetClientIDByClientNo(clientNo)
            ccMasterId = clLink.GetCCMASTERIDByFileNoAndClientID(fileNo, clientId)
            documents = clLink.GetDocumentsByCCMasterID(ccMasterId, clientId, String.Empty).ToList
            ' The list is read again after each pass, so the loop ends when the lookup
            ' returns no documents or a pass removes none of them.
            While documents.Count <> 0
                Dim previousCount As Integer = documents.Count
                For Each x In documents
                    retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/deleteDocument?documentID=" & x.DocumentID.ToString & "&ClientID=" & clientId.ToString, "")
                Next
                documents = clLink.GetDocumentsByCCMasterID(ccMasterId, clientId, String.Empty).ToList
                If documents.Count >= previousCount Then Exit While
            End While

        End Using

        Return retVal

    End Function
    ''' <summary>
    ''' Trims the input and URL-encodes it, so "a b&amp;c" becomes "a+b%26c". Text that is empty or
    ''' only whitespace gives an empty string.
    ''' </summary>
    Public Function UrlEncode(url As String) As String
        Dim retVal As String = String.Empty
        If url.Trim() <> String.Empty Then
            retVal = System.Web.HttpUtility.UrlEncode(url.Trim())
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Runs when the update worker finishes, whether it succeeded or failed, and clears the shared
    ''' DataSync.SyncinProgress flag.
    ''' </summary>
    Private Sub _UpdateThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _UpdateThread.RunWorkerCompleted
        DataSync.SyncinProgress = False
    End Sub
    ''' <summary>
    ''' Shows the realty data form modally and disposes it afterwards. It returns True even when
    ''' showing the form throws.
    ''' </summary>
    Public Function GenerateRealtyData() As Boolean

        Try

            Using f As New RealtyDataForm
                f.ShowDialog()

            End Using

        Catch ex As Exception

        End Try

        Return True
    End Function
    ''' <summary>
    ''' args(0) is the client number and args(1) the file number. The street, city, state initials
    ''' and zip of the file's first property form one address, which is sent to the API. The JSON
    ''' reply is deserialized into a RetslyResultResponse. It returns Nothing when the file has no
    ''' property list, the list is empty, or any step throws.
    ''' </summary>
    Private Function GetPropertyInformation(ByRef args() As String) As RetslyResultResponse
        Dim resultResponseList As New List(Of String)

        Try

            Dim clientid As Integer = 0
            Dim ccMasterId As Long = 0
            Dim propertyList As ccLink.PROPERTY() = Nothing

            Using clink As New ccLink.TelteNexClient
                clientid = clink.GetClientIDByClientNo(args(0))
                ccMasterId = clink.GetCCMasterIdByClientIdAndFileNo(clientid, args(1).Trim)
                propertyList = clink.GetPropertyListByCCMasterID(clientid, ccMasterId)

                ' Returning inside the Using still disposes the link client before the method
                ' exits.
                If propertyList Is Nothing Then
                    Return Nothing
                End If

                If propertyList.Count = 0 Then
                    Return Nothing
                End If

            End Using

            Dim address As String = propertyList(0).PROPSTREET & " " & propertyList(0).PROPCITY & " " & HelperFunctions.StateNameToInitials(propertyList(0).PROPSTATE) & " " & propertyList(0).PROPZIP

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            ' Raises the serializer's length limit to Int32.MaxValue so a large reply is not
            ' rejected.
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonT As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/getRetslyTransAndAssessmentsByAddress?clientNo=" & args(0) & "&address=" & address, "")

            Return serializer.Deserialize(Of RetslyResultResponse)(jsonT)

        Catch ex As Exception

        End Try

        Return Nothing
    End Function


    ''' <summary>
    ''' The worker argument is read late-bound for datapath, then cast to ThreadParameters for the
    ''' calls. Critical items are updated before policy numbers, and both share one opened codebase.
    ''' The database is opened before the Try, so the Finally only closes a codebase that did open.
    ''' </summary>
    Private Sub _UpdateCritItemThread_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _UpdateCritItemThread.DoWork

        Dim db As New DbRoutines
        db.InitializeCodebase(e.Argument.datapath)
        Try
            Call GetCriticalItemsUpdates(DirectCast(e.Argument, ThreadParameters), db)
            Call CheckAndUpdatePolicyNumbers(DirectCast(e.Argument, ThreadParameters), db)
        Finally
            db.CloseDatabasesAll()
            db.FinishCodebase()
        End Try
    End Sub
    ''' <summary>
    ''' Same pattern as the critical-items worker: policy numbers are updated first, then order-made
    ''' dates, on one codebase that the Finally closes.
    ''' </summary>
    Private Sub _UpdatePolicyNumbers_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles _UpdatePolicyNumbers.DoWork

        Dim db As New DbRoutines
        db.InitializeCodebase(e.Argument.datapath)
        Try
            Call CheckAndUpdatePolicyNumbers(DirectCast(e.Argument, ThreadParameters), db)
            Call CheckAndChangeOrderMadeDate(DirectCast(e.Argument, ThreadParameters), db)
        Finally
            db.CloseDatabasesAll()
            db.FinishCodebase()
        End Try

    End Sub
    ''' <summary>
    ''' Copies ready policy numbers and effective dates from the service into the local lender or
    ''' owner records for the file. Each record is then flagged on the service with False. A
    ''' PolicyType other than exactly "lender" or "owner" skips the local update but is still
    ''' flagged. An exception ends the loop, and the records not yet reached stay unflagged. The
    ''' codebase is closed after the Using in every case, because the Catch sits inside it.
    ''' </summary>
    Public Sub UpdatePolicyNumbersForTelteNex(clientNo As String, fileNo As String, dataPath As String)
        Dim db As New DbRoutines
        db.InitializeCodebase(dataPath)
        Using linkapi As New ccLink.TelteNexClient
            Try
                Dim clientid As Integer = linkapi.GetClientIDByClientNo(clientNo)
                Dim ccMasterID As Long = linkapi.GetCCMasterIdByClientIdAndFileNo(clientid, fileNo)
                Dim records As ccLink.tblPolicyNumberReadyForUpdate() = linkapi.GetPolicyNumberReadyForUpdatesForAFile(clientid, ccMasterID)
                For Each rec As ccLink.tblPolicyNumberReadyForUpdate In records
                    Dim dal As New CcMasterDAL(dataPath, db)
                    Select Case rec.PolicyType
                        Case "lender"
                            Dim lendersDal As New TiLendersDAL(dataPath, db)
                            lendersDal.UpdatePolicyInformation(fileNo, rec.PolicyNumber, rec.EffectiveDate)
                        Case "owner"
                            Dim ownersDal As New TiOwnersDAL(dataPath, db)
                            ownersDal.UpdatePolicyInformation(fileNo, rec.PolicyNumber, rec.EffectiveDate)
                    End Select
                    linkapi.UpdatePolicyNumberReadyForUpdates(rec.ClientID, rec.CCMasterID, False, rec.PolicyType, rec.id)
                Next
            Catch ex As Exception

            End Try

        End Using
        db.CloseDatabasesAll()
        db.FinishCodebase()
    End Sub

#Region " Google Image"


    ''' <summary>
    ''' Fetches a 480x480 hybrid map image centred and marked on the address of the file's first
    ''' property, at zoom 20. A file with no property, or a failed request, shows a message box and
    ''' returns Nothing.
    ''' </summary>
    Private Function GetGoogleImage(ByVal args() As Object) As Byte()


        Dim bytes As Byte() = Nothing
        Try


            Dim address As String
            ' args(0) is the client number and args(1) the file number; the first property of the file
            ' gives the address, and a file without one fails here.
            Using linkapi As New ccLink.TelteNexClient
                Dim clientid As Integer = linkapi.GetClientIDByClientNo(args(0))
                Dim prop As ccLink.PROPERTY = linkapi.GetPropertyListByCCMasterID(clientid, linkapi.GetCCMasterIdByClientIdAndFileNo(clientid, args(1).Trim))(0)
                address = prop.PROPSTREET & " " & prop.PROPCITY & " " & HelperFunctions.StateNameToInitials(prop.PROPSTATE) & " " & prop.PROPZIP
            End Using

            ' The escaped address is used for both {0} places, so the map centre and the marker
            ' are the same point.
            Dim request As WebRequest = WebRequest.Create(String.Format("https://maps.googleapis.com/maps/api/staticmap?size=480x480&zoom=20&maptype=hybrid&center={0}&markers=color:blue|label:P|{0}&key=YOUR_GOOGLE_MAPS_API_KEY", Uri.EscapeDataString(address)))
            request.Method = "Get"
            ' 60000 ms is a 60 second limit for the request.
            request.Timeout = 60000
            request.ContentType = "application/image"
            Using response As System.IO.BinaryReader = New System.IO.BinaryReader(request.GetResponse().GetResponseStream)
                ' ReadBytes stops at 10485760 bytes (10 × 1024 × 1024), so a longer response is
                ' cut off at that length. A shorter one returns only the bytes it has.
                bytes = response.ReadBytes(10485760) '10 MB
            End Using
        Catch ex As Exception
            MessageBox.Show("GetGoogleImage" + vbCrLf + ex.Message)
        End Try
        Return bytes
    End Function
    ''' <summary>
    ''' Same request as the file-based overload, but for an address the caller supplies and at zoom
    ''' 19, one step wider.
    ''' </summary>
    Private Shared Function GetGoogleImage(ByVal address As String) As Byte()


        Dim bytes As Byte() = Nothing
        Try


            Dim request As WebRequest = WebRequest.Create(String.Format("https://maps.googleapis.com/maps/api/staticmap?size=480x480&zoom=19&maptype=hybrid&center={0}&markers=color:blue|label:P|{0}&key=YOUR_GOOGLE_MAPS_API_KEY", Uri.EscapeDataString(address)))
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/image"
            Using response As System.IO.BinaryReader = New System.IO.BinaryReader(request.GetResponse().GetResponseStream)
                bytes = response.ReadBytes(10485760) '10 MB
            End Using
        Catch ex As Exception
            MessageBox.Show("GetGoogleImage" + vbCrLf + ex.Message)
        End Try
        Return bytes
    End Function


#End Region

#Region "Settings"

    ''' <summary>
    ''' Maps positional args onto a ThreadParameters: 0 client number, 1 file number, 2 data path, 3
    ''' friendly name, 4 email address, 16 agency name, 17 bank code, and 19 to 22 the uninsured,
    ''' quote, second-mortgage and EMD flags. Each field is set only when the array reaches its
    ''' index. For example, an 18-element array (upper bound 17) sets every string field and leaves
    ''' all four flags at their defaults.
    ''' </summary>
    Private Function SetThreadParameters(ByVal args() As String, ByVal clientId As Integer)

        Dim p As New ThreadParameters

        Try
            If args.GetUpperBound(0) >= 16 Then p.agencyName = args(16)
            If args.GetUpperBound(0) >= 17 Then p.bankCode = args(17)
            If args.GetUpperBound(0) >= 0 Then p.clientNo = args(0)
            If args.GetUpperBound(0) >= 2 Then p.dataPath = args(2)
            If args.GetUpperBound(0) >= 1 Then p.fileNo = args(1)
            If args.GetUpperBound(0) >= 3 Then p.friendlyName = args(3)
            If args.GetUpperBound(0) >= 4 Then p.emailAddress = args(4)

            p.clientId = clientId
            ' CBool throws on text that isn't Boolean or numeric. The Catch then skips every later
            ' flag assignment, leaving those flags at their defaults.
            If args.GetUpperBound(0) >= 19 Then p.uninsuredFile = CBool(args(19))
            If args.GetUpperBound(0) >= 20 Then p.quoteFile = CBool(args(20))
            If args.GetUpperBound(0) >= 21 Then p.secondMtgFile = CBool(args(21))
            If args.GetUpperBound(0) >= 22 Then p.emdFile = CBool(args(22))
        Catch ex As Exception

        End Try

        Return p
    End Function

#End Region

    ''' <summary>
    ''' Joins the viewer names of a document into one line. With viewers "a" and "b", the loop
    ''' builds "Shared With: a, b, ". Trim removes the trailing space, and Substring removes the
    ''' last comma, giving "Shared With: a, b". With no viewers, an empty string is returned.
    ''' </summary>
    Public Function GetDocumentSharedUsers(clientNo As String, docId As Integer) As String

        Dim [shared]() As String = Nothing

        Using clink As New ccLink.TelteNexClient
            [shared] = clink.GetViewersForADocumentID(clientNo, docId)
        End Using

        Dim sharedWithStr As String = String.Empty

        If [shared].Count > 0 Then
            sharedWithStr = "Shared With: "
            For Each s As String In [shared]
                sharedWithStr += s & ", "
            Next
        End If
        sharedWithStr = sharedWithStr.Trim
        If sharedWithStr.Length > 0 Then
            sharedWithStr = sharedWithStr.Substring(0, sharedWithStr.Length - 1)
        End If
        Return sharedWithStr
    End Function
    ''' <summary>
    ''' Renames a document in its table and then in blob storage. If a document with the new name
    ''' already exists, the user is asked to confirm first, and answering No returns False with
    ''' nothing changed. Errors outside the blob step are swallowed and leave the current return
    ''' value.
    ''' </summary>
    Public Function UpdateTblDocumentChangeDocumentName(docId As String, currentName As String, newName As String, clientNo As String, fileNo As String) As Boolean


        Dim retVal As Boolean = False

        Try

            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0

            Using clink As New ccLink.TelteNexClient

                clientId = clink.GetClientIDByClientNo(clientNo)
                ccMasterId = clink.GetCcMasterIdByClientIdAndFileNo(clientId, fileNo)

                Dim doc = clink.GetDocumentByDocName(newName, clientId, ccMasterId)

                If Not doc Is Nothing Then

                    If MessageBox.Show(newName & " already exists. Overwrite?", "Overwrite", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                        Return retVal
                    End If

                End If

                ' The return value reflects the table rename. If a later blob step fails, the
                ' table rename is undone and False is returned.
                retVal = clink.UpdateTblDocumentChangeDocumentName(docId, clientId, newName, System.IO.Path.GetExtension(newName))
                If retVal = True Then
                    Try
                        Dim ACInfo = clink.GetAzureAccountInfo
                        Dim storageAccount As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + ACInfo.cloudAccountName + ";AccountKey=" + ACInfo.cloudAccountKey)
                        Dim blobClient As Blob.CloudBlobClient = storageAccount.CreateCloudBlobClient()
                        ' Both container references point at the same client/ccMaster folder, so
                        ' the copy stays inside that folder under the new name.
                        Dim blobContainer As CloudBlobContainer = blobClient.GetContainerReference(ACInfo.cloudBlobContainer + "/" & clientId & "/" & ccMasterId & "/")
                        Dim cbContainer As CloudBlobContainer = blobClient.GetContainerReference(ACInfo.cloudBlobContainer + "/" & clientId & "/" & ccMasterId & "/")
                        Dim blob As CloudBlockBlob = blobContainer.GetBlockBlobReference(currentName)
                        Dim DestBlob = cbContainer.GetBlockBlobReference(newName)
                        ' The blob is copied and the old one deleted, so the new name exists
                        ' before the old one is removed. The copy state is polled every 500 ms
                        ' while it is Pending.
                        DestBlob.StartCopy(blob)
                        DestBlob.FetchAttributes()
                        While DestBlob.CopyState.Status = CopyStatus.Pending
                            System.Threading.Thread.Sleep(500)
                            DestBlob.FetchAttributes()
                        End While
                        If DestBlob.CopyState.Status <> CopyStatus.Success Then
                            Throw New InvalidOperationException("Copy of " & currentName & " did not complete.")
                        End If
                        blob.DeleteIfExists()
                    Catch blobEx As Exception
                        retVal = False
                        ' Restores the old name and extension in the table so the row again
                        ' matches the blob that still carries that name.
                        clink.UpdateTblDocumentChangeDocumentName(docId, clientId, currentName, System.IO.Path.GetExtension(currentName))
                    End Try
                End If

            End Using

        Catch ex As Exception

        End Try

        Return retVal

    End Function
    ''' <summary>
    ''' Downloads the whole blob into memory and returns it as Base64, so 3 bytes become 4
    ''' characters. There is no Try, so a missing blob or a storage error reaches the caller.
    ''' </summary>
    Public Function GetDocumentBytesFromCloud(ClientID As Integer, ccMasterID As Long, DocumentName As String) As String
        Using clLink As New ccLink.TelteNexClient
            Dim ACInfo = clLink.GetAzureAccountInfo
            Dim storageAccount As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" + ACInfo.cloudAccountName + ";AccountKey=" + ACInfo.cloudAccountKey)
            Dim blobClient As Blob.CloudBlobClient = storageAccount.CreateCloudBlobClient()
            Dim blobContainer As CloudBlobContainer = blobClient.GetContainerReference(ACInfo.cloudBlobContainer + "/" & ClientID.ToString & "/" & ccMasterID.ToString() & "/")

            Dim cbContainer As CloudBlobContainer = blobClient.GetContainerReference(ACInfo.cloudBlobContainer + "/" & ClientID & "/" & ccMasterID & "/")

            Dim blob As CloudBlockBlob = blobContainer.GetBlockBlobReference(DocumentName)

            Dim MS As New System.IO.MemoryStream()
            blob.DownloadToStream(MS)
            Return Convert.ToBase64String(MS.ToArray)
        End Using
    End Function

    ''' <summary>
    ''' The application delete call runs only when UpdateFileNumber returned True, and its reply is
    ''' ignored.
    ''' </summary>
    Public Function RenameFileNumber(currentFile As String, newFile As String, clientNo As String) As Boolean
        Dim retVal As Boolean = False

        Try
            Dim clientId As Integer = 0

            Using clink As New ccLink.TelteNexClient

                clientId = clink.GetClientIDByClientNo(clientNo)

                ' Only a True result from the file-number update runs the follow-up delete. If
                ' that API call throws, the Catch keeps the True already stored.
                retVal = clink.UpdateFileNumber(currentFile, newFile, clientId)
                'Update Applications
                If retVal Then
                    ' The old file number is escaped for the query string, so "A 1" is sent as
                    ' "A%201".
                    APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "SyncData/TitleFusion/DeleteRenamedSingleApplication?ClientID=" + clientId.ToString + "&fileNo=" + Uri.EscapeDataString(currentFile), "")
                End If
            End Using


        Catch ex As Exception

        End Try


        Return retVal
    End Function
    ''' <summary>
    ''' Process.GetProcessesByName matches the name without its ".exe" extension. It returns True
    ''' when at least one process with that name exists.
    ''' </summary>
    Public Function IsProcessRunning(processName As String) As Boolean
        Dim retVal As Boolean = False
        If Process.GetProcessesByName(processName).Count = 0 Then
            retVal = False
        Else
            retVal = True
        End If

        Return retVal
    End Function
    ''' <summary>
    ''' Shows, one at a time, each splash message the current user has not yet seen. It always
    ''' returns False. Link credentials are read from dataPath before the Try and give the user name
    ''' for the seen check and for the form.
    ''' </summary>
    Public Function ShowSplashScreen(clientNo As String, dataPath As String) As Boolean


        Dim messageList As New List(Of MediaMessage)

        Dim creds As Models.Credentials.LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(dataPath)

        Try

            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonT As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/MediaMessage/GetSplashMediaMessages?ClientNo=" & clientNo, "")
            messageList = serializer.Deserialize(Of List(Of MediaMessage))(jsonT)

            If Not messageList Is Nothing AndAlso messageList.Count > 0 Then

                Dim accountInfo As ccLink.tblCloudAccountInfo
                Using clink As New ccLink.TelteNexClient
                    accountInfo = clink.GetAzureAccountInfo()
                End Using
                Dim storageAccount As CloudStorageAccount = CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;AccountName=" & accountInfo.cloudAccountName & ";AccountKey=" & accountInfo.cloudAccountKey)

                If storageAccount Is Nothing Then
                    MessageBox.Show("Could not get storage account.")
                End If

                Dim blobClient = storageAccount.CreateCloudBlobClient
                If blobClient Is Nothing Then
                    MessageBox.Show("Could not create blob client.")
                End If

                ' Message images are read from the "prod/" container by each message's
                ' mediaDescription name.
                Dim containerProd = blobClient.GetContainerReference("prod/")
                If containerProd Is Nothing Then
                    MessageBox.Show("Could not get a blob container reference.")
                End If

                For Each message As MediaMessage In messageList
                    Try

                        Dim haveSeen As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/MediaMessage/didUserSeeTheSplashMessage?msgID=" & message.messageID.ToString & "&clientNo=" & clientNo & "&user=" & Uri.EscapeDataString(creds.userName), "")
                        ' Only the exact reply "false" shows the message. Any other reply,
                        ' including an empty one, skips it.
                        If haveSeen = "false" Then

                            If Not containerProd Is Nothing Then

                                Dim blockBlob As CloudBlockBlob = containerProd.GetBlockBlobReference(message.mediaDescription)

                                If Not blockBlob Is Nothing Then

                                    Using memStream = New System.IO.MemoryStream
                                        blockBlob.DownloadToStream(memStream)
                                        ' The image is decoded from the downloaded stream and
                                        ' handed to the modal form, which closes before the bitmap
                                        ' and stream are disposed.
                                        Using bmp As Bitmap = CType(Image.FromStream(memStream), Bitmap)
                                            Using f As New MessagesForm
                                                f.PictureBox1.Image = bmp
                                                f.Text = String.Empty
                                                f.Delay = message.mediaDelay
                                                f.ClientNo = clientNo
                                                f.MsgId = message.messageID
                                                f.UserLink = creds.userName
                                                f.ShowDialog()
                                            End Using
                                        End Using
                                    End Using

                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' A failure on one message is shown and the loop continues with the next
                        ' message.
                        MessageBox.Show(ex.Message)
                    End Try


                Next

            End If

        Catch ex As Exception

        End Try

        Return False
    End Function
    ''' <summary>
    ''' Returns the API reply as text. When the ID lookup or the call throws, it shows the error and
    ''' returns "false".
    ''' </summary>
    Public Function IsInformantFile(clientNo As String, fileNo As String) As String

        Dim retVal As String = "false"
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0

        Try

            Using clLink As New ccLink.TelteNexClient
                clientId = clLink.GetClientIDByClientNo(clientNo)
                ccMasterId = clLink.GetCcMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/file/isThisAnInformantFile?clientid=" & clientId.ToString & "&ccmasterid=" & ccMasterId.ToString, "")

        Catch ex As Exception
            MessageBox.Show(ex.Message, "IsInformantFile")
        End Try


        Return retVal


    End Function
    ''' <summary>
    ''' A failed lookup leaves "false" and gives False. CBool also accepts "true" and numeric text,
    ''' but any other reply, such as an empty one, throws to the caller.
    ''' </summary>
    Public Function ShowSpeedText(clientNo As String) As Boolean

        Dim retVal As String = "false"
        Dim clientId As Integer = 0

        Try

            Using clLink As New ccLink.TelteNexClient
                clientId = clLink.GetClientIDByClientNo(clientNo)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/showSpeedText?clientid=" & clientId.ToString, "")

        Catch ex As Exception

        End Try


        Return CBool(retVal)


    End Function


    ''' <summary>
    ''' Returns the invoice fee for the file, rounded to two decimals.
    ''' </summary>
    Public Function GetInvoiceFeeBasedOnFile(clientNo As String, fileNo As String) As Double
        Dim retVal As String = String.Empty
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0

        Try

            Using clink As New ccLink.TelteNexClient
                clientId = clink.GetClientIDByClientNo(clientNo)
                ccMasterId = clink.GetCcMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/GetInvoiceFeeBasedOnFile?ccMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId.ToString, "")


            ' An empty reply is treated as a fee of 0.
            If retVal = String.Empty Then
                retVal = "0"
            End If
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            retVal = "0"
        End Try


        ' Double.Parse runs outside the Try and uses the current culture. A non-numeric reply
        ' throws to the caller, and a failed lookup returns 0.
        ' Rounding uses MidpointRounding.ToEven, for example 12.3456 becomes 12.35.
        Return Math.Round(Double.Parse(retVal), 2)

    End Function

    ''' <summary>
    ''' Tells whether the client is set to show important file notes.
    ''' </summary>
    Public Function CheckIfImporantNotesAreAvailable(clientNo As String) As Boolean
        Dim retVal As String = String.Empty
        Dim clientId As Integer = 0
        Try

            Using clink As New ccLink.TelteNexClient
                clientId = clink.GetClientIDByClientNo(clientNo)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "user/doesClientHaveShowImportantFileNotes?&ClientID=" & clientId.ToString, "")
            ' A failed call answers an empty string, which is read as False like a failed lookup.
            If retVal = String.Empty Then retVal = "false"

        Catch ex As Exception
            Console.WriteLine(ex.Message)
            retVal = "false"
        End Try

        ' Boolean.Parse runs outside the Try. It accepts "true" or "false" in any case; any other
        ' reply throws FormatException. Any failure leaves "false", so False is returned.
        Return Boolean.Parse(retVal)

    End Function

    ''' <summary>
    ''' Returns the API reply with each double quote replaced by a space, without trimming, so "X"
    ''' in quotes becomes " X ". If the lookup or the call throws, it returns an empty string.
    ''' </summary>
    Public Function GetSpecialEffectiveDateForAfile(clientNo As String, fileNo As String) As String
        Dim retVal As String = String.Empty
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0

        Try
            Using clink As New ccLink.TelteNexClient
                clientId = clink.GetClientIDByClientNo(clientNo)
                ccMasterId = clink.GetCcMasterIdByClientIdAndFileNo(clientId, fileNo)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "pando/GetSpecialEffectiveDateForAfile?CCMasterID=" & ccMasterId.ToString, "")
            retVal = retVal.Replace("""", " ")

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        Return retVal

    End Function
    ''' <summary>
    ''' Passes the escaped email address along with the file and client IDs and returns the API
    ''' reply text as is. An exception logs to the console and returns an empty string.
    ''' </summary>
    Public Function WarnUserOfMissingEmailAddresses(clientNo As String, fileNo As String, emailAddress As String) As String
        Dim retVal As String = String.Empty
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0


        Try


            Using clink As New ccLink.TelteNexClient
                clientId = clink.GetClientIDByClientNo(clientNo)
                ccMasterId = clink.GetCcMasterIdByClientIdAndFileNo(clientId, fileNo)
            End Using

            retVal = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/WarnUserOfMissingEmailAddresses?CCMasterID=" & ccMasterId.ToString & "&ClientID=" & clientId.ToString & "&emailAddress=" & Uri.EscapeDataString(emailAddress.ToString), "")

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        Return retVal

    End Function
    ''' <summary>
    ''' Opens the email form with clientNo, fileNo and dataPath in that order as its args, plus the
    ''' remaining options. It returns the form's retValue after the dialog closes, or False if any
    ''' step throws.
    ''' </summary>
    Public Function ShowEmailForms(ByRef atts() As String, clientNo As String, fileNo As String, dataPath As String, mruBranch As String, docsInCloud As Boolean,
                                   emailDoc As String, emailType As Integer, Optional useCompanyInfo As Boolean = False,
                                   Optional subject As String = "", Optional toAddress As String = "", Optional message As String = "") As Boolean

        Dim retVal As Boolean = False
        Try


            Dim args As New List(Of String)
            args.Add(clientNo)
            args.Add(fileNo)
            args.Add(dataPath)

            'This launches the EmailForm. Make sure to Dispose of the form or else it will cause excess memory being used.
            Using f As New EmailForm
                f.args = args.ToArray()
                f.MRUBranch = mruBranch
                f.DocsInCloud = docsInCloud
                f.EmailDoc = emailDoc
                f.EmailType = emailType
                f.Attachments = atts
                f.Subject = subject
                f.Message = message
                f.UseCompanyInfo = useCompanyInfo
                f.ToAddress = toAddress

                f.ShowDialog()
                retVal = f.retValue
            End Using

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

        Return retVal

    End Function
    ''' <summary>
    ''' On Error Resume Next continues past any failing statement, so the result stays False unless
    ''' the dialog returns OK.
    ''' </summary>
    Public Function ShowEmailConfiguration(branchName As String, ClientNo As String) As Boolean
        On Error Resume Next

        ShowEmailConfiguration = False


        'This launches the Email Configuration form.  Make sure to Dispose of the form or else it will cause excess memory being used.

        Using ec As New EmailConfiguration
            ec.BranchName = branchName
            ec.ClientNo = ClientNo
            If ec.ShowDialog() = DialogResult.OK Then
                ShowEmailConfiguration = True
            End If
        End Using

    End Function
    ''' <summary>
    ''' Returns True only when the export dialog closes with OK. Errors are skipped by On Error
    ''' Resume Next and leave False.
    ''' </summary>
    Public Function ShowExportContacts(branchName As String) As Boolean
        On Error Resume Next

        ShowExportContacts = False

        Using ec As New ExportContacts
            ec.BranchName = branchName
            If ec.ShowDialog() = DialogResult.OK Then
                ShowExportContacts = True
            End If
        End Using

    End Function


End Class
