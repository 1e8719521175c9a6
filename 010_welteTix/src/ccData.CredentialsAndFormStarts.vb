' Holds the ccData code that checks partner credentials against the web API, validates a postal
' address through a USPS lookup, opens the partner and remittance dialogs, and records field edits
' and data-call status for a file. Several entry points take an args array of client number, file
' number and data path. They turn the client number and trimmed file number into a client ID and
' CCMaster ID through ccLink.TelteNexClient, and load link credentials from the data path. The
' partner launchers then create a DbRoutines for that path and authenticate collaboration
' credentials. Only when that succeeds do they show a modal form that receives all of these values
' and is disposed when it closes. The credential helpers each send one GET with a 60-second
' timeout and deserialize the JSON body, returning Nothing, or for CATIC an empty string, when the
' request fails.
Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Web.Script.Serialization
Imports System.Xml
Imports CefSharp
Imports ccDocumentViewer
Imports ccImageViewer
Imports ccPDFViewer
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports Telerik.WinControls
Imports Telerik.WinControls.UI

Partial Public Class ccData

#Region "Private Methods: Credentials"

    ''' <summary>
    ''' Asks the API to authenticate Investors credentials for the email, CCMaster ID, client ID and
    ''' file number. A Nothing fileNo is sent as an empty value, and the email and file number are
    ''' URL-escaped. Any exception is dropped silently and Nothing is returned, so callers must test
    ''' for Nothing. That includes a Nothing email rejected by EscapeDataString, a timeout, an error
    ''' status raised by GetResponse, or JSON that doesn't fit InvestorsAuthenticationResponse.
    ''' </summary>
    Private Function ValidateCredentialsInvestors(ByVal emailAddress As String, ByVal CCMasterID As Integer, ByVal clientId As Integer, ByVal fileNo As String) As InvestorsAuthenticationResponse
        Dim Result As InvestorsAuthenticationResponse = Nothing

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/Investors/Authentication" & "?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&CCMasterID=" & CCMasterID.ToString + "&ClientID=" & clientId.ToString & "&FileNo=" & Uri.EscapeDataString(If(fileNo, String.Empty))))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jss As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim jsonResult As String = String.Empty

            ' The whole body is read before deserializing, and the MaxJsonLength set above lifts
            ' JavaScriptSerializer's default size limit so a large reply still deserializes.
            Using responseReader = New StreamReader(request.GetResponse().GetResponseStream())
                jsonResult = responseReader.ReadToEnd()
                Result = jss.Deserialize(Of InvestorsAuthenticationResponse)(jsonResult)
            End Using
        Catch ex As Exception

        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Same request pattern as the Investors check, against the AlliantNational validation
    ''' endpoint, deserializing into the general Response type. Any failure is also swallowed and
    ''' gives Nothing.
    ''' </summary>
    Private Function ValidateCredentialsAlliantNational(ByVal emailAddress As String, ByVal CCMasterID As Integer, ByVal clientId As Integer, ByVal fileNo As String) As Response
        Dim Result As Response = Nothing

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/AlliantNational/ValidateAlliantNationalCredentials" & "?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ccmasterid=" & CCMasterID.ToString + "&ClientID=" & clientId.ToString & "&FileNo=" & Uri.EscapeDataString(If(fileNo, String.Empty))))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jss As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim jsonResult As String = String.Empty

            Using responseReader = New StreamReader(request.GetResponse().GetResponseStream())
                jsonResult = responseReader.ReadToEnd()
                Result = jss.Deserialize(Of Response)(jsonResult)
            End Using
        Catch ex As Exception

        End Try

        Return Result
    End Function

    ''' <summary>
    ''' Requests a PRIBETOR access token using only the email and client ID. Unlike the Investors
    ''' and AlliantNational checks, a failure is shown to the user in a message box before Nothing
    ''' is returned.
    ''' </summary>
    Private Function ValidateCredentialsPRIBETOR(ByVal emailAddress As String, clientId As Integer) As PRIBETORAuthenticationResponse
        Dim Result As PRIBETORAuthenticationResponse = Nothing

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/PRIBETOR/GetPRIBETORAccessToken" & "?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ClientID=" & clientId))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jss As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Dim jsonResult As String = String.Empty

            Using responseReader = New StreamReader(request.GetResponse().GetResponseStream())
                jsonResult = responseReader.ReadToEnd()
                Result = jss.Deserialize(Of PRIBETORAuthenticationResponse)(jsonResult)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return Result
    End Function
    ''' <summary>
    ''' Fetches a CATIC auth cookie value. The body is expected to be a JSON string literal, so it
    ''' is read raw and then deserialized as String to strip the quotes and unescape it. For
    ''' example, a body of "abc" in quotes becomes abc.
    ''' </summary>
    Private Function ValidateCredentialsCATIC(ByVal emailAddress As String, clientId As Integer) As String
        Dim Result As String = String.Empty

        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/CATIC/GetAuthCookie" & "?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ClientID=" & clientId))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jss As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
            Using responseReader = New StreamReader(request.GetResponse().GetResponseStream())
                Result = responseReader.ReadToEnd()

                ' If the request fails, Result stays empty. If only this deserialize fails, Result
                ' still holds the raw body read just above, and that raw text is returned after
                ' the message box.
                Result = jss.Deserialize(Of String)(Result)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return Result
    End Function

#End Region


    ''' <summary>
    ''' Posts the address to the USPS validation endpoint and returns the service's standardized
    ''' address. It returns Nothing when the reply carries an error with a description, and on that
    ''' path addressChanged keeps whatever value the caller passed in. zip must not be Nothing,
    ''' because Replace is called on it directly.
    ''' </summary>
    Function ValidateAddress(street1 As String, street2 As String, city As String, state As String, zip As String, ByRef addressChanged As Boolean) As Address
        Dim address As String = street1
        If street2 <> String.Empty Then
            address += ", " + street2
        End If
        Dim address2 As String
        Dim zip5 As String = String.Empty
        ' Dashes and underscores are removed, then the first five characters become Zip5 and the
        ' rest Zip4. For example, 12345-6789 becomes Zip5 12345 and Zip4 6789. A plain 12345 gives
        ' an empty Zip4, and anything past nine digits all lands in Zip4.
        Dim sZip = zip.Replace("-", "").Replace("_", "")
        If sZip.Length > 5 Then
            address2 = sZip.Substring(0, 5)
            zip5 = sZip.Substring(5, sZip.Length - 5)
        Else
            address2 = sZip
        End If

        ' The request pairs street2 with Address1 and street1 with Address2. The reply is read
        ' back with the same pairing, so street1 is always compared with the reply's Address2 and
        ' street2 with its Address1.
        Dim objJSON = New With {
                .Address1 = street2,
                .Address2 = street1,
                .City = city,
                .State = state,
                .Zip5 = address2,
                .Zip4 = zip5
            }

        Dim response As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "users/validateAddressFromUSPS", JsonConvert.SerializeObject(objJSON))
        Dim address1 As Address = Nothing

        Dim uspsAddress As String = String.Empty
        Dim uspsAddress2 As String = String.Empty
        Dim uspsCity As String = String.Empty
        Dim uspsState As String = String.Empty
        Dim uspsZip5 As String = String.Empty
        Dim uspsZip4 As String = String.Empty

        ' DeserializeXmlNode needs a single root property in the JSON. If the reply lacks
        ' AddressValidateResponse/Address, SelectSingleNode returns Nothing and reading ChildNodes
        ' throws, and with no Try here that exception reaches the caller.
        Dim xmlDoc As XmlDocument = JsonConvert.DeserializeXmlNode(response)

        ' Child names not listed are ignored. If a name repeats, the last node wins.
        For Each node As XmlNode In xmlDoc.SelectSingleNode("/AddressValidateResponse/Address").ChildNodes
            Select Case node.Name
                Case "Address1"
                    uspsAddress2 = node.InnerText
                Case "Address2"
                    uspsAddress = node.InnerText
                Case "City"
                    uspsCity = node.InnerText
                Case "State"
                    uspsState = node.InnerText
                Case "Zip5"
                    uspsZip5 = node.InnerText
                Case "Zip4"
                    uspsZip4 = node.InnerText
                ' The method returns early only when the Error node has a Description. An Error
                ' without one lets the loop go on, and the result is then built from whatever
                ' fields were seen, with empty strings for the rest.
                Case "Error"
                    Dim errNode As XmlNode = xmlDoc.SelectSingleNode("/AddressValidateResponse/Address/Error/Description")
                    If errNode IsNot Nothing Then
                        MessageBox.Show("An error occurred validating the address." + vbCrLf + vbCrLf + errNode.InnerText)
                        Return address1
                    End If
            End Select

        Next

        ' Only the five-digit zip goes into the result and into the comparison below, so a
        ' different plus-four alone never marks the address as changed. For example, input
        ' 12345-6789 against a reply of Zip5 12345 and Zip4 6780, with street, city and state
        ' matching, gives addressChanged False.
        address1 = New Address
        With address1
            .address = uspsAddress
            .address2 = uspsAddress2
            .city = uspsCity
            .state = uspsState
            .zip = uspsZip5
        End With

        ' Street, city and state are compared case-insensitively, and the five-digit zip exactly.
        ' addressChanged is True whenever any of them differs from what the service returned.
        If street1.ToUpper = uspsAddress.ToUpper AndAlso street2.ToUpper = uspsAddress2.ToUpper AndAlso uspsCity.ToUpper = city.ToUpper AndAlso uspsState.ToUpper = state.ToUpper AndAlso uspsZip5 = address2 Then
            addressChanged = False
        Else
            addressChanged = True
        End If

        Return address1
    End Function

#Region "Public Functions that will start up various modules of the dll"

    ''' <summary>
    ''' args(0) is the client number, args(1) the file number, trimmed before lookup, and args(2)
    ''' the data path. GetLinkCredentials runs before the Try, so its failure reaches the caller,
    ''' while any later failure is shown in a message box. When PropLogix authentication returns
    ''' Nothing, this method opens no form and adds no message of its own.
    ''' </summary>
    Public Sub StartHoaId(ByRef args() As String, docsInCloud As Boolean)

        Dim cds As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))
        Dim collabCredentials As StoredCredentialResponse = Nothing
        'validate basic credentials
        '  contact api to verify the userid and password received are valid for the clientno and dataFilePath
        Dim db As DbRoutines = Nothing

        Try
            db = New DbRoutines
            db.InitializeCodebase(args(2))

            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0

            ' The CCMaster lookup needs the client ID, so the client number must be resolved
            ' first.
            Using ccl As New ccLink.TelteNexClient
                clientId = ccl.GetClientIDByClientNo(args(0))
                ccMasterId = ccl.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim)
            End Using

            collabCredentials = HelperFunctions.AuthenticateCollaborationCredentials(clientId, cds, "PropLogix")

            If collabCredentials IsNot Nothing Then
                'known issue: the credential check disposes and GC not releasing resources to prevent a locked dataset for Investors
                'to address this issue, all credential check work with start of collab processes will be contained within a using,
                ' thin tha the disposal happens pror to collab access
                Using frm As New PropLogixLienSearch
                    frm.args = args
                    frm.partner = "PropLogix"
                    frm.logo = My.Resources.proplogix_new_wh_250
                    frm.creds = cds
                    frm.credsCollab = collabCredentials
                    frm.dbEngine = db
                    frm.ccMasterId = ccMasterId
                    frm.clientId = clientId
                    frm.docsInCloud = docsInCloud
                    ' This value is the only difference from StartTaxCertificate, which opens the
                    ' same form with 2.
                    frm.PropLogixSelection = 1
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Public Sub StartTaxCertificate(ByRef args() As String, docsInCloud As Boolean)
        Dim cds As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))
        Dim collabCredentials As StoredCredentialResponse = Nothing
        'validate basic credentials
        '  contact api to verify the userid and password received are valid for the clientno and dataFilePath
        Dim db As DbRoutines = Nothing

        Try
            db = New DbRoutines
            db.InitializeCodebase(args(2))

            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0

            Using ccl As New ccLink.TelteNexClient
                clientId = ccl.GetClientIDByClientNo(args(0))
                ccMasterId = ccl.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim)
            End Using

            collabCredentials = HelperFunctions.AuthenticateCollaborationCredentials(clientId, cds, "PropLogix")

            If collabCredentials IsNot Nothing Then
                'known issue: the credential check disposes and GC not releasing resources to prevent a locked dataset for Investors
                'to address this issue, all credential check work with start of collab processes will be contained within a using,
                ' thin tha the disposal happens pror to collab access
                Using frm As New PropLogixLienSearch
                    frm.args = args
                    frm.partner = "PropLogix"
                    frm.logo = My.Resources.proplogix_new_wh_250
                    frm.creds = cds
                    frm.credsCollab = collabCredentials
                    frm.dbEngine = db
                    frm.ccMasterId = ccMasterId
                    frm.clientId = clientId
                    frm.docsInCloud = docsInCloud
                    ' Apart from this selection value of 2, the flow is identical to StartHoaId,
                    ' including the PropLogix partner name and logo.
                    frm.PropLogixSelection = 2
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Opens the work flow admin from the title app
    ''' </summary>
    ''' <param name="args">String Array 0=Client No, 1=FileNo, 2=DataFile Path</param>
    Public Function StartWorkFlowAdmin(ByRef args() As String, clientID As Integer) As String

        ' The credentials are loaded outside the Try, so a failure here reaches the caller instead
        ' of showing a message.
        Dim credentials As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))

        Dim retVal As String = String.Empty

        Try

            Using frm As New WorkflowAdmin
                frm.clientID = clientID
                frm.args = args
                frm.creds = credentials

                frm.ShowDialog()
            End Using

            ' The success marker is set only after the dialog closes. Any exception leaves an
            ' empty string, which is how the caller can tell the two outcomes apart.
            retVal = "**SUCCESS**"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return retVal
    End Function

    ''' <summary>
    ''' Starts processing to allow the agent to take the title of a file to a new definability through url invitation
    ''' </summary>
    ''' <param name="args">String Array 0=Client No, 1=FileNo, 2=DataFile Path, 3=Loan Amount</param>
    Public Function StartNextDeal(ByRef args() As String, clientID As Integer, ccMasterID As Long, partner As String) As String

        ' The IDs come from the caller rather than from a ccLink lookup. The credentials are again
        ' loaded outside the Try.
        Dim credentials As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))
        Dim retVal As String = String.Empty
        Dim collabCredentials As StoredCredentialResponse = Nothing
        'validate basic credentials
        '  contact api to verify the userid and password received are valid for the clientno and dataFilePath
        Dim db As DbRoutines = Nothing

        Try

            db = New DbRoutines
            db.InitializeCodebase(args(2))

            ' Authentication always uses the NextDeal collaboration name, whatever partner value
            ' was passed in.
            collabCredentials = HelperFunctions.AuthenticateCollaborationCredentials(clientID, credentials, "NextDeal")

            If collabCredentials IsNot Nothing Then

                ' Only the exact value PreDocs picks the PreDocs form. Every other partner value,
                ' Nothing included, opens frmNextDeal.
                If partner = "PreDocs" Then
                    'known issue: the credential check disposes and GC not releasing resources to prevent a locked dataset for Investors
                    'to address this issue, all credential check work with start of collab processes will be contained within a using,
                    ' thin tha the disposal happens pror to collab access
                    Using frm As New PreDocs
                        frm.args = args
                        frm.partner = partner
                        frm.creds = credentials
                        frm.credsCollab = collabCredentials
                        frm.dbEngine = db
                        frm.ccMasterId = ccMasterID
                        frm.clientId = clientID
                        ' Whether documents are in the cloud is asked of the API by client number
                        ' each time, rather than taken from a parameter as in the PropLogix
                        ' launchers.
                        frm.docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

                        frm.ShowDialog()
                    End Using
                Else
                    'known issue: the credential check disposes and GC not releasing resources to prevent a locked dataset for Investors
                    'to address this issue, all credential check work with start of collab processes will be contained within a using,
                    ' thin tha the disposal happens pror to collab access
                    Using frm As New frmNextDeal
                        frm.args = args
                        frm.partner = partner
                        frm.creds = credentials
                        frm.credsCollab = collabCredentials
                        frm.dbEngine = db
                        frm.ccMasterId = ccMasterID
                        frm.clientId = clientID
                        frm.docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

                        frm.ShowDialog()
                    End Using
                End If

            End If

            ' The success marker is returned even when authentication gave Nothing and no form was
            ' shown. Only an exception leaves the result empty.
            retVal = "**SUCCESS**"
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return retVal
    End Function


    ''' <summary>
    ''' Starts processing for the JalsaLor Remittance form
    ''' </summary>
    ''' <param name="args">String Array 0=Client No, 1=FileNo, 2=DataFile Path</param>
    Public Sub StartJalsaLorRemittance(ByRef args() As String)


        ' The list is shown modally and centred on the calling window, with the partner value
        ' fixed to JALROVIO.
        Using list As New JALROVIORemittanceList
            list.args = args
            list.StartPosition = FormStartPosition.CenterParent
            list.partner = "JALROVIO"

            list.ShowDialog()
        End Using


    End Sub

    ''' <summary>
    ''' This overload always uses the JALROVIO partner. Use the overload below to pick another partner.
    ''' </summary>
    Public Sub StartRemittanceHistory(ByRef args() As String)
        Using list As New RemittanceHistory
            list.args = args
            list.StartPosition = FormStartPosition.CenterParent
            list.partner = "JALROVIO"

            list.ShowDialog()
        End Using

    End Sub

    Public Sub StartWestCorRemittance(ByRef args() As String)


        ' WestCor reuses the JALROVIO remittance list and differs only in the partner value.
        Using list As New JALROVIORemittanceList
            list.args = args
            list.StartPosition = FormStartPosition.CenterParent
            list.partner = "WestCor"

            list.ShowDialog()
        End Using

    End Sub

    Public Sub StartTheFundRemittance(ByRef args() As String)


        ' This one uses a separate form, TheFundRemittance, with the partner value
        ' TheFundCPLJacket.
        Using list As New TheFundRemittance
            list.args = args
            list.StartPosition = FormStartPosition.CenterParent
            list.partner = "TheFundCPLJacket"

            list.ShowDialog()
        End Using

    End Sub

    Public Sub StartRemittanceHistory(ByRef args() As String, Partner As String)

        ' The dialog is set up as in the one-argument overload, but the caller's partner value is
        ' passed to the form unchanged.
        Using list As New RemittanceHistory
            list.args = args
            list.StartPosition = FormStartPosition.CenterParent
            list.partner = Partner

            list.ShowDialog()
        End Using

    End Sub

    Public Function StartTelteNex(ByRef args() As String) As Integer
        Return 0
    End Function

#End Region


    ''' <summary>
    ''' Keep track of changes made to the field values so we can report to the users on CCX 
    ''' </summary>
    Public Sub ValueChanged(clientNo As String, fileNo As String, dataPath As String, field As String, oldValue As String, newValue As String)
        Dim ccMasterID As Long = 0
        Dim clientID As Integer = 0
        ' The credential load and ID lookups sit outside the Try, so their failures reach the
        ' caller. A failure of the log request itself is absorbed, and that edit then goes
        ' unrecorded without notice.
        Dim credentials As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(dataPath)

        Using cclink As New ccLink.TelteNexClient
            clientID = cclink.GetClientIDByClientNo(clientNo)
            ccMasterID = cclink.GetCCMasterIdByClientIdAndFileNo(clientID, fileNo)
        End Using

        Try
            ' The logged-in user name, field name, both values and the file number are
            ' URL-escaped. Nothing for the field, either value or the file number is sent as an
            ' empty string, so a cleared field is logged with an empty new value.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/file/values/insertIntoTblFileValuesLog" & _
                                                                                                              "?clientid=" & clientID.ToString() & _
                                                                                                              "&ccmasterid=" & ccMasterID.ToString() & _
                                                                                                              "&userEmailAddress=" & Uri.EscapeDataString(credentials.userName) & _
                                                                                                              "&fieldName=" & Uri.EscapeDataString(If(field, String.Empty)) & _
                                                                                                              "&oldValue=" & Uri.EscapeDataString(If(oldValue, String.Empty)) & _
                                                                                                              "&newValue=" & Uri.EscapeDataString(If(newValue, String.Empty)) & _
                                                                                                              "&fileNumber=" & Uri.EscapeDataString(If(fileNo, String.Empty))))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Using responseReader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim jsonResult As String

                jsonResult = responseReader.ReadToEnd()
                Dim results As Boolean = jsonResult

            End Using
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the client number, trimmed file number and data path from args, plus the given IDs,
    ''' into ThreadParameters. It then calls UploadArchivedDocuments directly on the calling thread
    ''' instead of starting a thread.
    ''' </summary>
    Public Sub UploadArchiveDocumentsSync(ByRef args() As String, ccMasterId As Long, clientId As Integer)
        Dim tp As New ThreadParameters
        tp.dataPath = args(2)
        tp.fileNo = args(1).Trim
        tp.clientNo = args(0)
        tp.ccMasterId = ccMasterId
        tp.clientId = clientId

        UploadArchivedDocuments(tp)
    End Sub

    Public Function IsDataCall(clientNo As String, fileNo As String) As Boolean
        Dim isCall As Boolean = False
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0
        Try
            Using cclinkCode As New ccLink.TelteNexClient
                clientId = cclinkCode.GetClientIDByClientNo(clientNo)
                ccMasterId = cclinkCode.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
                isCall = cclinkCode.GetDatafileCallstatus(clientId, ccMasterId)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message & vbCrLf & "@IsDataCallFile")
        End Try

        Return isCall

    End Function

    ''' <summary>
    ''' Uses the same client-then-CCMaster lookup as IsDataCall but has no Try, so ccLink errors and
    ''' a Nothing fileNo reach the caller.
    ''' </summary>
    Public Sub SetDataCallFile(clientNo As String, fileNo As String, status As Boolean)
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0
        Using ccl As New ccLink.TelteNexClient
            clientId = ccl.GetClientIDByClientNo(clientNo)
            ccMasterId = ccl.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
            ccl.SetDatafileCallstatus(clientId, ccMasterId, status)
        End Using
    End Sub

End Class
