' Wraps the calls the client makes to a JSON web API and to Azure blob storage, each as a Shared
' function that reports its own errors, usually with a message box. Most API calls go through
' CallBrariZaAPI. It joins the configured base address and a relative path through MakeRequestPath
' and escapes text query values with QueryValue. It returns the raw reply text, or an empty string
' after a failure. Each caller then parses that text with JavaScriptSerializer or Json.NET and
' falls back to a default value. BrariZaTokenAquire and GetDocumentIdByName build their own POST
' requests with a 60-second timeout, so user name and password travel in the body. The three blob
' readers first fetch storage account details from a ccLink.TelteNexClient and then open a blob
' under the configured container.
Imports System.Configuration
Imports System.Web.Script.Serialization
Imports System.IO
Imports System.Net
Imports Newtonsoft.Json
Imports welteTix.Models.Credentials
''' <summary>
''' Holds only Shared members and no fields, so it is used without an instance and calls share no
''' state.
''' </summary>
Public Class APIFunctions
    ''' <summary>
    ''' Joins the app setting BrariZaAPI with a relative path and adds a slash only when the base
    ''' lacks one: a base ending in "api" plus "token/acquire" gives "api/token/acquire". The path
    ''' should not start with a slash, or the result holds two. A missing setting makes ToString
    ''' throw. Every caller here makes this call inside a Try.
    ''' </summary>
    Public Shared Function MakeRequestPath(path As String) As String
        Dim baseUrl As String = ConfigurationManager.AppSettings("BrariZaAPI").ToString()
        If Right(baseUrl, 1) <> "/" Then
            baseUrl &= "/"
        End If
        Return baseUrl & path
    End Function

    ''' <summary>
    ''' Percent-encodes one query-string value so that characters such as &amp;, =, ? or a space
    ''' cannot split or end the parameter: "A&amp;B 1" becomes "A%26B%201". Nothing becomes an empty
    ''' value instead of reaching EscapeDataString, which throws on null.
    ''' </summary>
    Private Shared Function QueryValue(value As String) As String
        If value Is Nothing Then Return String.Empty
        Return Uri.EscapeDataString(value)
    End Function

    ''' <summary>
    ''' Writes value as the JSON body of a POST request: a user name and password go there, not in
    ''' the URL, which server and proxy logs keep. Opening the body connects, so set Timeout first.
    ''' </summary>
    Public Shared Sub WriteJsonBody(request As WebRequest, value As Object)
        ' ContentLength must be the byte count, not the character count. UTF-8 stores "é" as two
        ' bytes, so a nine-character body holding one "é" is ten bytes long. The length has to be
        ' set before GetRequestStream, after which the headers are fixed.
        Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(value))
        request.ContentLength = data.Length
        Using newStream = request.GetRequestStream()
            newStream.Write(data, 0, data.Length)
        End Using
    End Sub

    ''' <summary>
    ''' Returns the length in bytes of blob docName under the container path for this client and
    ''' master id. It reads the account name, key and container from ccLink.TelteNexClient on every
    ''' call. Any exception, including one for a missing blob, is swallowed and 0 is returned, so 0
    ''' can mean an empty blob or a failure.
    ''' </summary>
    Public Shared Function GetAzureBlobSize(clientId As Integer, ccMasterId As Long, docName As String) As Long

        Dim blobSiz As Long = 0

        Try

            Dim _azureCredentials As ccLink.tblCloudAccountInfo = Nothing
            ' The service client is disposed as soon as the account record is read; only the
            ' returned record is used after this point.
            Using ccLink = New welteTix.ccLink.TelteNexClient()
                _azureCredentials = ccLink.GetAzureAccountInfo()
            End Using
            ' With no account record, storage is never contacted and the result stays 0.
            If _azureCredentials IsNot Nothing Then
                Dim storageAccount As Microsoft.WindowsAzure.Storage.CloudStorageAccount
                Dim blobClient As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient
                Dim blobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer
                Dim blob As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob
                ' Builds a connection string from the stored name and key with HTTPS forced. Parse
                ' throws on a malformed value, and the outer catch turns that into a 0 result.
                storageAccount = Microsoft.WindowsAzure.Storage.CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;" & "AccountName=" & _azureCredentials.cloudAccountName & ";" & "AccountKey=" + _azureCredentials.cloudAccountKey)
                If storageAccount IsNot Nothing Then
                    blobClient = storageAccount.CreateCloudBlobClient()
                    If blobClient IsNot Nothing Then
                        ' For container "docs", clientId 12 and ccMasterId 345, the reference is
                        ' "docs/12/345/", and docName is looked up beneath it.
                        blobContainer = blobClient.GetContainerReference(_azureCredentials.cloudBlobContainer & "/" & clientId.ToString() & "/" & ccMasterId.ToString() & "/")
                        If blobContainer IsNot Nothing Then
                            blob = blobContainer.GetBlockBlobReference(docName)
                            If blob IsNot Nothing Then

                                ' Properties.Length is filled only after FetchAttributes reads the
                                ' blob's metadata from the service; without this call the length
                                ' stays unset.
                                blob.FetchAttributes()
                                blobSiz = blob.Properties.Length

                            End If
                        End If
                    End If
                End If

            End If

        Catch ex As Exception

        End Try

        ' Reaches the caller as 0 when the account record is missing, a reference is Nothing, or
        ' anything threw.
        Return blobSiz

    End Function

    ''' <summary>
    ''' Downloads the whole blob docName from the same client and master-id path that
    ''' GetAzureBlobSize measures and returns its bytes. It returns Nothing when no account record
    ''' comes back. It has no Try, so a missing blob, bad credentials or a network error reaches the
    ''' caller as an exception.
    ''' </summary>
    Public Shared Function GetDocumentBytes(docName As String, ClientID As Integer, ccMasterID As Long) As Byte()

        Dim docBytes As Byte() = Nothing

        Dim _azureCredentials As ccLink.tblCloudAccountInfo = Nothing
        Using ccLink = New welteTix.ccLink.TelteNexClient()
            _azureCredentials = ccLink.GetAzureAccountInfo()
        End Using
        If _azureCredentials IsNot Nothing Then
            Dim storageAccount As Microsoft.WindowsAzure.Storage.CloudStorageAccount
            Dim blobClient As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient
            Dim blobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer
            Dim blob As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob
            storageAccount = Microsoft.WindowsAzure.Storage.CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;" & "AccountName=" & _azureCredentials.cloudAccountName & ";" & "AccountKey=" + _azureCredentials.cloudAccountKey)
            If storageAccount IsNot Nothing Then
                blobClient = storageAccount.CreateCloudBlobClient()
                If blobClient IsNot Nothing Then
                    ' The & operator turns ClientID and ccMasterID into text, giving the same
                    ' "container/12/345/" form as the ToString calls in GetAzureBlobSize.
                    blobContainer = blobClient.GetContainerReference(_azureCredentials.cloudBlobContainer & "/" & ClientID & "/" & ccMasterID & "/")
                    If blobContainer IsNot Nothing Then
                        blob = blobContainer.GetBlockBlobReference(docName)
                        If blob IsNot Nothing Then
                            ' The full blob is buffered in memory and ToArray copies it out, so a
                            ' large document is briefly held twice.
                            Using memStream As New MemoryStream
                                blob.DownloadToStream(memStream)
                                docBytes = memStream.ToArray
                            End Using
                        End If
                    End If
                End If
            End If
        End If

        ' Nothing when the account record was missing; otherwise the downloaded bytes, which may
        ' be zero-length.
        Return docBytes

    End Function

    ''' <summary>
    ''' Performs the same download as GetDocumentBytes and returns bytes, Nothing, or a thrown
    ''' exception in the same way. docName has no declared type, so it arrives as Object and is
    ''' converted to text when passed to GetBlockBlobReference.
    ''' </summary>
    Public Shared Function GetDocumentTemplate(docName) As Byte()

        Dim docBytes As Byte() = Nothing

        Dim _azureCredentials As ccLink.tblCloudAccountInfo = Nothing
        Using ccLink = New welteTix.ccLink.TelteNexClient()
            _azureCredentials = ccLink.GetAzureAccountInfo()
        End Using
        If _azureCredentials IsNot Nothing Then
            Dim storageAccount As Microsoft.WindowsAzure.Storage.CloudStorageAccount
            Dim blobClient As Microsoft.WindowsAzure.Storage.Blob.CloudBlobClient
            Dim blobContainer As Microsoft.WindowsAzure.Storage.Blob.CloudBlobContainer
            Dim blob As Microsoft.WindowsAzure.Storage.Blob.CloudBlockBlob
            storageAccount = Microsoft.WindowsAzure.Storage.CloudStorageAccount.Parse("DefaultEndpointsProtocol=https;" & "AccountName=" & _azureCredentials.cloudAccountName & ";" & "AccountKey=" + _azureCredentials.cloudAccountKey)
            If storageAccount IsNot Nothing Then
                blobClient = storageAccount.CreateCloudBlobClient()
                If blobClient IsNot Nothing Then
                    ' Templates sit in one folder for all clients; the path has no client or
                    ' master-id segment.
                    blobContainer = blobClient.GetContainerReference(_azureCredentials.cloudBlobContainer & "/Templates/")
                    If blobContainer IsNot Nothing Then
                        blob = blobContainer.GetBlockBlobReference(docName)
                        If blob IsNot Nothing Then
                            Using memStream As New MemoryStream
                                blob.DownloadToStream(memStream)
                                docBytes = memStream.ToArray
                            End Using
                        End If
                    End If
                End If
            End If
        End If

        Return docBytes

    End Function

    ''' <summary>
    ''' Asks the API whether the client has documents in cloud storage. Only an exact, lowercase
    ''' reply of true counts. "True", a quoted "\"true\"" and the empty string CallBrariZaAPI
    ''' returns on failure all give False.
    ''' </summary>
    Public Shared Function AreDocsInCloudForAClient(clientNo As String) As Boolean
        Dim docsInCloud As Boolean = False
        Try
            Dim response = CallBrariZaAPI(WebMethods.GETMethod, "client/areDocsInCloudForAClient" & "?ClientNo=" & QueryValue(clientNo))
            If response = "true" Then
                docsInCloud = True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "AreDocsInCloudForAClient")
        End Try
        Return docsInCloud
    End Function
    ''' <summary>
    ''' POSTs the client, file, user credentials and target page as JSON to token/acquire. When a
    ''' non-empty token comes back, it returns the full consume URL for it: token "abc" gives the
    ''' base followed by "auth/tokens/abc/consume". Any failure shows a message box and returns
    ''' String.Empty, so callers must read an empty result as "no URL".
    ''' </summary>
    Public Shared Function BrariZaTokenAquire(clientNo As String, fileNo As String, userId As String, userPassword As String, viewPage As String) As String
        Dim tokenResponse As TokenResponse = Nothing
        Dim cloudViewToken As String = String.Empty
        Try
            'Get a token from BrariZa
            Dim request = WebRequest.Create(MakeRequestPath("token/acquire"))
            request.Method = "POST"
            request.Timeout = 60000 'Milliseconds
            request.ContentType = "application/json"
            Dim tokenRequest = New TokenRequest()
            tokenRequest.ClientNo = clientNo
            tokenRequest.FileNo = fileNo
            tokenRequest.EmailID = userId
            tokenRequest.Password = userPassword
            tokenRequest.ViewPage = viewPage
            Dim serializer = New JavaScriptSerializer()
            ' Raises the serializer's limit from its default of 2,097,152 characters so that long
            ' JSON is not rejected. The other methods do the same before deserializing.
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonData As String = serializer.Serialize(tokenRequest)
            Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData)
            request.ContentLength = data.Length
            Using newStream = request.GetRequestStream
                newStream.Write(data, 0, data.Length)
            End Using
            ' GetResponse throws a WebException for an error status, which goes to the catch
            ' instead of being parsed.
            Using sr = New StreamReader(request.GetResponse.GetResponseStream)
                Dim tokenJson = sr.ReadToEnd()
                tokenResponse = serializer.Deserialize(Of TokenResponse)(tokenJson)
            End Using

            ' A Nothing string compares equal to String.Empty in Visual Basic, so a missing Token
            ' is rejected here as well as an empty one.
            If tokenResponse IsNot Nothing AndAlso tokenResponse.Token <> String.Empty Then
                cloudViewToken = MakeRequestPath("auth/tokens/" & tokenResponse.Token & "/consume")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "BrariZaTokenAquire")

        End Try
        Return cloudViewToken
    End Function


    ''' <summary>
    ''' The reply text is assigned straight to a Boolean, which relies on implicit conversion.
    ''' "true" or "False" convert. An empty failure reply or a quoted JSON string throws
    ''' InvalidCastException into the catch, and the method returns False.
    ''' </summary>
    Public Shared Function DoesClientHaveFlipCashDeals(clientId As Integer) As Boolean
        Dim hasFlipCashDeals As Boolean = False
        Try
            hasFlipCashDeals = CallBrariZaAPI(WebMethods.GETMethod, "client/doesClientHaveFlipCashDeals" & "?ClientId=" & clientId.ToString())
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "DoesClientHaveFlipCashDeals")
        End Try
        Return hasFlipCashDeals
    End Function


    ''' <summary>
    ''' Returns a client's feature flags and settings as 62 strings read by position, index 0
    ''' through 61. The literal below holds the value each slot keeps when the id is not positive,
    ''' the call fails, or the API leaves that field null. Each slot is filled from one property at
    ''' a fixed index. Adding a setting means appending a default and a matching assignment at the
    ''' same index, and callers reading by index must use the same order.
    ''' </summary>
    Public Shared Function GetClientFeaturesAndUpdatesOnLaunch(clientId As Integer) As List(Of String)
        Dim clientFeaturesAndUpdatesOnLaunch As List(Of String) = New List(Of String) From {
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "",
            "",
            "False",
            "True",
            "True",
            "True",
            "True",
            "True",
            "True",
            "",
            "False",
            "False",
            "",
            "False",
            "-1",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "False",
            "True",
            "False",
            "False",
            "True",
            "False",
            "False",
            "",
            "False",
            ""
        }
        ' Ids of zero or below skip the network call and return the defaults unchanged.
        If clientId <= 0 Then
            Return clientFeaturesAndUpdatesOnLaunch
        End If
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/getClientFeaturesAndUpdatesOnLaunch" & "?clientid=" & clientId.ToString())
            Dim clientFeatures As ClientFeaturesAndUpdatesOnLaunch
            ' An empty or unreadable reply ends in the catch before any slot changes. An exception
            ' during the assignments below leaves the slots already overwritten with their new
            ' values.
            clientFeatures = serializer.Deserialize(Of ClientFeaturesAndUpdatesOnLaunch)(jsonAnswer)
            ' Each field is copied only when the API sent it, so a null keeps the default at that
            ' index. Non-string values are converted to text implicitly.
            If clientFeatures.dataSync IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(0) = clientFeatures.dataSync
            If clientFeatures.docSync IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(1) = clientFeatures.docSync
            If clientFeatures.showLienSearch IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(2) = clientFeatures.showLienSearch
            If clientFeatures.showSurvey IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(3) = clientFeatures.showSurvey
            If clientFeatures.showTitleSearch IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(4) = clientFeatures.showTitleSearch
            ' Only the value 1 sets this slot to "True"; any other value leaves the default
            ' "False".
            If clientFeatures.showERecording IsNot Nothing AndAlso clientFeatures.showERecording = 1 Then clientFeaturesAndUpdatesOnLaunch(5) = "True"
            If clientFeatures.isOrderMaker IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(6) = clientFeatures.isOrderMaker
            ' A non-zero isInformant forces "True". isInformantLite is copied only when
            ' isInformant is zero, so the lite flag can never clear the full one.
            If clientFeatures.isInformant <> 0 Then
                clientFeaturesAndUpdatesOnLaunch(7) = "True"
            ElseIf clientFeatures.isInformantLite IsNot Nothing Then
                clientFeaturesAndUpdatesOnLaunch(7) = clientFeatures.isInformantLite
            End If
            If clientFeatures.isUsingNotaryLoop IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(8) = clientFeatures.isUsingNotaryLoop
            If clientFeatures.isUsingPayoffTracking IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(9) = clientFeatures.isUsingPayoffTracking
            If clientFeatures.isClientLocked IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(10) = clientFeatures.isClientLocked
            If clientFeatures.isBombSet IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(11) = clientFeatures.isBombSet
            ' Comparing .Value with Nothing tests it against the default DateTime, so an unset
            ' date leaves the slot empty. A real date becomes month/day/year text with two-digit
            ' month and day.
            If clientFeatures.bombDate IsNot Nothing AndAlso clientFeatures.bombDate.Value <> Nothing Then
                clientFeaturesAndUpdatesOnLaunch(12) = CType(clientFeatures.bombDate, DateTime).ToString("MM/dd/yyyy")
            End If
            If clientFeatures.licenseExpire IsNot Nothing AndAlso clientFeatures.licenseExpire.Value <> Nothing Then
                clientFeaturesAndUpdatesOnLaunch(13) = CType(clientFeatures.licenseExpire, DateTime).ToString("MM/dd/yyyy")
            End If
            If clientFeatures.featureFail IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(14) = clientFeatures.featureFail
            If clientFeatures.settlement IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(15) = clientFeatures.settlement
            If clientFeatures.checkWriting IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(16) = clientFeatures.checkWriting
            If clientFeatures.datacall IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(17) = clientFeatures.datacall
            If clientFeatures.history IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(18) = clientFeatures.history
            If clientFeatures.importexport IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(19) = clientFeatures.importexport
            If clientFeatures.invoicing IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(20) = clientFeatures.invoicing
            If clientFeatures.licenseexpirationmessage IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(21) = clientFeatures.licenseexpirationmessage
            If clientFeatures.UseNewDocViewer IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(22) = clientFeatures.UseNewDocViewer
            If clientFeatures.ignoreRegistrationSettings IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(23) = clientFeatures.ignoreRegistrationSettings
            If clientFeatures.notificationMessage IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(24) = clientFeatures.notificationMessage
            If clientFeatures.showDashboard IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(25) = clientFeatures.showDashboard
            If clientFeatures.setUserCount IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(26) = clientFeatures.setUserCount
            If clientFeatures.autoUpdate IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(27) = clientFeatures.autoUpdate
            If clientFeatures.includeEmailsInDocViewer IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(28) = clientFeatures.includeEmailsInDocViewer
            If clientFeatures.launchBrowserFromTelteNex IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(29) = clientFeatures.launchBrowserFromTelteNex
            If clientFeatures.storeDocAsync IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(30) = clientFeatures.storeDocAsync
            If clientFeatures.showGooglePropAddress IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(31) = clientFeatures.showGooglePropAddress
            If clientFeatures.showSMSNotification IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(32) = clientFeatures.showSMSNotification
            If clientFeatures.useCheckdownUpdate IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(33) = clientFeatures.useCheckdownUpdate
            If clientFeatures.displayCheckdownUpdateRadioButtons IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(34) = clientFeatures.displayCheckdownUpdateRadioButtons
            If clientFeatures.hasInformantAccess IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(35) = clientFeatures.hasInformantAccess
            If clientFeatures.ShowBringDownForTitleWaveOrders IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(36) = clientFeatures.ShowBringDownForTitleWaveOrders
            If clientFeatures.UseBringDownForWestcor IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(37) = clientFeatures.UseBringDownForWestcor
            If clientFeatures.newWayForCPLJacketLaunch IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(38) = clientFeatures.newWayForCPLJacketLaunch
            If clientFeatures.canGetUpdates IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(39) = clientFeatures.canGetUpdates
            If clientFeatures.showOnlyPreferredPartners IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(40) = clientFeatures.showOnlyPreferredPartners
            If clientFeatures.showSytatoInImportExport IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(41) = clientFeatures.showSytatoInImportExport
            If clientFeatures.hideNewDocumentViewer IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(42) = clientFeatures.hideNewDocumentViewer
            If clientFeatures.hideOldDocumentGenerator IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(43) = clientFeatures.hideOldDocumentGenerator
            If clientFeatures.showNewDocumentManagement IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(44) = clientFeatures.showNewDocumentManagement
            If clientFeatures.showTelteNexInImportExport IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(45) = clientFeatures.showTelteNexInImportExport
            If clientFeatures.showTaxCertificate IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(46) = clientFeatures.showTaxCertificate
            If clientFeatures.showHOAID IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(47) = clientFeatures.showHOAID
            If clientFeatures.showTitleCurative IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(48) = clientFeatures.showTitleCurative
            If clientFeatures.showFedex IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(49) = clientFeatures.showFedex
            If clientFeatures.showJalsaLorRemittance IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(50) = clientFeatures.showJalsaLorRemittance
            If clientFeatures.showSafeEscrow IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(51) = clientFeatures.showSafeEscrow
            If clientFeatures.showNewWestcorCPLJacket IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(52) = clientFeatures.showNewWestcorCPLJacket
            If clientFeatures.showPayeeAddressOnChecks IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(53) = clientFeatures.showPayeeAddressOnChecks
            If clientFeatures.purchaseThirdParty IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(54) = clientFeatures.purchaseThirdParty
            If clientFeatures.defaultDataCall IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(55) = clientFeatures.defaultDataCall
            If clientFeatures.defaultCheckboxesInClosingDisclosure IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(56) = clientFeatures.defaultCheckboxesInClosingDisclosure
            If clientFeatures.useXerox IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(57) = clientFeatures.useXerox
            If clientFeatures.sendEmailNotificationForEarnestMoney IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(58) = clientFeatures.sendEmailNotificationForEarnestMoney
            If clientFeatures.userCount IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(59) = clientFeatures.userCount
            If clientFeatures.displayBuyerSellerInformationSheet IsNot Nothing Then clientFeaturesAndUpdatesOnLaunch(60) = clientFeatures.displayBuyerSellerInformationSheet
            ' This slot takes only non-empty text, unlike the string slots above, which accept an
            ' empty string as sent.
            If clientFeatures.teltenexVersion IsNot Nothing AndAlso clientFeatures.teltenexVersion <> String.Empty Then clientFeaturesAndUpdatesOnLaunch(61) = clientFeatures.teltenexVersion

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "GetClientFeaturesAndUpdatesOnLaunch")
        End Try

        Return clientFeaturesAndUpdatesOnLaunch
    End Function

    ''' <summary>
    ''' Returns the notes for one file of a client. Exceptions are swallowed without a message and
    ''' leave the empty list created first, so an empty result can mean no notes or a failed call.
    ''' </summary>
    Public Shared Function GetAllNoteBetweenPlayerAndSettlementAgentByCCMasterID(clientId As Integer, CCMasterID As Long) As List(Of tblNoteBetweenPlayerAndSettlementAgent)
        Dim notes As New List(Of tblNoteBetweenPlayerAndSettlementAgent)
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "client/GetAllNoteBetweenPlayerAndSettlementAgentByCCMasterID" & "?ClientID=" & clientId.ToString() & "&CCMasterID=" & CCMasterID.ToString())
            notes = serializer.Deserialize(Of List(Of tblNoteBetweenPlayerAndSettlementAgent))(jsonAnswer)
        Catch ex As Exception
        End Try

        Return notes
    End Function

    ''' <summary>
    ''' Sends a new note entirely in the query string of a GET and returns the server's Boolean
    ''' answer. With no As clause, the function returns Object, so callers get a boxed Boolean. Text
    ''' fields pass through QueryValue; the two numeric ids need no escaping because their text
    ''' holds only digits and a sign.
    ''' </summary>
    Public Shared Function InsertNoteBetweenPlayerAndSettlementAgent(ClientID As Integer, CCMasterID As Long, FileNo As String, CreatedBy As String, CreatedByEmailAddress As String, Recipient As String, Message As String, Player As String)

        Dim result As Boolean = False

        Dim strGet As String = "?ClientID=" & ClientID.ToString
        strGet &= "&CCMasterID=" & CCMasterID.ToString
        strGet &= "&FileNo=" & QueryValue(FileNo)
        strGet &= "&CreatedBy=" & QueryValue(CreatedBy)
        strGet &= "&CreatedByEmailAddress=" & QueryValue(CreatedByEmailAddress)
        strGet &= "&Recipient=" & QueryValue(Recipient)
        strGet &= "&Message=" & QueryValue(Message)
        strGet &= "&Player=" & QueryValue(Player)


        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "client/InsertNoteBetweenPlayerAndSettlementAgent" & strGet)
            ' Only the JSON literal true gives True; an exception anywhere returns False.
            result = serializer.Deserialize(Of Boolean)(jsonAnswer)
        Catch ex As Exception
            Return False
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Returns the same API answer as the list overload, but as the deserialized object with no
    ''' defaults merged. A call that passes only clientId binds to the list overload, because Visual
    ''' Basic prefers the candidate that needs no omitted optional argument. The second argument
    ''' must be given to reach this one.
    ''' </summary>
    Public Shared Function GetClientFeaturesAndUpdatesOnLaunch(clientId As Integer, Optional diff As Boolean = True) As ClientFeaturesAndUpdatesOnLaunch
        Dim clientFeaturesAndUpdatesOnLaunch As New ClientFeaturesAndUpdatesOnLaunch
        ' A non-positive id yields an object with every property at its default. So does a call
        ' that throws, which also shows a message.
        If clientId <= 0 Then
            Return New ClientFeaturesAndUpdatesOnLaunch
        End If
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "Client/getClientFeaturesAndUpdatesOnLaunch" & "?clientid=" & clientId.ToString())
            clientFeaturesAndUpdatesOnLaunch = serializer.Deserialize(Of ClientFeaturesAndUpdatesOnLaunch)(jsonAnswer)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "GetClientFeaturesAndUpdatesOnLaunch")
        End Try
        Return clientFeaturesAndUpdatesOnLaunch
    End Function
    ''' <summary>
    ''' POSTs the client, file, document name and user credentials, and reads the reply text as a
    ''' Long. CType turns "4521" into 4521. An empty or non-numeric reply throws and, like a network
    ''' error, shows a message box and returns 0, so 0 is the failure value.
    ''' </summary>
    Public Shared Function GetDocumentIdByName(clientNo As String, fileNo As String, documentName As String, userId As String, userPassword As String) As Long
        Dim documentId As Long = 0
        Try
            Dim request = WebRequest.Create(MakeRequestPath("User/documents/GetDocumentIDByName"))
            request.Method = "POST"
            request.Timeout = 60000 'Milliseconds
            request.ContentType = "application/json"
            Dim tokenRequest = New GetDocumentIDByNameRequest()
            tokenRequest.ClientNo = clientNo
            tokenRequest.documentName = documentName
            tokenRequest.EmailID = userId
            tokenRequest.FileNo = fileNo
            tokenRequest.Password = userPassword
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonData As String = serializer.Serialize(tokenRequest)
            Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(jsonData)

            request.ContentLength = data.Length
            Using newStream = request.GetRequestStream()
                newStream.Write(data, 0, data.Length)
            End Using

            Using sr = New StreamReader(request.GetResponse.GetResponseStream)
                Dim result = sr.ReadToEnd()
                documentId = CType(result, Long)
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "GetDocumentIdByName")
        End Try
        Return documentId

    End Function
    ''' <summary>
    ''' Looks up the credential a user has stored for a partner and returns it with a connection
    ''' result. It starts from ErrorEncounter with an empty credential and rewrites one partner name
    ''' before both the lookup and the Select use it. For the three title-search partners, it
    ''' confirms a Connected credential by requesting a partner token with the stored user name and
    ''' password. Callers always get a non-null response and a non-null Credential.
    ''' </summary>
    Public Shared Function GetStoredCredentials(clientId As Integer, creds As LinkCredentials, partner As String) As StoredCredentialResponse
        Dim storedCredRes As StoredCredentialResponse = New StoredCredentialResponse()
        storedCredRes.Credential = New ccLink.tblCollaborationUserCredential
        storedCredRes.Result = AgentConnectionsResult.ErrorEncounter
        If partner = "PropLogix" Then partner = "ProLienSearch"
        Dim serializer = New System.Web.Script.Serialization.JavaScriptSerializer()
        serializer.MaxJsonLength = Int32.MaxValue

        Try
            Dim response As String = CallBrariZaAPI(WebMethods.GETMethod, "user/getstoredcredentials?emailaddress=" & QueryValue(creds.userName) & "&collabAgentName=" & QueryValue(partner) & "&ClientID=" & clientId)
            ' This replaces the default object. If the call throws first, the default with
            ' ErrorEncounter is kept, and a Nothing result is repaired after the Try.
            storedCredRes = serializer.Deserialize(Of Models.Credentials.StoredCredentialResponse)(response)
            Select Case partner
                Case "OldRepublicTitleSearch"
                    ' Only a credential the lookup already marks Connected is tested. The token
                    ' call's JSON string reply decides the final result: an empty token downgrades
                    ' it to ErrorEncounter, and any other text keeps Connected.
                    If storedCredRes IsNot Nothing AndAlso storedCredRes.Result = AgentConnectionsResult.Connected AndAlso storedCredRes.Credential IsNot Nothing Then
                        'Make first call to make sure credentials are good.
                        Dim testResponse As String = CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/oldRepublic/getOldRepublicTitleSearchToken?ClientID=" & clientId & "&telteNexEmailID=" & QueryValue(creds.userName), JsonConvert.SerializeObject(New With {.emailID = storedCredRes.Credential.CollabUserName, .password = storedCredRes.Credential.CollabPassword}))
                        Dim testResult As String = serializer.Deserialize(Of String)(testResponse)
                        If testResult = String.Empty Then
                            storedCredRes.Result = AgentConnectionsResult.ErrorEncounter
                        Else
                            storedCredRes.Result = AgentConnectionsResult.Connected
                        End If
                    End If

                ' Performs the same verification against a different partner endpoint; the three
                ' branches differ only in the path.
                Case "IndependenceTitleSearch"
                    If storedCredRes IsNot Nothing AndAlso storedCredRes.Result = AgentConnectionsResult.Connected AndAlso storedCredRes.Credential IsNot Nothing Then
                        'Make first call to make sure credentials are good.
                        Dim testResponse As String = CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/independence/getIndependenceTitleSearchToken?ClientID=" & clientId & "&telteNexEmailID=" & QueryValue(creds.userName), JsonConvert.SerializeObject(New With {.emailID = storedCredRes.Credential.CollabUserName, .password = storedCredRes.Credential.CollabPassword}))
                        Dim testResult As String = serializer.Deserialize(Of String)(testResponse)
                        If testResult = String.Empty Then
                            storedCredRes.Result = AgentConnectionsResult.ErrorEncounter
                        Else
                            storedCredRes.Result = AgentConnectionsResult.Connected
                        End If
                    End If
                Case "FirstNationalTitleSearch"
                    If storedCredRes IsNot Nothing AndAlso storedCredRes.Result = AgentConnectionsResult.Connected AndAlso storedCredRes.Credential IsNot Nothing Then
                        Dim testResponse As String = CallBrariZaAPI(WebMethods.POSTMethod, "TitleSearch/FirstNational/getFirstNationalTitleSearchToken?ClientID=" & clientId & "&telteNexEmailID=" & QueryValue(creds.userName), JsonConvert.SerializeObject(New With {.emailID = storedCredRes.Credential.CollabUserName, .password = storedCredRes.Credential.CollabPassword}))
                        Dim testResult As String = serializer.Deserialize(Of String)(testResponse)
                        If testResult = String.Empty Then
                            storedCredRes.Result = AgentConnectionsResult.ErrorEncounter
                        Else
                            storedCredRes.Result = AgentConnectionsResult.Connected
                        End If
                    End If
            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message & vbNewLine & "at GetStoredCredentials")
        End Try
        ' A Nothing from the deserializer is replaced here, so callers never need a null check on
        ' the response or its Credential.
        If storedCredRes Is Nothing Then
            storedCredRes = New StoredCredentialResponse()
            storedCredRes.Result = AgentConnectionsResult.ErrorEncounter
        End If
        If storedCredRes.Credential Is Nothing Then storedCredRes.Credential = New ccLink.tblCollaborationUserCredential()
        Return storedCredRes
    End Function

    ''' <summary>
    ''' Returns the closing-software lookup list. Failures are silent and leave the empty list.
    ''' </summary>
    Public Shared Function GetSupportedSoftwareCompanies() As List(Of tlkpClosingSoftware)
        Dim closingSoftwareList As New List(Of tlkpClosingSoftware)
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "client/orderexpress/getClosingSoftware")
            closingSoftwareList = serializer.Deserialize(Of List(Of tlkpClosingSoftware))(jsonAnswer)
        Catch ex As Exception
        End Try
        Return closingSoftwareList
    End Function

    ''' <summary>
    ''' Expects the answer as a JSON string and converts that text to Boolean implicitly, so
    ''' "\"True\"" gives True. Text that isn't a Boolean throws InvalidCastException into the catch,
    ''' and the result stays False.
    ''' </summary>
    Public Shared Function IsThisFileAFlipCashDeal(clientId As Integer, ccMasterId As Long) As Boolean
        Dim isFlipCash As Boolean = False
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "client/isThisFileAFlipCashDeal" & "?ClientId=" & clientId.ToString() & "&ccMasterID=" & ccMasterId.ToString())
            isFlipCash = serializer.Deserialize(Of String)(jsonAnswer)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "isThisFileAFlipCashDeal")
        End Try
        Return isFlipCash
    End Function


    ''' <summary>
    ''' Returns Nothing, after a message box, when the call or deserialization fails, so callers
    ''' must check the result before reading fee values.
    ''' </summary>
    Public Shared Function LienSearchFeeDetailsForClient(clientId As Integer) As LienSearchFeeDetails
        Dim lienDeets As LienSearchFeeDetails = Nothing
        Try
            Dim serializer = New JavaScriptSerializer()
            serializer.MaxJsonLength = Int32.MaxValue
            Dim jsonAnswer As String = CallBrariZaAPI(WebMethods.GETMethod, "client/LienSearchFeeDetailsForClient" & "?clientId=" & clientId.ToString())
            lienDeets = serializer.Deserialize(Of LienSearchFeeDetails)(jsonAnswer)
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "LienSearchFeeDetailsForClient")
        End Try
        Return lienDeets
    End Function

    ''' <summary>
    ''' POSTs the user's email with the partner user id, password and API key to
    ''' user/SaveCredentials. It returns True only when the reply's success flag is set. Json.NET
    ''' uses the anonymous type's property names as written, so "userid" and "pwd" are the JSON
    ''' field names sent. The partner rename matches GetStoredCredentials, so saving and loading use
    ''' the same partner name.
    ''' </summary>
    Public Shared Function SaveStoredCredentials(clientId As Integer, creds As LinkCredentials, credsCollab As StoredCredentialResponse, partner As String) As Boolean
        Dim storedCred As StoredCredentialResponse = New StoredCredentialResponse()
        Dim result As Boolean = False
        Try

            Select Case partner
                Case "PropLogix"
                    partner = "ProLienSearch"
            End Select
            Dim savecredBody = New With {
                .emailaddress = creds.userName,
                .userid = credsCollab.Credential.CollabUserName,
                .pwd = credsCollab.Credential.CollabPassword,
                .collabAgentName = partner,
                .APIKey = credsCollab.Credential.APIKey,
                .ClientID = clientId
            }

            ' A missing Credential, an empty reply or one that does not parse ends in the catch
            ' and returns False. A parsed failure shows the server's ErrorMessage instead.
            Dim saveCreds As Response = JsonConvert.DeserializeObject(Of Response)(CallBrariZaAPI(WebMethods.POSTMethod, "user/SaveCredentials", JsonConvert.SerializeObject(savecredBody)))
            If Not saveCreds.success Then
                MessageBox.Show(saveCreds.ErrorMessage, "SaveStoredCredentials")
                Return result
            Else
                result = True
                Return result
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "SaveStoredCredentials")
            Return result
        End Try
    End Function
    ''' <summary>
    ''' Sends one request to the API and returns the whole reply body as text. GET is the default;
    ''' for POSTMethod, the JSON text is written as the body. Any exception, including the
    ''' WebException that GetResponse raises for an error status, shows a box with the message and
    ''' stack trace and returns an empty string. Callers never see the exception and must treat
    ''' empty text as failure.
    ''' </summary>
    Public Shared Function CallBrariZaAPI(method As WebMethods, methodName As String, Optional JsonPostData As String = "") As String
        Dim results = ""
        Try
            Dim request = WebRequest.Create(MakeRequestPath(methodName))
            request.Method = "GET" 'Default is a GET call
            ' Int32.MaxValue milliseconds is about 24.8 days, so a request waits until the server
            ' or network gives up.
            request.Timeout = Int32.MaxValue
            ' The JSON content type is set on GET requests too; only POST writes a body.
            request.ContentType = "application/json"
            If method = WebMethods.POSTMethod Then
                request.Method = "POST"
                Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(JsonPostData)
                request.ContentLength = data.Length
                Using newStream = request.GetRequestStream
                    newStream.Write(data, 0, data.Length)
                End Using
            End If

            ' Reads the body to the end in one string, however large it is.
            Using sr = New StreamReader(request.GetResponse.GetResponseStream)
                results = sr.ReadToEnd()
            End Using

        Catch ex As Exception
            MsgBox(ex.Message & ex.StackTrace.ToString)

        End Try

        Return results
    End Function

    ''' <summary>
    ''' Cancels a partner order by calling a cancel endpoint chosen from section and partner.
    ''' Section is compared in lower case, so "Lien" and "LIEN" both match; any section other than
    ''' lien or survey does nothing. Replies are not inspected, and a failed HTTP call is reported
    ''' by CallBrariZaAPI's own message box, not here.
    ''' </summary>
    Public Shared Sub CancelOrder(partner As String, section As String, email As String, fileNo As String, ccMasterId As Long, fileClientId As Integer, orderId As String, notes As String)
        Try
            Dim strMethod As String

            Select Case section.ToLower
                Case "lien"
                    ' One lien partner, matched by exact, case-sensitive name, has its own cancel
                    ' endpoint. It takes the order id, email, client id and master id but not the
                    ' file number or notes. Every other lien partner goes through the email-based
                    ' route.
                    If partner = "Elite Property Research" Then
                        strMethod = "LienSearch/EPR/CancelOrder?OrderID=" & QueryValue(orderId) & "&emailAddress=" & QueryValue(email) & "&ClientID=" & fileClientId & "&CCMasterID=" & ccMasterId.ToString
                        Dim activityStatus As String = CallBrariZaAPI(WebMethods.GETMethod, strMethod)
                    Else
                        strMethod = "User/Lien/Email/CancelOrder?LienSearchPartner=" & QueryValue(partner) & "&EmailID=" & QueryValue(email) & "&FileNo=" & QueryValue(fileNo) & "&ccMasterID=" & ccMasterId.ToString & "&FileClientID=" & fileClientId.ToString & "&orderID=" & QueryValue(orderId) & "&notes=" & QueryValue(notes)
                        Dim activityStatus As String = CallBrariZaAPI(WebMethods.GETMethod, strMethod)
                    End If

                Case "survey"
                    ' Survey orders always use the email-based route and pass the partner name as
                    ' SurveyPartner.
                    strMethod = "User/Survey/Email/CancelOrder?SurveyPartner=" & QueryValue(partner) & "&EmailID=" & QueryValue(email) & "&FileNo=" & QueryValue(fileNo) & "&ccMasterID=" & ccMasterId.ToString & "&FileClientID=" & fileClientId.ToString & "&orderID=" & QueryValue(orderId) & "&notes=" & QueryValue(notes)
                    Dim activityStatus As String = CallBrariZaAPI(WebMethods.GETMethod, strMethod)

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString(), "CancelOrder")
        End Try

    End Sub

End Class
