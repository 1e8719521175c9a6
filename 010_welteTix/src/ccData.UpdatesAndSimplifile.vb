' Pulls pending changes for a client from a remote service and applies them to the local file
' database, and opens modal dialogs for buyer/seller lookup, order lists and e-recording partners.
' The background routines take a ThreadParameters and a DbRoutines, fetch rows the service flags
' as ready, skip files whose local record is locked, write each change through a DAL, and then
' clear the remote flag so the row is not offered again. The dialog entry points turn the client
' number into a client id, set up a DbRoutines on the data path where the form needs one, show the
' form modally and release the engine afterwards. For e-recording, stored partner XML responses
' are decoded into recorded PDFs that are written under ARCHIVE DOCUMENTS or uploaded, and a
' response is marked handled only after the user confirms its recording details.
Imports System.Runtime.InteropServices

Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports CefSharp
Imports CefSharp.WinForms
Imports TXTextControl
Imports TXTextControl.ReportingServer
Imports Newtonsoft.Json
Imports System.Security.Policy
Imports System.Runtime.InteropServices.WindowsRuntime
Imports EASendMail
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports System.Net
Imports Spire.Pdf.Exporting.XPS.Schema
Imports welteTix.Classes

Partial Public Class ccData


    ''' <summary>
    ''' Reads the client's changed order-made-date rows as JSON over HTTP GET, maps each to a local
    ''' file number and writes the new date, then calls a second endpoint to deactivate that row.
    ''' Rows for locked files are left active, so a later run picks them up again. There is no Try
    ''' here, so a failed request or parse throws to the caller; otherwise the result is always
    ''' "**SUCCESS**".
    ''' </summary>
    Private Function CheckAndChangeOrderMadeDate(threadParams As ThreadParameters, dbEngine As DbRoutines) As String
        Dim clientId As Integer = threadParams.clientId
        Dim httpRequest As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath($"client/GetChangedOrderMadeDateFilesForAClient?clientID={clientId.ToString}"))
        httpRequest.Method = "GET"
        httpRequest.Timeout = 60000
        httpRequest.ContentType = "application/json"
        Dim responseContent As String
        ' MaxJsonLength is raised to Integer.MaxValue so that a long list of rows does not exceed
        ' the serializer's default size limit.
        Dim jSerial = New JavaScriptSerializer() With {
                .MaxJsonLength = Integer.MaxValue
            }

        Dim allChangedOrderMadetDateFiles As New List(Of tblChangeOrderMadeDateForAFile)
        ' GetResponse blocks for up to the 60000 ms Timeout; disposing the reader also closes the
        ' response stream.
        Using stream As New IO.StreamReader(httpRequest.GetResponse().GetResponseStream())
            responseContent = stream.ReadToEnd()
            allChangedOrderMadetDateFiles = jSerial.Deserialize(Of List(Of tblChangeOrderMadeDateForAFile))(responseContent)
        End Using
        ' now, look at all OrderMaderDate files and then update the database
        If allChangedOrderMadetDateFiles Is Nothing OrElse allChangedOrderMadetDateFiles.Count = 0 Then Return "**SUCCESS**"
        ' Each row opens its own web service client, which is disposed at the end of that row.
        For Each changedOrderMadeDate In allChangedOrderMadetDateFiles
            Dim fileNo As String = String.Empty
            Using ccWebService As New ccLink.TelteNexClient()
                fileNo = ccWebService.GetFileNoByCCMasterIDAndClientID(changedOrderMadeDate.CCMasterID, changedOrderMadeDate.ClientID)
                Dim ccMasterDal As New CcMasterDAL(threadParams.dataPath, dbEngine)
                ' check to see if the file no is checked out
                If Not ccMasterDal.IsRecordLocked(fileNo) Then
                    ' The local write comes before the deactivation call, so a row is only
                    ' deactivated after its date has been stored; if the deactivation request
                    ' throws, the row stays active and the same write is repeated on the next run.
                    ccMasterDal.UpdateOrderMadeDate(fileNo, changedOrderMadeDate.OrderMadeDate)

                    Dim httpRequest2 As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath($"client/SetChangedOrderMadeDateFilesForAClientToInactive?clientID={clientId.ToString}&ccmasterid={changedOrderMadeDate.CCMasterID.ToString}"))
                    httpRequest2.Method = "GET"
                    httpRequest2.Timeout = 60000
                    httpRequest2.ContentType = "application/json"
                    Dim responseContent2 As String
                    Dim jSerial2 = New JavaScriptSerializer()
                    jSerial2.MaxJsonLength = Integer.MaxValue
                    Using stream As New IO.StreamReader(httpRequest2.GetResponse().GetResponseStream())
                        responseContent2 = stream.ReadToEnd()
                        jSerial2.Deserialize(Of Boolean)(responseContent2)
                    End Using
                End If
            End Using
        Next
        Return "**SUCCESS**"
    End Function


    ''' <summary>
    ''' For each policy number the service marks as ready, finds the local file, writes the number
    ''' and effective date to the lender or owner policy table, and clears the remote ready flag.
    ''' All rows share one service client; any exception stops the remaining rows, keeps the flags
    ''' already cleared and still returns "**SUCCESS**".
    ''' </summary>
    Private Function CheckAndUpdatePolicyNumbers(threadParams As ThreadParameters, dbEngine As DbRoutines) As String

        Using ccWebService As New ccLink.TelteNexClient()
            Try
                '  // next get the file numbers that need the policy number updated
                Dim clientId = threadParams.clientId
                Dim polNumbersToUpdate As ccLink.tblPolicyNumberReadyForUpdate() = ccWebService.GetPolicyNumberReadyForUpdates(clientId)
                For Each polNumberToUpdate In polNumbersToUpdate
                    Dim fileNo As String = String.Empty
                    Dim lastName = String.Empty
                    ' fileNo and lastName start empty and are filled in by this call; when no file
                    ' number comes back, the row is skipped and its remote flag is left set.
                    ccWebService.GetFileNobyCCMasterID(polNumberToUpdate.CCMasterID, polNumberToUpdate.ClientID, fileNo, lastName)
                    If fileNo Is Nothing OrElse fileNo = String.Empty Then Continue For ' skip since, somehow there is no file number
                    '  // see if this is a current file
                    Dim ccMasterDal As New CcMasterDAL(threadParams.dataPath, dbEngine)
                    ' check to see if the file no is checked out
                    If Not ccMasterDal.IsRecordLocked(fileNo) Then
                        '  // now update policy number
                        Select Case polNumberToUpdate.PolicyType
                            ' PolicyType is matched case-sensitively; a value other than "lender"
                            ' or "owner" writes nothing locally but still reaches the flag update
                            ' below.
                            Case "lender"
                                Dim tiLendersDal As New TiLendersDAL(threadParams.dataPath, dbEngine)
                                tiLendersDal.UpdatePolicyInformation(fileNo, polNumberToUpdate.PolicyNumber, polNumberToUpdate.EffectiveDate)
                            Case "owner"
                                Dim tiOwnersDal As New TiOwnersDAL(threadParams.dataPath, dbEngine)
                                tiOwnersDal.UpdatePolicyInformation(fileNo, polNumberToUpdate.PolicyNumber, polNumberToUpdate.EffectiveDate)
                        End Select
                        ' Runs only for unlocked files; the row id and policy type identify which
                        ' ready row to update, and False is the new ready state.
                        ccWebService.UpdatePolicyNumberReadyForUpdates(polNumberToUpdate.ClientID, polNumberToUpdate.CCMasterID, False, polNumberToUpdate.PolicyType, polNumberToUpdate.id)
                    End If
                Next
            Catch ex As Exception

            End Try
        End Using
        Return "**SUCCESS**"
    End Function
    ''' <summary>
    ''' args(0) holds the client number. The count is returned as text, and a failed lookup or
    ''' service call leaves it at "0".
    ''' </summary>
    Private Function GetOrderExpressCount(args As Object()) As String
        Dim orderCount = "0"
        Try
            Using ccWebService As New ccLink.TelteNexClient()
                Dim clientId = ccWebService.GetClientIDByClientNo(CStr(args(0)))
                orderCount = ccWebService.GetOrderMakerOrdersCountByClient(clientId).ToString()
            End Using
        Catch ex As Exception

        End Try
        Return orderCount
    End Function

    ''' <summary>
    ''' Shows the buyer/seller dialog for a file and returns the file number the user picked to
    ''' open, or an empty string when none was picked or anything failed. The theme reset and engine
    ''' cleanup sit after the Try, so they run even when the form or the service throws.
    ''' </summary>
    Public Function GetBuyerSeller(clientNo As String, dataPath As String, fileNo As String, allowUserGroups As Boolean, myUserGroup As String) As String
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
        Dim fileNoToOpen As String = String.Empty
        ' args(15) declares 16 slots (0 to 15). Only slots 0, 1, 2, 14 and 15 are filled (client
        ' number, file number, data path, the user-group flag and the user group); the form reads
        ' them by position, and the others stay Nothing.
        Dim args(15) As String
        args(0) = clientNo
        args(2) = dataPath
        args(1) = fileNo
        ' CStr on a Boolean gives "True" or "False", which is the form the dialog receives in slot
        ' 14.
        args(14) = CStr(allowUserGroups)
        args(15) = myUserGroup
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(dataPath)
            Dim clientId As Integer = 0
            Using ccWebService As New ccLink.TelteNexClient()
                clientId = ccWebService.GetClientIDByClientNo(args(0))
            End Using
            ' The "Fluent" theme applies only while this dialog is open; it is set back to
            ' "Default" after the Try block.
            ThemeResolutionService.ApplicationThemeName = "Fluent"
            Using frm As New BuyerSeller
                With frm
                    .args = args
                    .dbEngine = dbEngine
                    .creds = creds
                    .clientId = clientId
                    .dataPath = dataPath
                    ' The admin check runs before ShowDialog, so the form knows the user's rights
                    ' while it is built and shown.
                    .isAdmin = Me.IsUserClientAdmin(args(0), creds.userName)
                    .ShowDialog()
                    If frm.fileToOpen <> String.Empty Then
                        fileNoToOpen = .fileToOpen
                    End If
                End With
            End Using

        Catch ex As Exception

        End Try
        ThemeResolutionService.ApplicationThemeName = "Default"
        ' dbEngine is still Nothing only if the DbRoutines constructor itself threw; otherwise its
        ' databases are closed and the codebase finished whether or not the dialog succeeded.
        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If
        Return fileNoToOpen
    End Function

    ''' <summary>
    ''' Same flow as GetBuyerSeller for the order list dialog, without the theme switch and without
    ''' passing dataPath as its own property; returns the chosen file number or an empty string.
    ''' </summary>
    Public Function GetOrderExpressOrders(clientNo As String, dataPath As String, fileNo As String, allowUserGroups As Boolean, myUserGroup As String) As String
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
        Dim fileNoToOpen As String = String.Empty
        Dim args(15) As String
        args(0) = clientNo
        args(2) = dataPath
        args(1) = fileNo
        args(14) = CStr(allowUserGroups)
        args(15) = myUserGroup
        Dim dbEngine As DbRoutines = Nothing
        Try
            dbEngine = New DbRoutines()
            dbEngine.InitializeCodebase(dataPath)
            Dim clientId As Integer = 0
            Using ccWebService As New ccLink.TelteNexClient()
                clientId = ccWebService.GetClientIDByClientNo(args(0))
            End Using
            Using frm As New OrderExpressOrders
                With frm
                    .args = args
                    .dbEngine = dbEngine
                    .creds = creds
                    .clientId = clientId
                    .isAdmin = Me.IsUserClientAdmin(args(0), creds.userName)
                    .ShowDialog()
                    If frm.fileToOpen <> String.Empty Then
                        fileNoToOpen = .fileToOpen
                    End If
                End With
            End Using

        Catch ex As Exception

        End Try
        If dbEngine IsNot Nothing Then
            dbEngine.CloseDatabasesAll()
            dbEngine.FinishCodebase()
        End If
        Return fileNoToOpen
    End Function


    ''' <summary>
    ''' Handles the critical items the service marks as ready for the single file in threadParams
    ''' (ccMasterId and fileNo). Each item's received date is written locally and remotely before
    ''' its ready flag is cleared, and for lien search partners a fee line may be added to the
    ''' disclosure items. Any exception ends processing of the remaining items without being
    ''' reported.
    ''' </summary>
    Private Sub GetCriticalItemsUpdates(threadParams As ThreadParameters, dbEngine As DbRoutines)
        Try
            Using ccWebService As New ccLink.TelteNexClient()
                '  // next get the file numbers that need the policy number updated
                Dim clientId As Integer = threadParams.clientId
                Dim ccMasterId As Long = threadParams.ccMasterId
                Dim criticalItems As ccLink.tblCritItemsReadyForUpdate() = ccWebService.GetCriticalItemsReadyForUpdateByCCMasterIDAndClientID(ccMasterId, clientId)
                If criticalItems.Count > 0 Then
                    For Each item As ccLink.tblCritItemsReadyForUpdate In criticalItems
                        ' UpdateDateTime is nullable; an item without a value makes .Value throw,
                        ' and the outer Catch then stops the whole loop.
                        Dim receiptDateTime As Date = item.UpdateDateTime.Value
                        Dim critItemsDAL As New CritItemsDAL(threadParams.dataPath, dbEngine)
                        ' The local record gets ToShortDateString, so the time is dropped and the
                        ' format follows the current culture, while the remote update below gets
                        ' the full DateTime.
                        critItemsDAL.UpdateRecordReceivedDate(item.OrderID, receiptDateTime.ToShortDateString, threadParams.fileNo.Trim)
                        ccWebService.UpdateCriticalItemWithRecvdDate(ccMasterId, clientId, item.CritItemsID, receiptDateTime)
                        ccWebService.UpdateCriticalItemReadyForUpdates(item.CritItemsID, item.OrderID, clientId, False)
                        ' check to see if we want to update the Disc Items section for the lien search invoice
                        If item.liensearchpartner IsNot Nothing Then
                            ' ToLower makes the partner match case-insensitive; other partner
                            ' names add no fee line.
                            Select Case item.liensearchpartner.ToLower()
                                Case "proplogix", "proliensearch"
                                    If item.liensearchpartnerprice IsNot Nothing AndAlso item.liensearchpartnerprice <> String.Empty Then
                                        ' CDec parses with the current culture; text that is not a
                                        ' number throws and ends processing through the outer
                                        ' Catch.
                                        Dim amt = CDec(item.liensearchpartnerprice)
                                        ' Only a positive price adds a fee line; zero or a
                                        ' negative amount is ignored.
                                        If Convert.ToDouble(amt) > 0 Then
                                            Dim lienSearchFeeDetails As LienSearchFeeDetails = APIFunctions.LienSearchFeeDetailsForClient(clientId)
                                            If lienSearchFeeDetails IsNot Nothing Then
                                                Dim ccMaster = ccWebService.GetCCMASTERByCCMasterID(clientId, ccMasterId)
                                                ' The fee line is added only when the master record
                                                ' exists and its USENEWHUD value equals 2.
                                                If ccMaster IsNot Nothing AndAlso ccMaster.USENEWHUD = 2 Then
                                                    ' All four settings must hold: the add-to-CD flag
                                                    ' has a value and is True, and both the section and
                                                    ' the payable-by text are non-empty.
                                                    If lienSearchFeeDetails.WantLienSearchFeeAddedIntoCD.HasValue AndAlso lienSearchFeeDetails.WantLienSearchFeeAddedIntoCD AndAlso lienSearchFeeDetails.SectionWithLienSearchFeeForCD <> String.Empty AndAlso lienSearchFeeDetails.LienSearchFeePayableByForCD <> String.Empty Then
                                                        Dim disItemsDal As New DiscItemsDAL(threadParams.dataPath, dbEngine)
                                                        ' The same fixed description and payee strings are
                                                        ' used for either partner value matched above, with
                                                        ' the parsed amount.
                                                        disItemsDal.AddRecord(threadParams.fileNo.Trim, lienSearchFeeDetails.SectionWithLienSearchFeeForCD, "Lien Search", "PropLogix", amt, lienSearchFeeDetails.LienSearchFeePayableByForCD)
                                                    End If
                                                End If
                                            End If

                                        End If
                                    End If
                            End Select
                        End If
                    Next
                End If
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Resolves the client id and master id for the file, authenticates the stored collaboration
    ''' credentials for the partner, and shows the recording form with all of them. Service calls
    ''' here are not wrapped in a Try, so a failure reaches the caller.
    ''' </summary>
    Public Sub StartSimplifile(clientNo As String, fileNo As String, dataPath As String, docsInCloud As Boolean)
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
        Using ccWebService As New ccLink.TelteNexClient()
            clientId = ccWebService.GetClientIDByClientNo(clientNo)
            ccMasterId = ccWebService.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
        End Using
        Dim credsCollab As StoredCredentialResponse = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, "Simplifile")
        Using frm As New SimplifileForm
            With frm
                .ClientNo = clientNo
                .FileNo = fileNo
                .DataPath = dataPath
                .DocsInCloud = docsInCloud
                .credsCollab = credsCollab
                .creds = creds
                .clientId = clientId
                .ccMasterId = ccMasterId
                .ShowDialog()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' args holds the client number in slot 0, the file number in slot 1 and the data path in slot
    ''' 2. The form opens only after the credentials load, the collaboration connection reports
    ''' Connected, and a non-empty FIPS code comes back; on any failed check the method returns
    ''' without a message.
    ''' </summary>
    Public Sub StartCSC(args As String(), docsInCloud As Boolean)
        Dim clientId As Integer = 0
        Dim ccMasterId As Long = 0
        Dim cscReturn As CSCReturn = Nothing
        Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))
        If creds Is Nothing Then Return
        Using ccWebService As New ccLink.TelteNexClient()
            clientId = ccWebService.GetClientIDByClientNo(args(0))
            ccMasterId = ccWebService.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim)
        End Using
        Dim credsCollab As StoredCredentialResponse = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, "CSC")
        If credsCollab Is Nothing OrElse credsCollab.Result <> AgentConnectionsResult.Connected Then Return
        cscReturn = VerifyCSCLoginCredentials(clientId, args(2), args(1).Trim, creds)
        ' An empty FIPS code from the first check triggers one credential change and
        ' re-authentication, followed by a second verify. There is no further retry.
        If cscReturn.fipsCode = String.Empty Then
            credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "CSC")
            credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, "CSC")
            If credsCollab Is Nothing OrElse credsCollab.Result <> AgentConnectionsResult.Connected Then Return
            cscReturn = VerifyCSCLoginCredentials(clientId, args(2), args(1).Trim, creds)
            If cscReturn.fipsCode = String.Empty Then Return
        End If
        Using frm As New eRecordingForm
            With frm
                .args = args
                .logo = My.Resources.csc_logo_250
                .partner = "CSC"
                .FipsCode = cscReturn.fipsCode
                .clientId = clientId
                .ccMasterId = ccMasterId
                .docsInCloud = docsInCloud
                .creds = creds
                .credsCollab = credsCollab
                .state = cscReturn.state
                .countyName = cscReturn.county

                ' The engine is initialized on the data path before ShowDialog so the form can use
                ' it from the moment it loads.
                Dim dbEngine As DbRoutines = New DbRoutines()
                dbEngine.InitializeCodebase(args(2))
                .dbEngine = dbEngine
                .ShowDialog()
            End With
        End Using
    End Sub

    ''' <summary>
    ''' Takes the stored e-recording responses for one file and partner and extracts the recorded
    ''' documents from each response's XML. Each document is base64-decoded to a PDF and written
    ''' into the file's archive folder, or into its Downloads subfolder and uploaded through a
    ''' dialog when docsInCloud is set. A response's remote status is cleared only after a document
    ''' was stored and the user confirmed the recording details. A client or master id of 0 ends the
    ''' method early, and any exception ends it silently.
    ''' </summary>
    Public Sub CheckSimplifileUpdates(clientNo As String, fileNo As String, docsInCloud As Boolean, dataPath As String, partner As String)
        Try
            Using ccWebService As New ccLink.TelteNexClient()
                Dim clientId As Integer = ccWebService.GetClientIDByClientNo(clientNo)
                If clientId = 0 Then Exit Sub
                Dim ccMasterId As Long = ccWebService.GetCCMasterIdByClientIdAndFileNo(clientId, fileNo.Trim)
                If ccMasterId = 0 Then Exit Sub
                Dim eRecordings As ccLink.tblERecordingResponseOrder() = ccWebService.GetTblERecordingResponse(ccMasterId, clientId, partner)
                If eRecordings.Count > 0 Then
                    Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
                    Dim batchId = String.Empty
                    For Each eRecording In eRecordings
                        Dim doc As New Xml.XmlDocument()
                        doc.LoadXml(eRecording.ResponseContent)
                        ' bResponseSaved is reset for each response so the response XML is saved,
                        ' and uploaded, once per response even when it holds several documents. A
                        ' response with no matching document nodes is never saved, so its status
                        ' is not updated and it comes back on the next call.
                        Dim bResponseSaved As Boolean = False

                        Select Case partner
                            Case "Simplifile"
                                ' This branch expects an xml/packageStatus element whose
                                ' "documents" children each carry name, basePackage/id and
                                ' fileBytes; a missing node gives Nothing and the resulting
                                ' exception ends the method through the Catch.
                                Dim tmpNode As Xml.XmlNode = doc.SelectSingleNode("xml/packageStatus")
                                For Each pNode As Xml.XmlNode In tmpNode.ChildNodes
                                    If pNode.Name.ToLower = "documents" Then
                                        If batchId = String.Empty Then batchId = pNode.SelectSingleNode("basePackage/id").InnerText
                                        Dim docName As String = pNode.SelectSingleNode("name").InnerText
                                        ' A document named "Deed.pdf" becomes "Deed_Recorded.pdf";
                                        ' for client id 514 it becomes "Recorded_Deed.pdf".
                                        Dim fileName As String = IO.Path.GetFileNameWithoutExtension(docName) & "_Recorded.pdf"
                                        If clientId = 514 Then
                                            fileName = "Recorded_" & IO.Path.GetFileNameWithoutExtension(docName) & ".pdf"
                                        End If
                                        ' Splitting on invalid file-name characters and joining
                                        ' with "-" turns each such character into a dash, e.g.
                                        ' "A/B_Recorded.pdf" becomes "A-B_Recorded.pdf".
                                        fileName = String.Join("-", fileName.Split(IO.Path.GetInvalidFileNameChars()))
                                        Dim fileBytes As Byte() = Convert.FromBase64String(pNode.SelectSingleNode("fileBytes").InnerText)
                                        If Not docsInCloud Then
                                            ' // write this file into the Archive Documents folder
                                            Dim folderPath As String = String.Concat(dataPath, "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo))
                                            If Not IO.Directory.Exists(folderPath) Then IO.Directory.CreateDirectory(folderPath)
                                            ' WriteAllBytes replaces any existing file with the
                                            ' same name, so a response processed again overwrites
                                            ' the earlier copies.
                                            IO.File.WriteAllBytes($"{folderPath}\{fileName}", fileBytes)
                                            If bResponseSaved = False Then
                                                doc.Save($"{folderPath}\SimplifileRecorded_Response.xml")
                                                bResponseSaved = True
                                            End If
                                        Else
                                            ' // write this file into the Downloads subfolder in the Archive Documents folder and then upload to Cloud
                                            Dim downloadFolder As String = String.Concat(dataPath, "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo), "\Downloads")
                                            If Not IO.Directory.Exists(downloadFolder) Then IO.Directory.CreateDirectory(downloadFolder)
                                            IO.File.WriteAllBytes($"{downloadFolder}\{fileName}", fileBytes)
                                            ' Each decoded document is uploaded through its own
                                            ' modal dialog; the local copy stays in the Downloads
                                            ' folder afterwards.
                                            Using frm As New RadForm1
                                                frm.creds = creds
                                                frm.uploadDocumentFullName = $"{downloadFolder}\{fileName}"
                                                frm.ccMasterId = ccMasterId
                                                frm.clientId = clientId
                                                frm.ShowDialog()
                                            End Using
                                            If bResponseSaved = False Then
                                                doc.Save($"{downloadFolder}\SimplifileRecorded_Response.xml")
                                                bResponseSaved = True
                                                Using frm As New RadForm1
                                                    frm.creds = creds
                                                    frm.uploadDocumentFullName = $"{downloadFolder}\SimplifileRecorded_Response.xml"
                                                    frm.ccMasterId = ccMasterId
                                                    frm.clientId = clientId
                                                    frm.ShowDialog()
                                                End Using

                                            End If
                                        End If
                                    End If
                                Next
                            Case "CSC"
                                ' This branch expects a Package root whose BinderID attribute and
                                ' "document" children carry Name, DocTypeName and Base64Image
                                ' attributes; a missing attribute makes .Value throw and ends the
                                ' method through the Catch.
                                Dim tmpNode As Xml.XmlNode = doc.SelectSingleNode("Package")
                                batchId = tmpNode.Attributes("BinderID").Value
                                For Each pNode As Xml.XmlNode In tmpNode.ChildNodes
                                    If pNode.Name.ToLower = "document" Then
                                        ' Name and DocTypeName are joined with an underscore, e.g.
                                        ' "Doc1" and "Deed" give "Doc1_Deed", saved as
                                        ' "Doc1_Deed_Recorded.pdf".
                                        Dim docName As String = pNode.Attributes("Name").Value & "_" & pNode.Attributes("DocTypeName").Value
                                        Dim fileName As String = docName & "_Recorded.pdf"
                                        If clientId = 514 Then
                                            fileName = "Recorded_" & docName & ".pdf"
                                        End If
                                        fileName = String.Join("-", fileName.Split(IO.Path.GetInvalidFileNameChars()))
                                        Dim fileBytes As Byte() = Convert.FromBase64String(pNode.Attributes("Base64Image").Value)
                                        If Not docsInCloud Then
                                            ' // write this file into the Archive Documents folder
                                            Dim folderPath As String = String.Concat(dataPath, "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo))
                                            If Not IO.Directory.Exists(folderPath) Then IO.Directory.CreateDirectory(folderPath)
                                            IO.File.WriteAllBytes($"{folderPath}\{fileName}", fileBytes)
                                            If bResponseSaved = False Then
                                                doc.Save($"{folderPath}\CSCRecorded_Response.xml")
                                                bResponseSaved = True
                                            End If
                                        Else
                                            ' // write this file into the Downloads subfolder in the Archive Documents folder and then upload to Cloud
                                            Dim downloadFolder As String = String.Concat(dataPath, "ARCHIVE DOCUMENTS\", HelperFunctions.ValidFileName(fileNo), "\Downloads")
                                            If Not IO.Directory.Exists(downloadFolder) Then IO.Directory.CreateDirectory(downloadFolder)
                                            IO.File.WriteAllBytes($"{downloadFolder}\{fileName}", fileBytes)
                                            Using frm As New RadForm1
                                                frm.creds = creds
                                                frm.uploadDocumentFullName = $"{downloadFolder}\{fileName}"
                                                frm.ccMasterId = ccMasterId
                                                frm.clientId = clientId
                                                frm.ShowDialog()
                                            End Using
                                            If bResponseSaved = False Then
                                                doc.Save($"{downloadFolder}\CSCRecorded_Response.xml")
                                                bResponseSaved = True
                                                Using frm As New RadForm1
                                                    frm.creds = creds
                                                    frm.uploadDocumentFullName = $"{downloadFolder}\CSCRecorded_Response.xml"
                                                    frm.ccMasterId = ccMasterId
                                                    frm.clientId = clientId
                                                    frm.ShowDialog()
                                                End Using

                                            End If
                                        End If
                                    End If
                                Next

                        End Select
                        ' The status update needs both a stored response and a True result from
                        ' the confirmation dialog; a cancelled dialog leaves the response pending
                        ' for the next call.
                        If bResponseSaved Then
                            If CheckSimplifileRecordingInfo(doc, fileNo, dataPath, partner) Then
                                ccWebService.UpdateTblERecordingResponseStatus(eRecording.OrderID, clientId, False)
                            End If
                        End If

                    Next
                End If

            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Builds one SimplifileRecordedInfo per document node in the partner's response XML and shows
    ''' them in a selection dialog. Returns True when there is nothing to show or the user did not
    ''' cancel, and False when the user cancels or any parse step throws.
    ''' </summary>
    Public Function CheckSimplifileRecordingInfo(doc As Xml.XmlDocument, fileNo As String, dataPath As String, partner As String) As Boolean
        Dim blnCompleted As Boolean = False
        Try
            Dim recordedInfo As New List(Of SimplifileRecordedInfo)
            Select Case partner
                Case "Simplifile"
                    Dim tmpNode As Xml.XmlNode = doc.SelectSingleNode("xml/packageStatus")
                    For Each pNode As Xml.XmlNode In tmpNode.ChildNodes
                        If pNode.Name.ToLower = "documents" Then
                            Dim info As New SimplifileRecordedInfo()
                            info.docName = pNode.SelectSingleNode("name").InnerText
                            info.instramentType = pNode.SelectSingleNode("kindOfInstrument").InnerText
                            ' An empty recordDate leaves recordedDate at its default; a missing
                            ' recordingInfo/recordDate node throws, and the method returns False.
                            If pNode.SelectSingleNode("recordingInfo/recordDate").InnerText <> String.Empty Then info.recordedDate = CDate(pNode.SelectSingleNode("recordingInfo/recordDate").InnerText)
                            info.bookNo = String.Empty
                            If pNode.SelectSingleNode("recordingInfo/bookNumber") IsNot Nothing Then info.bookNo = pNode.SelectSingleNode("recordingInfo/bookNumber").InnerText
                            info.pageNo = String.Empty
                            If pNode.SelectSingleNode("recordingInfo/pageNumbers") IsNot Nothing Then info.pageNo = pNode.SelectSingleNode("recordingInfo/pageNumbers").InnerText
                            info.instrumentNumber = String.Empty
                            ' The instrument number is read only when both book and page are
                            ' empty, so a document with book "12" and page "34" keeps an empty
                            ' instrument number even if one is present.
                            If info.bookNo = String.Empty AndAlso info.pageNo = String.Empty AndAlso pNode.SelectSingleNode("recordingInfo/instrumentNumber") IsNot Nothing Then info.instrumentNumber = pNode.SelectSingleNode("recordingInfo/instrumentNumber").InnerText
                            recordedInfo.Add(info)
                        End If
                    Next
                Case "CSC"
                    Dim tmpNode As Xml.XmlNode = doc.SelectSingleNode("Package")
                    For Each pNode As Xml.XmlNode In tmpNode.ChildNodes
                        If pNode.Name.ToLower = "document" Then
                            Dim info As New SimplifileRecordedInfo()
                            ' docName comes from DocTypeCode here, while the file written for the
                            ' same document uses its Name attribute.
                            info.docName = pNode.Attributes("DocTypeCode").Value
                            info.instramentType = pNode.Attributes("DocTypeName").Value
                            If pNode.Attributes("EntryNo") IsNot Nothing Then info.instrumentNumber = pNode.Attributes("EntryNo").Value
                            ' RecordedDate and RecordedTime are joined with a space and parsed
                            ' together by CDate under the current culture; a missing or unparsable
                            ' value throws, and the method returns False.
                            info.recordedDate = CDate(pNode.Attributes("RecordedDate").Value & " " & pNode.Attributes("RecordedTime").Value)
                            ' Book and Page are read without a null check, so a document node
                            ' without either attribute fails the whole method.
                            info.bookNo = pNode.Attributes("Book").Value
                            info.pageNo = pNode.Attributes("Page").Value

                            recordedInfo.Add(info)
                        End If
                    Next
            End Select

            If recordedInfo.Count > 0 Then
                Using frm As New SimplifileRecordedSelection
                    frm.recordedInfo = recordedInfo
                    frm.DataPath = dataPath
                    frm.FileNo = fileNo
                    frm.ShowDialog()
                    ' Completion is the negation of the dialog's Canceled flag after it closes.
                    blnCompleted = Not frm.Canceled
                End Using
            Else
                blnCompleted = True
            End If
        Catch ex As Exception

        End Try
        Return blnCompleted
    End Function

    ''' <summary>
    ''' Requests a URL for the client and file using the stored user name and password with the
    ''' "start.aspx" page, and opens it with the system's default handler. An empty URL opens
    ''' nothing, and any failure, including missing credentials, is swallowed.
    ''' </summary>
    Public Sub LaunchServicesGateway(clientNo As String, fileNo As String, dataPath As String)
        Try
            Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
            Dim url As String = APIFunctions.BrariZaTokenAquire(clientNo, fileNo, creds.userName, creds.userPassword, "start.aspx")
            If url <> String.Empty Then
                System.Diagnostics.Process.Start(url)
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
