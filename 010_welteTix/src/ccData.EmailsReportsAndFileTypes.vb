' Bridges the desktop client and a web API for client-level tasks: player emails, terms-of-use
' acceptance, CPL checks, FTP report upload, operator sync, license capture and per-file flags.
' Most methods first turn the client number, and where needed the file number, into numeric IDs
' through a ccLink.TelteNexClient that is disposed right after the lookup, then build a query
' string for the API. Some methods call WebRequest directly and read the response text themselves,
' while the rest go through APIFunctions.CallBrariZaAPI. In those helper-based methods a zero ID
' ends the method early with False or with no call at all.
Imports System.IO
Imports System.Net
Imports welteTix.Models.Credentials
Imports System.Web.Script.Serialization
Partial Public Class ccData
    ''' <summary>
    ''' Resolves both IDs, then asks the API to email the file's players about the new closing date
    ''' and time. The reply is read to the end and discarded. Any failure, including the ID lookup,
    ''' is shown in a message box rather than thrown, so callers cannot tell whether the email went
    ''' out.
    ''' </summary>
    Public Sub SendEmailToPlayersOnSettingClosingDateAndTime(clientNo As String, fileNo As String, closingDate As String, closingTime As String)
        Dim clientID As Integer = 0
        Dim ccMasterID As Long = 0
        Try
            Using ccServiceClient As New ccLink.TelteNexClient
                clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
                ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
            End Using
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/Email/sendemailtoplayersonsettingclosingdateandtime?FileClientID=" & clientID & "&ccMasterID=" & ccMasterID & "&closingdate=" & closingDate & "&closingtime=" & closingTime))
            request.Method = "GET"
            ' Timeout is in milliseconds, so 60000 waits up to 60 seconds for a response.
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()
            jss.MaxJsonLength = Integer.MaxValue
            Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim response = responseReader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Follows the same flow as the closing-date email, but for a resent file creation: it looks up
    ''' the IDs, sends a GET, discards the reply and shows any error in a message box.
    ''' </summary>
    Public Sub SendEmailToPlayersOnResendingFileCreation(clientNo As String, fileNo As String)
        Dim clientID As Integer = 0
        Dim ccMasterID As Long = 0
        Try
            Using ccServiceClient As New ccLink.TelteNexClient
                clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
                ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
            End Using
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("user/Email/sendemailtoplayersonResendingfilecreation?FileClientID=" & clientID & "&ccMasterID=" & ccMasterID))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()
            jss.MaxJsonLength = Integer.MaxValue
            Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim response = responseReader.ReadToEnd()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Decides whether the terms-of-use dialog is needed and returns its result as an Integer.
    ''' Users who are not administrators of the client get 6, which is the numeric value of
    ''' DialogResult.Yes, so callers treat them as having accepted. For administrators, release
    ''' builds also return 6 when acceptance is already recorded and show the dialog otherwise.
    ''' Debug builds skip that check and always show the dialog to administrators.
    ''' </summary>
    Public Function TOU(clientNo As String, dataPath As String) As Integer
        Dim lClientID As Integer = 0
        Dim choice As Integer = DialogResult.Yes
        Using ccServiceClient As New ccLink.TelteNexClient
            lClientID = ccServiceClient.GetClientIDByClientNo(clientNo)
        End Using
        Dim linkCreds As LinkCredentials
        ' The user name stored in the local credentials at dataPath is the email address that is
        ' checked against the API.
        linkCreds = Classes.Credentials.GetLinkCredentials(dataPath)


        Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath($"user/isUserClientAdministrator?emailAddress={Uri.EscapeDataString(linkCreds.userName)}&clientID=" & lClientID.ToString))
        request.Method = "GET"
        request.Timeout = 60000
        request.ContentType = "application/json"
        Dim jss As New System.Web.Script.Serialization.JavaScriptSerializer()
        jss.MaxJsonLength = Integer.MaxValue
        Dim result As Boolean = False
        'using keyword would dispose the Stream automatically
        Using responses = New StreamReader(request.GetResponse().GetResponseStream())
            ' The response text is converted to Boolean on assignment, so the service's reply has
            ' to read as true or false.
            result = responses.ReadToEnd()
        End Using
        If result = False Then
            Return 6
        Else
            'Check if Terms of use is already accepted. if yes then dont show pop up again
            request = WebRequest.Create(APIFunctions.MakeRequestPath($"client/TermsOfUse/DidUserAcceptTermsOfUse?clientID=" & lClientID.ToString & "&emailAddress=" & Uri.EscapeDataString(linkCreds.userName)))
            result = False
            'using keyword would dispose the Stream automatically
            Using responses = New StreamReader(request.GetResponse().GetResponseStream())
                result = responses.ReadToEnd()
            End Using
#If DEBUG Then
#Else
            If result = True Then
                Return 6
            End If

            If result = False Then
#End If

            Using currentDlg As New TOU
                With currentDlg
                    .ClientId = lClientID
                    .UserEmail = linkCreds.userName
                    .ShowDialog()
                    ' The dialog's own result becomes the return value, replacing the Yes default
                    ' set at the top.
                    choice = .DialogResult
                End With
            End Using
            End If
#If DEBUG Then
#Else
        End If
#End If

        Return choice

    End Function

    ''' <summary>
    ''' Sends all file numbers to the API in one POST and returns the strings it sends back as an
    ''' array. An empty array returns Nothing without any call. Any failure also returns Nothing and
    ''' is shown in a message box titled WasCPLIssued. files must not be Nothing, because ToList on
    ''' it throws before the Try is entered.
    ''' </summary>
    Public Function WasCPLIssued(clientNo As String, ByRef files As String()) As String()
        Dim cplinfo As List(Of String) = Nothing
        Dim clientID As Integer = 0
        If files.ToList.Count > 0 Then
            Try
                Using ccServiceClient As New ccLink.TelteNexClient
                    clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
                End Using

                Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Client/FilesWithCPL"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim filesWithCPLRequest As New FilesWithCPLRequest()
                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()

                filesWithCPLRequest.ClientID = clientID
                filesWithCPLRequest.fileList = files.ToList
                serializer.MaxJsonLength = Integer.MaxValue

                Dim json = serializer.Serialize(filesWithCPLRequest)
                ' The body is sent as UTF-8 bytes, and ContentLength must equal their count before
                ' the request stream is opened.
                Dim buffer As Byte() = System.Text.Encoding.UTF8.GetBytes(json)

                request.ContentLength = buffer.Length

                Using requestStream = request.GetRequestStream()
                    requestStream.Write(buffer, 0, buffer.Length)
                End Using

                Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                    Dim apiResponse = responseReader.ReadToEnd()
                    cplinfo = serializer.Deserialize(Of List(Of String))(apiResponse)
                End Using
            Catch ex As Exception
                MessageBox.Show(ex.Message.ToString(), "WasCPLIssued")
            End Try
        End If

        If cplinfo IsNot Nothing Then
            Return cplinfo.ToArray
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns False without calling the API when the client number resolves to ID 0. Otherwise the
    ''' helper's reply becomes the answer.
    ''' </summary>
    Public Function DoesClientHaveFTPReports(clientNo As String) As Boolean

        Dim clientID As Integer = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
        End Using

        If clientID = 0 Then
            Return False
        End If

        Return APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/doesClientHaveFTPReports?clientID=" & clientID.ToString, "")
    End Function

    ''' <summary>
    ''' Uploads the file under its bare name at the root of the FTP site; for example,
    ''' C:\Reports\rev.csv goes up as rev.csv. A missing file is skipped silently, and the whole
    ''' file is read into memory before sending.
    ''' </summary>
    Public Sub UploadRevenueReportFTP(fullFileName As String)
        If (File.Exists(fullFileName)) Then
            Dim fileName = Path.GetFileName(fullFileName)
            Dim request As FtpWebRequest = CType(WebRequest.Create("ftp://ftp.reports.example/" & fileName), FtpWebRequest)
            request.Credentials = New NetworkCredential("<ftp-user>", "<ftp-password>")
            request.Method = WebRequestMethods.Ftp.UploadFile
            Dim bytes As Byte() = File.ReadAllBytes(fullFileName)
            Dim requestStream As Stream = request.GetRequestStream
            requestStream.Write(bytes, 0, bytes.Length)
            ' No FTP response is requested after the stream is closed.
            requestStream.Close()
            requestStream.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Replaces the server's operator table for the client with the operators stored locally at
    ''' dataPath. The delete runs first so that the inserts which follow do not add to old rows, and
    ''' if the local list is empty the server is left with no operators. Each operator is sent as a
    ''' separate GET, and True is returned once the loop ends, whatever those calls answered.
    ''' </summary>
    Public Function SyncOperators(clientNo As String, dataPath As String) As Boolean
        Dim lReturn As String = String.Empty
        Dim clientID As Integer = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
        End Using

        If clientID = 0 Then
            Return False
        End If

        APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/Operators/deleteTblOperators?clientID=" & clientID.ToString, "")

        Dim dbRoutines As New DbRoutines

        ' The local database is opened only for the read and is closed before the network loop
        ' starts.
        dbRoutines.InitializeCodebase(dataPath)
        Dim operatorsList As List(Of [OPERATOR])
        operatorsList = New OperatorsDAL(dataPath, dbRoutines).GetRecord()
        dbRoutines.FinishCodebase()
        For Each value In operatorsList
            ' Only the email address is escaped; the other operator fields go into the query as
            ' they are.
            APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/Operators/InsertIntoTblOperators?clientID=" & clientID.ToString & "&operatorEmailAddress=" & Uri.EscapeDataString(value.operEmail) & "&operatorLicense=" & value.operLic & "&operatorName=" & value.operName & "&operatorNumber=" & value.operNumber, "")
        Next

        Return True

    End Function
    ''' <summary>
    ''' Asks the API to email players that an item for an order is complete. Both IDs must be
    ''' nonzero, or the method returns without a call. The file lookup still runs when the client ID
    ''' is 0.
    ''' </summary>
    Public Sub CriticalItemsEmailOnComplete(clientNo As String, fileNo As String, itemType As String, partner As String, orderId As String)
        Dim clientID As Integer = 0
        Dim ccMasterID As Integer = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
            ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
        End Using
        If clientID = 0 OrElse ccMasterID = 0 Then
            Return
        End If

        APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "user/Email/sendemailtoplayersonitemcompletionByOrderID?FileClientID=" & clientID.ToString & "&ccMasterID=" & ccMasterID.ToString & "&itemType=" & itemType & "&partner=" & partner & "&orderID=" & orderId, "")

    End Sub
    ''' <summary>
    ''' Sends the login, client name, email and license count for storage under the client's ID.
    ''' False means only that the client number did not resolve, since the API's reply is not
    ''' checked.
    ''' </summary>
    Public Function GetUserAndLicenseInfo(clientNo As String, loginName As String, clientName As String, userEmail As String, licenseCount As Integer) As Boolean
        Dim clientID As Integer = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
        End Using

        If clientID = 0 Then
            Return False
        End If

        APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CaptureUserAndLicenseInfoForAClient?ClientID=" & clientID.ToString & "&loginName=" & loginName & "&registrationNumber=" & clientNo & "&ClientName=" & clientName & "&userEmailAddress=" & Uri.EscapeDataString(userEmail) & "&userLicenseCount=" & licenseCount.ToString, "")
        Return True

    End Function
    ''' <summary>
    ''' Sets one named column on the file's master record, with columnValue appended as the text
    ''' True or False. Or evaluates both sides, but both are plain comparisons, so the result is the
    ''' same as with OrElse.
    ''' </summary>
    Public Function UpdateCcMasterFileType(clientNo As String, fileNo As String, columnType As String, columnValue As Boolean) As Boolean
        Dim clientID As Integer = 0
        Dim ccMasterID As Long = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
            ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
        End Using

        If clientID = 0 Or ccMasterID = 0 Then
            Return False
        End If

        APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/UpdateCCMaster?CCMasterID=" & ccMasterID.ToString & "&columnType=" & columnType & "&value=" & columnValue, "")
        Return True
    End Function
    ''' <summary>
    ''' Reads one named column of the file's master record. An empty reply or a zero ID gives False;
    ''' otherwise the reply text is converted to Boolean on return.
    ''' </summary>
    Public Function GetCcMasterFileType(clientNo As String, fileNo As String, columnType As String) As Boolean
        Dim clientID As Integer = 0
        Dim ccMasterID As Long = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
            ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
        End Using

        If clientID = 0 Or ccMasterID = 0 Then
            Return False
        End If

        Dim ret As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/GetCCMasterColumnValue?CCMasterID=" & ccMasterID.ToString & "&columnType=" & columnType, "")
        If ret = String.Empty Then
            Return False
        End If
        Return ret
    End Function
    ''' <summary>
    ''' Returns the API's type text for the file's master record. When either ID is 0, the Boolean
    ''' False is returned, which becomes the text "False".
    ''' </summary>
    Public Function GetCcMasterFileTypeBilling(clientNo As String, fileNo As String) As String
        Dim clientID As Integer = 0
        Dim ccMasterID As Long = 0
        Using ccServiceClient As New ccLink.TelteNexClient
            clientID = ccServiceClient.GetClientIDByClientNo(clientNo)
            ccMasterID = ccServiceClient.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
        End Using

        If clientID = 0 Or ccMasterID = 0 Then
            Return False
        End If

        Return APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/GetTypeForACCMaster?CCMasterID=" & ccMasterID.ToString, "")
    End Function


    ''' <summary>
    ''' Shows the billing report modally, so this call blocks until the window is closed.
    ''' </summary>
    Public Sub RunBillingReport(clientNo As String, clientName As String)
        Dim ccbilling As New ccBillingReport
        ccbilling.clientNo = clientNo
        ccbilling.clientName = clientName
        ccbilling.ShowDialog()
    End Sub

End Class
