' Resolves a client file from command arguments, checks the user's credentials with the selected
' partner service, and opens that partner's CPL jacket form as a modal dialog. StartCplJackets
' drives the whole flow. It looks up the master and client ids, may start a one-time background
' sync, and picks a validation route from the partner string. A successful login then goes to a
' partner-specific form, and a failed one goes to a credential-change prompt. When a form reports
' changed credentials, or new credentials connect after a failure, the method calls itself with
' the same arguments and the outer call returns False. The private validators query the web API
' with HTTP GET and return the deserialized JSON string, or an empty string after showing any
' error.
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports welteTix.ccDTO
Imports System.Web.UI.WebControls
Imports welteTix.ccService
Imports welteTix.ccLink
Imports welteTix.Models.Credentials

Partial Public Class ccData

    ''' <summary>
    ''' Expects args(0) as client number, args(1) as file number and args(2) as data path, as the
    ''' ThreadParameters assignments below show. With fewer than three elements, the credential
    ''' lookup throws; that lookup sits outside the Try, so the exception reaches the caller.
    ''' Returns True when the flow finishes, when the fund selector is dismissed, or after an
    ''' exception is shown. Returns False when it ends on a failure message or hands off to a
    ''' recursive call.
    ''' </summary>
    Public Function StartCplJackets(ByRef args As String(), docsInCloud As Boolean, MRUBranch As String, partner As String) As Boolean
        ' Holds the login outcome. A partner with no matching case below leaves it empty, which
        ' later falls to the Case Else branch.
        Dim result = String.Empty
        Dim invResponse As InvestorsAuthenticationResponse = Nothing
        ' Credentials are loaded from the data path, and their userName also serves as the email
        ' address sent to the validators and stored in the thread parameters.
        Dim credentials As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim credsCollab As StoredCredentialResponse = Nothing
        ' One DbRoutines instance, initialized against the data path, is handed to whichever form
        ' opens, so every form works against the same codebase.
        Dim DbEngine As DbRoutines = Nothing
        Try
            DbEngine = New DbRoutines
            DbEngine.InitializeCodebase(args(2))
            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0
            Using agent As New TelteNexClient
                ' The lookup uses the trimmed file number, and the same trim is applied everywhere
                ' the file number is sent, so stray spaces in args(1) never reach the service.
                ccMasterId = agent.GetCCMasterIdByClientNoAndFileNo(args(0), args(1).Trim(), clientId)
            End Using
            Dim threadParams As New ThreadParameters
            threadParams.clientId = clientId
            threadParams.ccMasterId = ccMasterId
            threadParams.clientNo = args(0)
            threadParams.fileNo = args(1).Trim
            threadParams.dataPath = args(2)
            threadParams.emailAddress = credentials.userName

            ' The shared SyncinProgress flag is set before the worker starts. While it stays set,
            ' later calls in this process, including the recursive ones below, do not start a
            ' second sync.
            If Not DataSync.SyncinProgress Then
                DataSync.SyncinProgress = True
                threadParams.ccMasterId = ccMasterId
                ' _UpdateThread is a class-level field, so it keeps the worker referenced after
                ' this method returns.
                _UpdateThread = New System.ComponentModel.BackgroundWorker
                _UpdateThread.RunWorkerAsync(threadParams)
            End If

            ' Normalizes one partner name that differs from its case label only in letter casing,
            ' so the exact string match in the Select Case below finds it.
            If partner = "AmTrust" Then partner = "Amtrust"
            ' For partners whose case below does not re-authenticate, this stored credential is
            ' what reaches the form and the failure branch.
            credsCollab = APIFunctions.GetStoredCredentials(clientId, credentials, partner)

            Select Case partner
                Case "Amtrust"
                    ' A collaboration partner counts as logged in only when the returned response
                    ' reports Connected; a Nothing response is treated as a failed login.
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "FirstNational"
                    ' This validator's raw answer becomes the result, so only text containing
                    ' exactly "Successful Login" opens a form. "Unsuccessful Login" goes to the
                    ' credential prompt, and any other text is shown by Case Else.
                    result = ValidateCredentialsFirstNational(credentials.userName, clientId, args(1).Trim)
                Case "CATIC"
                    ' Any non-empty answer is turned into success here, and an empty one into
                    ' failure.
                    result = ValidateCredentialsCATIC(credentials.userName, clientId)
                    If result <> String.Empty Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "GarbeTix"
                    ' GarbeTix and Fidelity are not validated here, and both go straight to
                    ' their forms.
                    result = "Successful Login"
                Case "WestcorTitleSearch"
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "PRIBETOR"
                    ' Success depends only on the returned object carrying a non-empty access
                    ' token.
                    If ValidateCredentialsPRIBETOR(credentials.userName, clientId).accessToken <> String.Empty Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "Investors"
                    ' The response is kept in invResponse and later passed to the general form, so
                    ' that form receives this partner's authentication data.
                    invResponse = ValidateCredentialsInvestors(credentials.userName, ccMasterId, clientId, args(1).Trim)
                    If invResponse IsNot Nothing AndAlso invResponse.hasErrors = False Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                        If invResponse IsNot Nothing Then
                            ' The service's own error description is shown first, followed by the
                            ' generic incorrect-credentials message in the failure branch.
                            MessageBox.Show(invResponse.errorDescription)
                        End If
                    End If
                Case "AlliantNational"
                    Dim anfc As Response = ValidateCredentialsAlliantNational(credentials.userName, ccMasterId, clientId, args(1).Trim)
                    If anfc.success = True Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                        MessageBox.Show(anfc.ErrorMessage)
                    End If
                Case "Fidelity"
                    result = "Successful Login"
                Case "OldRepublicCPLJacket", "TheFundCPLJacket"
                    Dim rtn As Integer = 0
                    ' The user picks between two funds in a modal selector. Selections 1 and 2 map
                    ' to concrete partner strings, and any other value, such as closing the
                    ' dialog, returns True without opening a form.
                    Using frmSelect As New FundSelector
                        frmSelect.ShowDialog()
                        rtn = frmSelect.selection
                    End Using
                    If rtn = 1 Then
                        ' Overwriting partner means the form routing, the failure message and any
                        ' recursive call all use the concrete fund, so a retry does not show the
                        ' selector again.
                        partner = "OldRepublicCPLJacket"
                        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                        If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                            result = "Successful Login"
                        Else
                            result = "Unsuccessful Login"
                        End If
                    ElseIf rtn = 2 Then
                        partner = "TheFundCPLJacket"
                        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                        If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                            result = "Successful Login"
                        Else
                            result = "Unsuccessful Login"
                        End If
                    Else
                        Return True
                    End If
                Case "WFGTitleSearch"
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "JALROVIO"
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "TRGCCPLJacket"
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
                Case "SytatoCPLJacket"
                    credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, credentials, partner)
                    If credsCollab IsNot Nothing AndAlso credsCollab.Result = AgentConnectionsResult.Connected Then
                        result = "Successful Login"
                    Else
                        result = "Unsuccessful Login"
                    End If
            End Select

            ' Select Case True runs the first case whose test is True. Contains is case-sensitive,
            ' so "Unsuccessful Login" does not contain "Successful Login" (its s is lowercase) and
            ' reaches the second case. Any other text, including an empty result, reaches Case
            ' Else.
            Select Case True
                Case (result.Contains("Successful Login"))
                    Select Case partner
                        Case "GarbeTix"
                            ' The API answer decides between the newer GarbeTix form and the
                            ' general CplJackets form.
                            If APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/ShowNewGarbeTixCPLJacketForClient?ClientID=" & clientId, "") Then
                                ' The newer form gets the same inputs as the general one, except
                                ' invResponse, plus a fixed logo.
                                Using frmCPL = New GarbeTix
                                    frmCPL.Args = args
                                    frmCPL.Partner = partner
                                    frmCPL.Creds = credentials
                                    frmCPL.CredsCollab = credsCollab
                                    frmCPL.DocsInCloud = docsInCloud
                                    frmCPL.CcMasterId = ccMasterId
                                    frmCPL.ClientId = clientId
                                    frmCPL.DbEngine = DbEngine
                                    frmCPL.MRUBranch = MRUBranch
                                    frmCPL.Logo = My.Resources.garbetix_title_insur_250
                                    frmCPL.ShowDialog()
                                    ' When the form reports changed credentials, the whole flow
                                    ' reruns with the same arguments, so the new credentials are
                                    ' validated and a fresh form opens; this call then returns
                                    ' False.
                                    If frmCPL.CredsChanged Then
                                        StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                        Return False
                                    End If
                                End Using
                            Else
                                ' When the API answers False, the general form is used instead,
                                ' with invResponse and a logo chosen by partner name.
                                Using frmCPL = New CplJackets
                                    frmCPL.args = args
                                    frmCPL.partner = partner
                                    frmCPL.creds = credentials
                                    frmCPL.credsCollab = credsCollab
                                    frmCPL.docsInCloud = docsInCloud
                                    frmCPL.ccMasterId = ccMasterId
                                    frmCPL.clientId = clientId
                                    frmCPL.dbEngine = DbEngine
                                    frmCPL.MRUBranch = MRUBranch
                                    frmCPL.invResponse = invResponse
                                    ' Within this branch partner is always the one tested by the
                                    ' outer case, so its logo entry is the one chosen.
                                    Select Case partner
                                        Case "AmTrust"
                                            frmCPL.logo = My.Resources.amtrust_logo_250
                                        Case "FirstNational"
                                            frmCPL.logo = My.Resources.first_national_250
                                        Case "CATIC"
                                            frmCPL.logo = My.Resources.catic_logo_250
                                        Case "GarbeTix"
                                            frmCPL.logo = My.Resources.garbetix_title_insur_250
                                        Case "WestcorTitleSearch"
                                            frmCPL.logo = My.Resources.westcor_logo_250
                                        Case "PRIBETOR"
                                            frmCPL.logo = My.Resources.national_consumer_logo_250
                                        Case "Investors"
                                            frmCPL.logo = My.Resources.iticniticjointlogoa250
                                        Case "AlliantNational"
                                            frmCPL.logo = My.Resources.alliant_national_logo_250
                                    End Select
                                    frmCPL.ShowDialog()
                                    If frmCPL.credsChanged Then
                                        StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                        Return False
                                    End If
                                End Using
                            End If
                        ' This label matches the spelling normalized near the top of the method,
                        ' not the original casing.
                        Case "Amtrust"
                            Using frmCPL = New AmTrustCplJackets
                                frmCPL.Args = args
                                frmCPL.Partner = partner
                                frmCPL.Creds = credentials
                                frmCPL.CredsCollab = credsCollab
                                frmCPL.DocsInCloud = docsInCloud
                                frmCPL.CcMasterId = ccMasterId
                                frmCPL.ClientId = clientId
                                frmCPL.DbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.Logo = My.Resources.amtrust_logo_250
                                frmCPL.ShowDialog()
                                If frmCPL.CredsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        ' The selector's first fund shares this form with a partner that skipped
                        ' validation above; neither gets a logo.
                        Case "Fidelity", "OldRepublicCPLJacket"
                            Using frmCPL = New FidelityCPLJackets
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        Case "TheFundCPLJacket"
                            ' The selector's second fund has its own form, with the logo set by
                            ' the single-case Select below.
                            Using frmCPL = New CplJacketsOther
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                Select Case partner
                                    Case "TheFundCPLJacket"
                                        frmCPL.logo = My.Resources.the_fund_logo_250
                                End Select
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        Case "WFGTitleSearch"
                            Using frmCPL = New WFGCplJackets
                                frmCPL.Args = args
                                frmCPL.Partner = partner
                                frmCPL.Creds = credentials
                                frmCPL.CredsCollab = credsCollab
                                frmCPL.DocsInCloud = docsInCloud
                                frmCPL.CcMasterId = ccMasterId
                                frmCPL.ClientId = clientId
                                frmCPL.DbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.Logo = My.Resources.wfg_logo_250
                                frmCPL.ShowDialog()
                                If frmCPL.CredsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        Case "JALROVIO"
                            Using frmCPL = New JALROVIOCplJackets
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        Case "TRGCCPLJacket"
                            Using frmCPL = New CplJacketsTRGC
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        Case "SytatoCPLJacket"
                            Using frmCPL = New SytatoCplJacket
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                        ' Any other partner that logged in uses the general form, with invResponse
                        ' and a logo chosen by partner name; a partner with no logo case leaves
                        ' logo unset.
                        Case Else
                            Using frmCPL = New CplJackets
                                frmCPL.args = args
                                frmCPL.partner = partner
                                frmCPL.creds = credentials
                                frmCPL.credsCollab = credsCollab
                                frmCPL.docsInCloud = docsInCloud
                                frmCPL.ccMasterId = ccMasterId
                                frmCPL.clientId = clientId
                                frmCPL.dbEngine = DbEngine
                                frmCPL.MRUBranch = MRUBranch
                                frmCPL.invResponse = invResponse
                                Select Case partner
                                    Case "AmTrust"
                                        frmCPL.logo = My.Resources.amtrust_logo_250
                                    Case "FirstNational"
                                        frmCPL.logo = My.Resources.first_national_250
                                    Case "CATIC"
                                        frmCPL.logo = My.Resources.catic_logo_250
                                    Case "GarbeTix"
                                        frmCPL.logo = My.Resources.garbetix_title_insur_250
                                    Case "WestcorTitleSearch"
                                        frmCPL.logo = My.Resources.westcor_logo_250
                                    Case "PRIBETOR"
                                        frmCPL.logo = My.Resources.national_consumer_logo_250
                                    Case "Investors"
                                        frmCPL.logo = My.Resources.iticniticjointlogoa250
                                    Case "AlliantNational"
                                        frmCPL.logo = My.Resources.alliant_national_logo_250
                                End Select
                                frmCPL.ShowDialog()
                                If frmCPL.credsChanged Then
                                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                                    Return False
                                End If
                            End Using
                    End Select
                Case (result.Contains("Unsuccessful Login"))
                    ' Creates a response when none exists, so the change prompt always receives an
                    ' object. It is marked ErrorEncounter and holds an empty credential record for
                    ' the user to fill in.
                    If credsCollab Is Nothing Then
                        credsCollab = New StoredCredentialResponse
                        credsCollab.Credential = New ccLink.tblCollaborationUserCredential
                        credsCollab.Result = AgentConnectionsResult.ErrorEncounter
                    End If
                    MessageBox.Show("Incorrect " & partner & " Credentials. Please provide valid Credentials.")
                    ' The user gets two chances to enter working credentials; after a second
                    ' failure the message is repeated and the method returns False without
                    ' rerunning.
                    credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, credentials, credsCollab, partner)
                    If credsCollab.Result <> AgentConnectionsResult.Connected Then
                        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, credentials, credsCollab, partner)
                        If credsCollab.Result <> AgentConnectionsResult.Connected Then
                            MessageBox.Show("Incorrect " & partner & " Credentials. Please provide valid Credentials.")
                            Return False
                        End If
                    End If
                    ' The new credentials connected, so the flow restarts from the top to validate
                    ' them through the partner's normal route and open its form.
                    StartCplJackets(args, docsInCloud, MRUBranch, partner)
                    Return False
                Case Else
                    ' Shows whatever the validator returned when it matched neither outcome, for
                    ' example an error text from the API or an empty string.
                    MessageBox.Show(result)
                    Return False
            End Select
        Catch ex As Exception
            ' Exceptions raised after the credential lookup are shown as a message, and control
            ' falls through to return True.
            MessageBox.Show(ex.Message)
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Performs no remote check and always returns the success text.
    ''' </summary>
    Private Function ValidateCredentialsAmTrust() As String
        Return "Successful Login"
    End Function

    Private Function ValidateCredentialsFirstNational(emailAddress As String, clientId As Integer, fileNo As String) As String
        Dim rtnValue = String.Empty
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/FirstNational/ValidateCredentials?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ClientID=" & clientId & "&fileNumber=" & Uri.EscapeDataString(fileNo)))
            request.Method = "GET"
            ' Timeout is in milliseconds, so the call waits up to 60 seconds for a response before
            ' throwing.
            request.Timeout = 60000
            request.ContentType = "application/json"
            ' The length limit is raised to Int32.MaxValue, so a long response body does not make
            ' deserialization throw.
            Dim oSerializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }
            ' The body is a JSON string literal, and deserializing it as String removes the quotes
            ' and escapes; a body of "OK" with its quotes becomes OK.
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                rtnValue = reader.ReadToEnd()
                rtnValue = oSerializer.Deserialize(Of String)(rtnValue)
            End Using
        Catch ex As Exception
            ' Errors, including HTTP error statuses that GetResponse raises as WebException, are
            ' shown and leave rtnValue empty. StartCplJackets then sends that empty result to its
            ' Case Else branch.
            MessageBox.Show(ex.Message)
        End Try
        Return rtnValue
    End Function

    ''' <summary>
    ''' Uses the same request pattern as the validator above, but asks for an access token and sends
    ''' no file number. Returns the token string, or an empty string after showing any error.
    ''' </summary>
    Private Function ValidateCredentialsGarbeTix(emailAddress As String, clientId As Integer) As String
        Dim rtnValue = String.Empty
        Try
            Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("Client/CPLJacket/GarbeTix/GetAccessToken?emailAddress=" & Uri.EscapeDataString(emailAddress) & "&ClientID=" & clientId))
            request.Method = "GET"
            ' Timeout is in milliseconds, so this call also gives up after 60 seconds.
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim oSerializer As System.Web.Script.Serialization.JavaScriptSerializer = New System.Web.Script.Serialization.JavaScriptSerializer With {
                .MaxJsonLength = Int32.MaxValue
            }
            Using reader As StreamReader = New StreamReader(request.GetResponse().GetResponseStream())
                rtnValue = reader.ReadToEnd()
                ' Deserializing the JSON string literal yields the bare token text without its
                ' surrounding quotes.
                rtnValue = oSerializer.Deserialize(Of String)(rtnValue)
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return rtnValue
    End Function

End Class
