' Acts as a COM-visible entry point that an external program calls with a method number and an
' argument array, and routes each call to the matching feature. StartProgram first resolves the
' client number to a client id, then for most methods finds or creates the file's master record
' through the service client before dispatching. Where a master record already exists, it saves
' the record to the local databases, uploads archived documents, or starts a background sync. The
' constructor sets process-wide TLS settings and certificate validation before any web call is
' made. Results come back as status strings rather than exceptions.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates
Imports Telerik.WinControls.UI
Imports Microsoft.WindowsAzure.Storage
Imports welteTix.FtpRoutines
Imports Microsoft.WindowsAzure.Storage.Blob
Imports DTI.ImageMan.Codecs
Imports System.Configuration
Imports dalreZa
Imports Newtonsoft.Json
Imports ClassesCredentials = welteTix.Classes.Credentials

<ComClass(ccData.ClassId, ccData.InterfaceId, ccData.EventsId)>
Partial Public Class ccData

#Region " COM GUIDs "
    ' These  GUIDs provide the COM identity for this class 
    ' and its COM interfaces. If you change them, existing 
    ' clients will no longer be able to access the class.
    Public Const ClassId As String = "71b6e13f-8a31-4c73-ae0d-cffb0043c4c1"
    Public Const InterfaceId As String = "fb00df1d-a57c-47cc-8bf6-fbed6f008999"
    Public Const EventsId As String = "e4752e94-cedf-4fd7-b77c-cf5bba8f3761"
#End Region
    ''' <summary>
    ''' Background worker for the master-record sync. It is replaced with a new instance on each
    ''' sync, and WithEvents binds its event handlers to whichever instance the field holds.
    ''' </summary>
    Private WithEvents _UpdateThread As BackgroundWorker
    ''' <summary>
    ''' Background worker that runs the critical-item update started by method 22.
    ''' </summary>
    Private WithEvents _UpdateCritItemThread As BackgroundWorker
    Private WithEvents _UpdatePolicyNumbers As BackgroundWorker
    Private WithEvents _UpdateCDHUD As BackgroundWorker
    Dim splashForm As SplashScreen = Nothing

    ''' <summary>
    ''' Runs once per instance, but both settings below live on the shared ServicePointManager, so
    ''' they affect every web request in the process.
    ''' </summary>
    Public Sub New()

        Dim spName As String = System.Configuration.ConfigurationManager.AppSettings("SecurityProtocols")
        If Not String.IsNullOrEmpty(spName) Then
            Dim securityProtocols As New Net.SecurityProtocolType
            ' Enum.TryParse accepts a comma-separated list of names, so a value such as "Tls12,
            ' Tls11" combines both flags. A name it cannot parse leaves the existing protocol
            ' setting unchanged.
            If [Enum].TryParse(spName, securityProtocols) Then
                Net.ServicePointManager.SecurityProtocol = securityProtocols
            End If
        End If
        ' Replaces any callback set earlier in the process, so each new instance installs this one
        ' again.
        Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateServerCertificate
    End Sub
    Private Shared Function ValidateServerCertificate(sender As Object, certificate As X509Certificate, chain As X509Chain, sslPolicyErrors As SslPolicyErrors) As Boolean
        ' Accepts a server certificate only when the framework reports no policy errors at all,
        ' whether a name mismatch, a chain failure or a missing certificate.
        Return sslPolicyErrors = SslPolicyErrors.None
    End Function
    Public Sub StartPandoUI(strClient As String, strTitle As String, strUser As String, strPassword As String)
    End Sub
    Public Function GetRequestPath() As String
        Return APIFunctions.MakeRequestPath(String.Empty)
    End Function
    Public Sub ShowThemeSelections()
    End Sub


    ''' <summary>
    ''' Missing settings for the branch read as False instead of raising an error.
    ''' </summary>
    Function GetPrintMarketingRepOnInvoice(BranchPath As String) As Boolean
        Dim settings = dalreZa.CompanyOptions.GetSettings(BranchPath)
        If settings Is Nothing Then Return False
        Return settings.PrintMarketingRepOnInvoice
    End Function

    ''' <summary>
    ''' When no settings exist for the branch, nothing is saved and the call returns without any
    ''' signal.
    ''' </summary>
    Sub SetPrintMarketingRepOnInvoice(BranchPath As String, enabled As Boolean)
        Dim settings = dalreZa.CompanyOptions.GetSettings(BranchPath)
        If Not settings Is Nothing Then
            settings.PrintMarketingRepOnInvoice = enabled
            dalreZa.CompanyOptions.SaveSettings(settings, BranchPath)
        End If
    End Sub

    ''' <summary>
    ''' Returns "**SUCCESS**", an error string, a feature's own result, or String.Empty when a
    ''' branch creates a new master record and sets no result. Callers should not assume a non-error
    ''' value is always "**SUCCESS**".
    ''' </summary>
    Public Function StartProgram(methodToRun As Integer, ByRef args() As String) As String
        'First method to be called from external program

        ' Return values
        '**SUCCESS** - Command was executed
        'ERROR - something went wrong on ccData's end

        ' ** New parameter list **

        ' [0] Client i.d.
        ' [1] File number

        ' 0 = Autosave incoming folders to cc Master
        '     [2] Path to file cabinet

        ' 1 = Call Lien Search
        ' 3 = Call Title Search
        ' 4 = Call eRecording
        ' 10 = Call Client Survey
        ' 14 = Send information to Informant
        ' [2] Path to file cabinet
        ' 31 = Payment Tracking
        ' ** 32 = Title Curatives **
        ' ** 33 = Document Deed and Recording**
        ' ** 34 = Smart money
        ' ** 35 = NextDeal
        ' ** 36 = WireSafe
        ' ** 37 = NextDeal PreDocs Return **
        ' ** 40 = Patriot Search **
        ' ** 42 = Shipping Labels **

        '18 = SimpliFile Successful call

        ' 19 = Update Critical Items in Status Tab of File Folder

        ' 20 = Exit call script
        ' [2] Path to file cabinet

        'Initialize service
        Dim result As String = String.Empty
        ' A client number the service does not recognise gives 0. This lookup sits outside the Try
        ' block, so a service failure here reaches the caller as an exception instead of
        ' "**ERROR**".
        Dim CLientId As Integer = 0
        Using cl As New welteTix.ccLink.TelteNexClient()
            CLientId = cl.GetClientIDByClientNo(args(0))
        End Using

        If CLientId = 0 Then
            result = "Invalid Client Number"
            Return result
        End If

        ' This call is also outside the Try block, so an exception while building the parameters
        ' is not turned into "**ERROR**".
        Dim parameters As ThreadParameters
        parameters = SetThreadParameters(args, CLientId)
        Try
            Dim ccMasterId As Long = 0
            ' Pre-pass for the feature launchers only. Method numbers not listed here, such as 38,
            ' reach the second Select with ccMasterId still 0.
            Select Case methodToRun
                Case 1, 3, 4, 10,
                     28, 31, 32, 33,
                     34, 35, 36, 37, 40, 42
                    'Find ccMaster
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ' Trims the file number before the lookup, so " 123 " and "123" find the
                        ' same master record.
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    ' A brand-new file is only created here. The cloud sync starts only for files
                    ' that already existed.
                    If ccMasterId = 0 Then
                        'New File
                        ccMasterId = SaveCCMasterNew(args, CLientId)
                    Else
                        'Save to cloud 
                        If (DataSync.SyncinProgress = False) Then
                            DataSync.SyncinProgress = True
                            Dim creds = ClassesCredentials.GetLinkCredentials(args(2))
                            parameters.emailAddress = creds.userName
                            parameters.ccMasterId = ccMasterId
                            _UpdateThread = New BackgroundWorker
                            _UpdateThread.RunWorkerAsync(parameters)
                        End If

                    End If
            End Select

            ' Second dispatch. Launcher methods reuse the ccMasterId found or created above, while
            ' the remaining methods do their own lookup.
            Select Case methodToRun
                Case 1 : result = StartLienSearch(args, CLientId, ccMasterId)
                Case 3 : result = StartTitleSearch(args, CLientId, ccMasterId)
                Case 4 : result = StartERecording(args, CLientId, ccMasterId)
                Case 10 : result = StartSurvey(args, CLientId, ccMasterId)
                Case 28 : result = StartNotaryLoop(args, CLientId, ccMasterId)
                Case 31 : result = StartPaymentTracking(args, CLientId, ccMasterId)
                Case 32 : result = StartTitleCurative(args, CLientId, ccMasterId)
                Case 33 : result = StartDocumentDeed(args, CLientId, ccMasterId)
                Case 34 : result = StartSafeEscrow(args, CLientId, ccMasterId, parameters.dataPath)
                Case 35 : result = StartNextDeal(args, CLientId, ccMasterId, "NextDeal")
                Case 36 : result = StartNextDeal(args, CLientId, ccMasterId, "Wiresafe")
                Case 37 : result = StartNextDeal(args, CLientId, ccMasterId, "PreDocs")
                Case 40 : result = StartPatriotSearch(args, CLientId, ccMasterId)
                Case 42 : result = StartShippingLabels(args, CLientId, ccMasterId)
                Case 0
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMasterId = 0 Then
                        'Save Master Data
                        ccMasterId = SaveCCMasterNew(args, CLientId)
                    Else
                        parameters.ccMasterId = ccMasterId
                        ' Needs at least six arguments. A shorter array throws
                        ' IndexOutOfRangeException, which the Catch turns into "**ERROR**".
                        If args(5) = "True" Then
                            result = "**SUCCESS**"

                            If (DataSync.SyncinProgress = False) Then
                                DataSync.SyncinProgress = True
                                Dim creds = ClassesCredentials.GetLinkCredentials(args(2))
                                parameters.emailAddress = creds.userName
                                _UpdateThread = New BackgroundWorker
                                _UpdateThread.RunWorkerAsync(parameters)
                            End If
                        Else
                            ' Local-database path: InitializeCodebase must come before
                            ' SaveCCMaster, and the Finally closes the databases even if the save
                            ' throws.
                            Dim db As New DbRoutines
                            db.InitializeCodebase(parameters.dataPath)
                            Try
                                result = SaveCCMaster(parameters, db)
                            Finally
                                db.CloseDatabasesAll()
                                db.FinishCodebase()
                            End Try
                            ' Runs only after a successful save, because an exception in
                            ' SaveCCMaster skips this line.
                            UploadArchivedDocuments(parameters)
                        End If
                    End If
                Case 14
                    'New File
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMasterId = 0 Then
                        ccMasterId = SaveCCMasterNew(args, CLientId)
                    Else
                        Dim db As New DbRoutines
                        db.InitializeCodebase(parameters.dataPath)
                        Try
                            parameters.ccMasterId = ccMasterId
                            result = SaveCCMaster(parameters, db)
                            ' Unlike method 0, the upload runs while the databases are still open,
                            ' before the Finally closes them.
                            UploadArchivedDocuments(parameters)
                        Finally
                            db.CloseDatabasesAll()
                            db.FinishCodebase()
                        End Try
                    End If
                    ' Overwrites any result from SaveCCMaster, so the caller sees only the outcome
                    ' of StartInformant.
                    result = StartInformant(args, CLientId, ccMasterId)
                Case 18
                    result = SimplifileSuccess(args)
                Case 19
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    ' For an unknown file no update runs and the result stays String.Empty.
                    If ccMasterId <> 0 Then
                        result = UpdateCriticalItems(CLientId, ccMasterId, args(1).Trim(), args(2))
                    End If
                Case 20
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMasterId = 0 Then 'create new file 
                        ccMasterId = SaveCCMasterNew(args, CLientId)
                    Else
                        Dim db As New DbRoutines
                        db.InitializeCodebase(parameters.dataPath)
                        Try
                            parameters.ccMasterId = ccMasterId
                            result = SaveCCMaster(parameters, db)
                        Finally
                            db.CloseDatabasesAll()
                            db.FinishCodebase()
                        End Try
                        ' Reads the credentials from parameters.dataPath, while the other methods
                        ' pass args(2).
                        Dim creds = ClassesCredentials.GetLinkCredentials(parameters.dataPath)
                        parameters.emailAddress = creds.userName
                        ' Starts the upload without waiting for it, so the gateway launch below
                        ' does not wait for it either.
                        UploadArchivedDocumentsAsync(parameters)
                    End If

                    ' Runs whether the file was new or existing.
                    LaunchServicesGateway(args(0), args(1).Trim(), args(2))

                Case 22
                    ' "**SUCCESS**" is set before any work. The update below runs on a background
                    ' worker, so the returned value does not show whether it succeeded.
                    result = "**SUCCESS**"
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMasterId = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMasterId = 0 Then 'create new file 
                        ccMasterId = SaveCCMasterNew(args, CLientId)
                    End If
                    parameters.ccMasterId = ccMasterId
                    _UpdateCritItemThread = New BackgroundWorker
                    _UpdateCritItemThread.RunWorkerAsync(parameters)
                Case 23
                    Dim ccMaster_id As Long
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMaster_id = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMaster_id = 0 Then 'create new file 
                        ccMaster_id = SaveCCMasterNew(args, CLientId)
                    End If
                    Dim creds = ClassesCredentials.GetLinkCredentials(args(2))
                    parameters.emailAddress = creds.userName
                    parameters.ccMasterId = ccMaster_id
                    ' Keeps downloaded files after the upload, unlike the default parameters built
                    ' by SetThreadParameters.
                    parameters.deleteDownloads = False
                    'UpLoadAfterExit 2
                    UploadArchivedDocumentsAsync(parameters)

                Case 29
                    result = Save1099File(args)
                Case 30
                    Dim ccMaster_id As Long
                    Using cl As New welteTix.ccLink.TelteNexClient()
                        ccMaster_id = cl.GetCCMasterIdByClientIdAndFileNo(CLientId, args(1).Trim())
                    End Using
                    If ccMaster_id = 0 Then 'create new file 
                        ccMaster_id = SaveCCMasterNew(args, CLientId)
                    End If
                    ' Called after the master record is found or created, with no arguments, and
                    ' its result is not returned to the caller.
                    GenerateRealtyData()
                Case 38
                    ' ccMasterId is 0 here because the first Select does not include 38.
                    result = StartRemittance(args, CLientId, ccMasterId)
                Case 39
                    result = StartWorkFlowAdmin(args, CLientId)
                Case 41
                    ' "**SUCCESS**" is set before the dialog opens, and the Using block disposes
                    ' the form once the modal dialog closes.
                    result = "**SUCCESS**"
                    Dim creds = ClassesCredentials.GetLinkCredentials(args(2))
                    Using f As New FidelityePay
                        f.clientId = CLientId
                        f.creds = creds
                        f.ShowDialog()
                    End Using

                Case Else
                    ' For example, methodToRun = 2 matches no case, shows the message, and returns
                    ' "**ERROR**".
                    result = "**ERROR**"
                    MessageBox.Show("Option " & methodToRun.ToString & " is not used.")
            End Select
        Catch ex As Exception
            ' Any exception is shown and swallowed. The caller then gets "**ERROR**".
            result = "**ERROR**"
            MsgBox(ex.Message.ToString)
        End Try

        Return result
    End Function

End Class
