' Adds to ccData the operations that link a per-file local data folder (dataPath) with a remote
' service, reached through TelteNexClient and CallBrariZaAPI. Most methods first turn a client
' number into a numeric client id, and often a file number into a master id. They then call a REST
' endpoint, sync data into local files, or open a modal form. Most Start* methods follow one
' pattern: read credentials and open a DbRoutines codebase from args(2), record the service usage,
' show MainForm on a section, close the databases, and return the form's ErrorDesc. Errors are
' mostly caught and shown in a message box, so callers see only False or "**ERROR**".
Imports System.Data.OleDb
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Web.Script.Serialization
Imports System.Windows.Forms.ComponentModel.Com2Interop
Imports System.Xml
Imports welteTix.Models.Credentials
Imports welteTix.ReceivablesInvoiceTableAdapters
Imports Newtonsoft.Json
Imports Telerik.WinControls

Partial Public Class ccData

    ''' <summary>
    ''' Copies the service's critical items for this order into the local database for fileNo. The
    ''' return is always "**SUCCESS**" once the calls finish; there is no Catch, so service or
    ''' database errors reach the caller.
    ''' </summary>
    Private Function UpdateCriticalItems(clientId As Integer, ccMasterId As Long, fileNo As String, dataPath As String) As String
        ' Stays Nothing if the service returns nothing, which the check below treats the same as
        ' an empty array.
        Dim critItems As ccLink.CRITITEM() = Nothing

        ' The service client is disposed before any local database work starts, so it is not held
        ' open during the writes.
        Using cc As New ccLink.TelteNexClient()
            critItems = cc.GetCriticalItemsByCCMasterIDwithOrderID(clientId, ccMasterId)
        End Using

        ' With no items the local database is never opened, so the existing rows for fileNo stay
        ' unchanged and the method still reports "**SUCCESS**".
        If critItems IsNot Nothing AndAlso critItems.Count > 0 Then
            Dim dbEngine As New DbRoutines()
            dbEngine.InitializeCodebase(dataPath)
            ' Finally runs CloseDatabasesAll and then FinishCodebase even when UpdateRecord
            ' throws; the exception still goes on to the caller afterwards.
            Try
                Dim critItemsDal As New CritItemsDAL(dataPath, dbEngine)
                critItemsDal.UpdateRecord(critItems.ToList(), fileNo)
            Finally
                dbEngine.CloseDatabasesAll()
                dbEngine.FinishCodebase()
            End Try
        End If

        Return "**SUCCESS**"
    End Function

    ''' <summary>
    ''' Resolves clientNo to its id, then asks the API whether userName is an administrator of that
    ''' client. Any failure, including the id lookup, is shown in a message box and yields False.
    ''' </summary>
    Public Function IsUserClientAdmin(clientNo As String, userName As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim clientId As Integer = 0
            Using cc As New ccLink.TelteNexClient()
                ' The client is closed before the API call, because only the id is needed from it.
                clientId = cc.GetClientIDByClientNo(clientNo)
            End Using

            'Make API Call
            result = CallBrariZaAPI(WebMethods.GETMethod, "user/isUserClientAdministrator?emailAddress=" & Uri.EscapeDataString(userName) & "&ClientID=" & clientId.ToString, "")
        Catch ex As Exception
            MessageBox.Show("isClientAdmin" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Works like IsUserClientAdmin, but the email comes from the link credentials stored for
    ''' dataPath; an error while reading those credentials is caught too and gives False.
    ''' </summary>
    Public Function IsUserClientAdminByDataPath(clientNo As String, dataPath As String) As Boolean
        Dim result As Boolean = False
        Try
            Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
            Dim clientId As Integer = 0

            Using cc As New ccLink.TelteNexClient()
                clientId = cc.GetClientIDByClientNo(clientNo)
            End Using

            'Make API Call
            result = CallBrariZaAPI(WebMethods.GETMethod, "user/isUserClientAdministrator?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId.ToString, "")
        Catch ex As Exception
            MessageBox.Show("isClientAdmin" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' The role query is keyed only by email, not scoped to any client; any exception shows a
    ''' message and returns False.
    ''' </summary>
    Private Function DoesPlayerHaveUwRoles(email As String) As Boolean
        Dim result As Boolean = False
        Try
            'Make API Call
            result = CallBrariZaAPI(WebMethods.GETMethod, "user/doesPlayerHaveUnderwriterRoles?emailAddress=" & Uri.EscapeDataString(email), "")
        Catch ex As Exception
            MessageBox.Show("DoesPlayerHaveUwRoles" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Grants roles through a GET request after resolving the client id; the API call runs while
    ''' the TelteNexClient is still open inside the Using.
    ''' </summary>
    Private Function GivePlayerUwRoles(clientNo As String, email As String) As Boolean
        Dim result As Boolean = False
        Try
            Using cc As New ccLink.TelteNexClient()
                ' EscapeDataString keeps reserved characters in the email from breaking the query
                ' string, for example "a+b" is sent as "a%2Bb".
                Dim clientid As Integer = cc.GetClientIDByClientNo(clientNo)
                'Make API Call
                result = CallBrariZaAPI(WebMethods.GETMethod, "user/giveUnderwriterRoles?&clientid=" & clientid & "&emailAddress=" & Uri.EscapeDataString(email), "")
            End Using
        Catch ex As Exception
            MessageBox.Show("GivePlayerUwRoles" & vbNewLine & ex.Message)
        End Try

        Return result
    End Function


    ''' <summary>
    ''' Email must not be Nothing, because the length check runs before the Try; an empty email
    ''' returns False without any API call.
    ''' </summary>
    Private Function IsPlayerSponsored(email As String) As Boolean
        Dim result As Boolean = False
        If (email.Length = 0) Then
            Return result
        End If

        Try
            'Make API Call
            result = CallBrariZaAPI(WebMethods.GETMethod, "user/isPlayerAlreadySponsored?emailAddress=" & Uri.EscapeDataString(email), "")
        Catch ex As Exception
            MessageBox.Show("isPlayerSponsored" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Same empty-email short cut as IsPlayerSponsored, but the API also checks that the player is
    ''' linked to the client resolved from clientNo.
    ''' </summary>
    Private Function IsPlayerSponsoredAndLinked(clientNo As String, email As String) As Boolean
        Dim result As Boolean = False

        If (email.Length = 0) Then
            Return result
        End If

        Try
            Using cc As New ccLink.TelteNexClient()
                Dim clientid As Integer = cc.GetClientIDByClientNo(clientNo)
                'Make API Call
                result = CallBrariZaAPI(WebMethods.GETMethod, "user/isPlayerAlreadySponsoredAndLinkedToClient?emailAddress=" & Uri.EscapeDataString(email) & "&clientid=" & clientid, "")
            End Using

        Catch ex As Exception
            MessageBox.Show("isPlayerSponsoredAndLinked" & vbNewLine & ex.Message)
        End Try
        Return result
    End Function


    Public Function GetUploadDocumentsList(clientNo As String, fileNo As String, dataPath As String) As String
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0
        Dim docsList As ccLink.tblDocument() = Nothing
        Dim docName As String = String.Empty
        Dim docs As New List(Of String)

        Try

            Using cc As New ccLink.TelteNexClient()
                clientId = cc.GetClientIDByClientNo(clientNo)
                ccMasterId = cc.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo)
                docsList = cc.GetDocumentsByCCMasterID(ccMasterId, clientId, String.Empty)
            End Using

            ' A Nothing list skips both writing and deleting, so any earlier Docs.dat is left in
            ' place.
            If docsList IsNot Nothing Then
                If docsList.Count > 0 Then
                    ' dataPath is joined by plain concatenation, so it must already end with a
                    ' backslash; ValidFileName makes the file number usable as a folder name.
                    Dim fullPath As String = dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo)
                    If Not Directory.Exists(fullPath) Then
                        Directory.CreateDirectory(fullPath)
                    End If
                    ' This check gates the listing; it is reached after an attempted creation, so
                    ' it fails only if the folder still does not exist.
                    If Directory.Exists(fullPath) Then
                        For Each doc In docsList
                            ' Trim on a Nothing name would throw, and the empty Catch would then
                            ' turn the whole listing into "**ERROR**".
                            If doc.DocumentName.Trim() = String.Empty Then
                                '++++++++ DO NO ADDD
                                Continue For
                                '++++++++ DO NO ADDD
                            End If

                            ' Adds the stored extension only when the name has none, for example
                            ' "Deed" with "pdf" becomes "Deed.pdf" while "Deed.pdf" is kept as is.
                            If Path.GetExtension(doc.DocumentName) = String.Empty Then
                                docName = doc.DocumentName & "." & doc.DocumentExtn
                            Else
                                docName = doc.DocumentName
                            End If

                            Dim docSize As Long = 0

                            If doc.FileSize.HasValue Then
                                docSize = doc.FileSize.Value
                            End If

                            ' A missing or zero size is read from blob storage and written back
                            ' through UpdateDocumentSizeByDocumentID, so later listings can use
                            ' the stored size. If the blob size also comes back 0, the lookup
                            ' repeats on every later listing.
                            If docSize = 0 Then
                                docSize = GetAzureBlobSize(clientId, ccMasterId, docName)
                                'Store the doc size to sql server
                                Using cc As New ccLink.TelteNexClient()
                                    ' A new service client is opened for each document that needs
                                    ' its size stored.
                                    cc.UpdateDocumentSizeByDocumentID(docSize, doc.DocumentID, clientId)
                                End Using
                            End If

                            Dim modifiedDate As String = String.Empty

                            If doc.ModifiedDateTime.HasValue Then
                                ' "/" in a custom format is the culture's date separator and hh is
                                ' a 12-hour clock with tt giving AM or PM, so 3 PM shows as "03
                                ' ... PM".
                                modifiedDate = doc.ModifiedDateTime.Value.ToString("MM/dd/yyyy hh:mm tt")
                            End If


                            ' Five quoted, comma-separated fields: name, document id, created
                            ' time, size and modified time. For example Deed.pdf with id 42, size
                            ' 1024 and no modified time ends with "42",<created>,"1024","".
                            docs.Add("""" & docName & """,""" & doc.DocumentID & """,""" & doc.CreatedDateTime.ToString("MM/dd/yyyy hh:mm tt") & """,""" & docSize.ToString & """,""" & modifiedDate & """")
                        Next

                        'write output stringlist to file
                        Using sw As StreamWriter = New StreamWriter(Path.Combine(fullPath, "Docs.dat"))
                            ' The StreamWriter replaces any earlier Docs.dat, so the file holds
                            ' only this run's list; if every name was blank it is written empty
                            ' and "**SUCCESS**" is still returned.
                            For Each item In docs
                                sw.WriteLine(item)
                            Next
                        End Using

                        Return "**SUCCESS**"
                    End If
                Else
                    ' An empty list removes a stale Docs.dat so that no old entries remain, but
                    ' the method still ends with "**ERROR**".
                    If File.Exists(dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo) & "\Docs.dat") Then
                        File.Delete(dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(fileNo) & "\Docs.dat")
                    End If
                End If
            End If
        Catch ex As Exception

        End Try

        ' Also reached when the list is Nothing or the folder is missing; the empty Catch above
        ' means failures leave no message.
        Return "**ERROR**"
    End Function

    ''' <summary>
    ''' Runs on the background worker. One DbRoutines engine is shared by SaveCCMaster and
    ''' CheckAndUpdatePolicyNumbers, with the document upload between them. There is no Try, so an
    ''' exception skips the cleanup below and goes to the worker's completion event.
    ''' </summary>
    Private Sub _UpdateThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _UpdateThread.DoWork
        Dim dbEngine As New DbRoutines
        ' e.Argument is used late-bound, so datapath and the members read by the three calls are
        ' resolved only at run time.
        dbEngine.InitializeCodebase(e.Argument.datapath)
        SaveCCMaster(e.Argument, dbEngine)
        UploadArchivedDocumentsAsync(e.Argument)
        CheckAndUpdatePolicyNumbers(e.Argument, dbEngine)
        ' This ends with ResetCodebase rather than the FinishCodebase used by the Start* methods.
        dbEngine.CloseDatabasesAll()
        dbEngine.ResetCodebase()
    End Sub

    ''' <summary>
    ''' Appends a "User" entry to the Sync element under Activity in
    ''' dataPath\LOGS\&lt;fileNo&gt;.xml, creating the file with an empty Activity root when it is
    ''' missing.
    ''' </summary>
    Private Sub UpdateLog(action As String, result As String, threadParams As ThreadParameters)
        Dim path As String = threadParams.dataPath & "LOGS\" & threadParams.fileNo.Trim() & ".xml"
        Dim xdoc As XDocument = Nothing
        Dim activityNode As XElement = Nothing

        ' Any failure, such as a missing LOGS folder, a locked file or malformed XML, skips the
        ' failing statement and goes on, so logging never throws to the caller but may write
        ' nothing.
        On Error Resume Next
        If Not File.Exists(path) Then
            Dim xdeclaration As New XDeclaration("1.0", "utf-8", "yes")
            activityNode = New XElement("Activity", "")
            xdoc = New XDocument(xdeclaration, activityNode)
            ' The new file is saved at once and then saved again at the end with the first entry.
            xdoc.Save(path)
        Else
            xdoc = XDocument.Load(path)
            activityNode = xdoc.Descendants(XName.Get("Activity", "")).Select(Function(sync) sync).FirstOrDefault()
        End If

        ' The first Sync element in the document is reused, so all entries build up under one Sync
        ' node.
        Dim syncNode As XElement = xdoc.Descendants("Sync").Select(Function(sync) sync).FirstOrDefault()

        If syncNode Is Nothing Then
            syncNode = New XElement("Sync", "")
            activityNode.Add(syncNode)
        End If

        Dim oneAct As String = String.Empty
        oneAct = oneAct & threadParams.friendlyName & " - "
        ' Now() is turned into text in the current culture's default date and time format, giving
        ' "<friendlyName> - <time>, <result>".
        oneAct = oneAct & Now() & ", " & result

        Dim userNode As New XElement("User", oneAct)

        syncNode.Add(userNode)
        xdoc.Save(path)
    End Sub

    ''' <summary>
    ''' args(2) is the data path for both credentials and database. The result stays "**ERROR**"
    ''' unless the dialog returns, and the engine is closed after the Try whether or not the form
    ''' threw.
    ''' </summary>
    Private Function StartRemittance(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))


            Using cc As New ccLink.TelteNexClient()
                ' Usage is recorded before the form opens, so it is logged even if the user closes
                ' the form at once.
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Remittance", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "Remittance"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same flow as StartRemittance; note that the usage label "Lien Search" differs from the
    ''' section name "Lien".
    ''' </summary>
    Private Function StartLienSearch(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))


            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Lien Search", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "Lien"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same flow as StartRemittance, with "PaymentTracking" as both usage label and section.
    ''' </summary>
    Private Function StartPaymentTracking(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing

        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "PaymentTracking", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "PaymentTracking"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same flow as StartRemittance, with "TitleCurative" as both usage label and section.
    ''' </summary>
    Private Function StartTitleCurative(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "TitleCurative", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "TitleCurative"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same flow as StartRemittance, with "DocumentDeed" as both usage label and section.
    ''' </summary>
    Private Function StartDocumentDeed(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing

        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "DocumentDeed", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "DocumentDeed"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Opens no local database. A flip cash file is refused with a message but returns
    ''' "**SUCCESS**" with no usage recorded; otherwise the result becomes "**SUCCESS**" once the
    ''' dialog closes.
    ''' </summary>
    Private Function StartInformant(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))

        Try

            If IsFlipCashDeal(args) Then
                ' args(1) holds the file number shown in the message.
                MessageBox.Show("File Number " & args(1) & " is a Flip Cash File so Informant is not available.")
                Return "**SUCCESS**"
            End If

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Informant", creds.userName)
            End Using

            Using fr As New Informant()
                fr.args = args
                fr.creds = creds
                fr.clientId = clientId
                fr.ccMasterId = ccMasterId
                fr.ShowDialog()
                result = "**SUCCESS**"
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        Return result
    End Function


    ''' <summary>
    ''' Resolves the ids and opens RadForm1 with the document id and archive path. If either lookup
    ''' gives 0 it returns silently, and the master id lookup runs even when the client id is 0.
    ''' </summary>
    Public Sub DownloadDocumentFromCloud(clientNo As String, fileNo As String, docId As String, archivePath As String, dataPath As String)
        Try
            Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0

            Using cc As New ccLink.TelteNexClient()
                clientId = cc.GetClientIDByClientNo(clientNo)
                ccMasterId = cc.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo)
            End Using

            If clientId = 0 OrElse ccMasterId = 0 Then
                Return
            End If

            Using fr As New RadForm1()
                fr.creds = creds
                fr.docId = docId
                fr.archivePath = archivePath
                fr.ccMasterId = ccMasterId
                fr.clientId = clientId
                fr.ShowDialog()
            End Using

        Catch ex As Exception
            ' The message adds the full inner exception text, stack trace included, when there is
            ' one.
            MessageBox.Show(ex.Message & vbNewLine & If(ex.InnerException IsNot Nothing, ex.InnerException.ToString(), String.Empty), "DownloadDocumentFromCloud")
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same id resolution and zero guard as DownloadDocumentFromCloud, then passes docName
    ''' to RadForm1 as the full name of the file to upload.
    ''' </summary>
    Public Sub UploadDocumentToCloud(clientNo As String, fileNo As String, docName As String, dataPath As String)
        Try
            Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
            Dim args As String() = {clientNo, dataPath, Nothing}
            args(2) = fileNo
            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0

            Using cc As New ccLink.TelteNexClient()
                clientId = cc.GetClientIDByClientNo(clientNo)
                ccMasterId = cc.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo)
            End Using

            If clientId = 0 OrElse ccMasterId = 0 Then
                Return
            End If

            Using fr As New RadForm1()
                fr.creds = creds
                fr.uploadDocumentFullName = docName
                fr.ccMasterId = ccMasterId
                fr.clientId = clientId
                fr.ShowDialog()
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as StartRemittance; the usage label "Title Search" differs from the section name
    ''' "Title".
    ''' </summary>
    Private Function StartTitleSearch(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing

        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Title Search", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "Title"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function


    ''' <summary>
    ''' Same flow as StartRemittance, with "eRecording" as both usage label and section.
    ''' </summary>
    Private Function StartERecording(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing

        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "eRecording", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "eRecording"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Same flow as StartRemittance, with "Survey" as both usage label and section.
    ''' </summary>
    Private Function StartSurvey(args As String(), clientId As Integer, ccMasterId As Long) As String
        Dim result As String = "**ERROR**"
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        Dim dbEngine As DbRoutines = Nothing

        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(args(2))

            Using cc As New ccLink.TelteNexClient()
                cc.InsertIntoServiceGatewayUsedBy(ccMasterId, clientId, "Survey", creds.userName)
            End Using

            Using fr As New MainForm()
                fr.Args = args
                fr.SelectedSection = "Survey"
                fr.DbEngine = dbEngine
                fr.ClientId = clientId
                fr.Creds = creds
                fr.CcMasterId = ccMasterId
                fr.ShowDialog()
                result = fr.ErrorDesc
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If

        Return result
    End Function

    ''' <summary>
    ''' Needs args to have at least 14 elements: args(0) is the client number, args(1) the file
    ''' number (trimmed), args(2) the data path, and args 6, 7 and 10 to 13 go to the save by
    ''' position. There is no Try, so service errors reach the caller.
    ''' </summary>
    Private Function SimplifileSuccess(args As String()) As String
        Dim result As Boolean = False
        Dim creds As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))

        Using cc As New ccLink.TelteNexClient()
            Dim clientId As Integer = cc.GetClientIDByClientNo(args(0))
            Dim ccMasterId As Long = cc.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim())


            ' The order is saved with status "In Process" and source "Simplifile" under the
            ' current user's name.
            result = cc.SaveRecordingOrderForACCMasterID(args(1).Trim(), clientId, ccMasterId, args(10), "In Process", creds.userName, args(6), "Simplifile", args(7), String.Empty, String.Empty, args(11), args(12), args(13))
        End Using


        ' The Boolean is converted to the String "True" or "False" on return.
        Return result
    End Function

    ''' <summary>
    ''' The returned value is whatever CallBrariZaAPI gives for the delete request, keyed by
    ''' document id and client id.
    ''' </summary>
    Public Function DeleteDocument(clientNo As String, docId As Integer) As String
        Dim clientId As Integer = 0
        Dim doc As ccLink.tblDocument = Nothing
        ' The client number is resolved first because the delete endpoint is keyed by the numeric
        ' client id.
        Using cc As New ccLink.TelteNexClient()
            clientId = cc.GetClientIDByClientNo(clientNo)
            doc = cc.GetDocumentByDocID(docId, clientId)
        End Using
        Return CallBrariZaAPI(WebMethods.GETMethod, "client/deleteDocument?documentID=" & docId.ToString & "&ClientID=" & clientId.ToString, "")
    End Function

End Class
