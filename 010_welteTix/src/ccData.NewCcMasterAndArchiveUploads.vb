' Creates the CCMaster record for a file number and moves a file's local archive documents to the
' cloud service. SaveCCMasterNew sends a skeleton FullFile through the TelteNexClient service and
' then reads the new ID back by client and file number. The two archive routines share one folder
' rule (dataPath, then "ARCHIVE DOCUMENTS\", then the sanitized file number) and one extension
' filter. UploadArchivedDocuments uploads each file through a modal form and deletes it once the
' service reports it, while UploadArchivedDocumentsAsync hands each file to its own
' BackgroundWorker. UpdatePolicyNumbers resolves the client ID before starting its worker.
Imports System.IO
Imports System.ComponentModel

Partial Public Class ccData
    ''' <summary>
    ''' Saves record to CCMaster table. Returns record's ID
    ''' </summary>
    ''' <param name="args">string array. Use args(0)=line in the INI file and args(1)=FileNo</param>
    ''' <param name="clientId">ClientID from the CCClient database. Use ccLink.TelteNexClient.GetClientIDByClientNo() to get it</param>
    ''' <returns>long integer</returns>
    Private Function SaveCCMasterNew(args() As String, clientId As Integer) As Long
        ' r stays 0 until the lookup after the save, so 0 is returned when anything in the Try
        ' fails first; every child record below is stamped with this 0 rather than a real ID.
        Dim r As Long = 0
        ' args must hold at least two entries with a non-null args(1); these reads sit outside the
        ' Try, so a short array throws to the caller instead of showing a message.
        Dim strData = args(0)
        Dim strFileNo = args(1).Trim
        Dim fullfile As welteTix.ccLink.FullFile = Nothing
        Dim blnResult As Boolean = False
        Dim errorText As String = String.Empty
        Try
            fullfile = New welteTix.ccLink.FullFile
            fullfile.CCMaster = New welteTix.ccLink.CCMASTER
            fullfile.CCMaster.CCMasterID = r
            fullfile.CCMaster.ClientID = clientId
            fullfile.CCMaster.FILENO = args(1).Trim

            ' Each empty list turned into an array leaves that collection as a zero-length array
            ' rather than Nothing.
            Dim bsInfoLst As New List(Of ccLink.BSINFO)
            fullfile.BSInfo = bsInfoLst.ToArray

            Dim bsCorp As New List(Of ccLink.BSCORP)
            fullfile.Bscorp = bsCorp.ToArray

            Dim critItems As New List(Of ccLink.CRITITEM)
            fullfile.CritItems = critItems.ToArray

            Dim deeds As New List(Of ccLink.DEED)
            fullfile.Deeds = deeds.ToArray

            ' Disclosure and Property are the only collections given one starter row; TiCommit,
            ' TiLender and TiOwner are single objects rather than arrays.
            Dim disclosure As New List(Of ccLink.DISCLOSURE)
            Dim discInfo As New ccLink.DISCLOSURE
            discInfo.CCMasterID = fullfile.CCMaster.CCMasterID
            disclosure.Add(discInfo)
            fullfile.Disclosure = disclosure.ToArray

            Dim discItems As New List(Of ccLink.DISCITEM)
            fullfile.DiscItems = discItems.ToArray

            Dim discPayOff As New List(Of ccLink.DISCPAYOFF)
            fullfile.DiscPayoff = discPayOff.ToArray

            Dim discAssess As New List(Of ccLink.DISCASSESS)
            fullfile.DiscAssess = discAssess.ToArray

            Dim exMtg As New List(Of ccLink.EXISTMTG)
            fullfile.ExistMtg = exMtg.ToArray

            Dim exMtAg As New List(Of ccLink.EXISTMTGAT)
            fullfile.ExistMtgAt = exMtAg.ToArray

            Dim fNote As New List(Of ccLink.FILENOTE)
            fullfile.FileNote = fNote.ToArray

            Dim prcel As New List(Of ccLink.PARCEL)
            fullfile.Parcel = prcel.ToArray

            Dim propertyInfo As New ccLink.PROPERTY
            propertyInfo.CCMasterID = fullfile.CCMaster.CCMasterID
            ' State and county are set to empty strings instead of being left Nothing.
            propertyInfo.PROPSTATE = String.Empty
            propertyInfo.PROPCOUNTY = String.Empty
            Dim prop As New List(Of ccLink.PROPERTY)
            prop.Add(propertyInfo)
            fullfile.Property = prop.ToArray

            Dim ticmtInfo As New ccLink.TICOMMIT
            ticmtInfo.CCMasterId = fullfile.CCMaster.CCMasterID
            fullfile.TiCommit = ticmtInfo

            Dim tiEndo As New List(Of ccLink.TIENDORSEMENT)
            fullfile.TiEndorsement = tiEndo.ToArray

            Dim titlndrInfo As New ccLink.TILENDER
            titlndrInfo.CCMasterID = fullfile.CCMaster.CCMasterID
            fullfile.TiLender = titlndrInfo

            Dim ownerInfo As New ccLink.TIOWNER
            ownerInfo.CCMasterID = fullfile.CCMaster.CCMasterID
            fullfile.TiOwner = ownerInfo

            Dim trackAct As New List(Of ccLink.TRACKACT)
            fullfile.TrackAct = trackAct.ToArray

            Dim userVal As New List(Of ccLink.UserValue)
            fullfile.UserValue = userVal.ToArray

            Dim trackMstr As New List(Of ccLink.TRACKMSTR)
            fullfile.TrackMstr = trackMstr.ToArray

            Dim discVal As New List(Of ccLink.DISCVALUE)
            fullfile.DiscValues = discVal.ToArray

            Dim judge As New List(Of ccLink.JUDGMENT)
            fullfile.Judgement = judge.ToArray

            Dim prpTax As New List(Of ccLink.PROPTAX)
            fullfile.Proptax = prpTax.ToArray

            Dim stlChrg As New List(Of ccLink.SETLCHRG)
            fullfile.SetlChrg = stlChrg.ToArray

            Using ccClient As New ccLink.TelteNexClient()
                ' The returned ID does not come from SaveFullFile; it comes from a second call
                ' keyed on clientId and the trimmed file number.
                blnResult = ccClient.SaveFullFile(strFileNo, strData, fullfile)
                r = ccClient.GetCCMasterIdByClientIdAndFileNo(clientId, strFileNo)
            End Using
        Catch ex As Exception
            ' Errors are shown to the user and swallowed, so the caller sees only r.
            MessageBox.Show(ex.Message)
        End Try
        Return r
    End Function

    ''' <summary>
    ''' Resolves the client ID synchronously on the calling thread, then starts a new
    ''' BackgroundWorker, stored in _UpdatePolicyNumbers, with the parameters as its argument; any
    ''' worker already in that field is replaced, not stopped.
    ''' </summary>
    Public Sub UpdatePolicyNumbers(clientNo As String, dataPath As String)
        Dim threadParams As New ThreadParameters
        threadParams.clientNo = clientNo
        threadParams.dataPath = dataPath
        Using ccClient As New ccLink.TelteNexClient()
            threadParams.clientId = ccClient.GetClientIDByClientNo(clientNo)
        End Using

        _UpdatePolicyNumbers = New BackgroundWorker()
        _UpdatePolicyNumbers.RunWorkerAsync(threadParams)
    End Sub

    ''' <summary>
    ''' Requires a non-blank fileNo and a client whose documents are in the cloud, otherwise nothing
    ''' happens. dataPath must end with a separator because the folder is built by concatenation:
    ''' "C:\Data\" with fileNo " 12 " gives "C:\Data\ARCHIVE DOCUMENTS\" followed by
    ''' ValidFileName("12").
    ''' </summary>
    Private Sub UploadArchivedDocuments(threadParams As ThreadParameters)
        Try
            If threadParams.fileNo.Trim <> String.Empty Then
                Dim creds As Models.Credentials.LinkCredentials = Classes.Credentials.GetLinkCredentials(threadParams.dataPath)
                If Not APIFunctions.AreDocsInCloudForAClient(threadParams.clientNo) Then
                    Exit Sub
                End If
                Dim folder = threadParams.dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(threadParams.fileNo.Trim)
                If Directory.Exists(folder) Then
                    Dim dInfo As New IO.DirectoryInfo(folder)
                    Dim fInfo As FileInfo() = dInfo.GetFiles("*.*")
                    ' An existing but empty folder exits here, which also skips the Downloads
                    ' cleanup and the list refresh below; a missing folder does not exit.
                    If fInfo.Count = 0 Then
                        Exit Sub
                    End If
                    For Each fil As FileInfo In fInfo
                        Dim ext As String = Path.GetExtension(fil.FullName).ToUpper
                        ' The comparison is case-insensitive because the extension is upper-cased;
                        ' listed extensions fall through the empty Case, and all others skip the
                        ' file.
                        Select Case ext
                            Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML", ".EML", ".MSG"
                            Case Else
                                Continue For
                        End Select
                        ' SIMPLIFILE.XML passes the extension filter but is never uploaded or
                        ' deleted.
                        If fil.Name.ToUpper <> "SIMPLIFILE.XML" Then
                            ' The upload happens inside a modal form, so this loop blocks until
                            ' the user closes it, one file at a time.
                            Using frmUpDocs As New RadForm1
                                frmUpDocs.creds = creds
                                frmUpDocs.uploadDocumentFullName = fil.FullName
                                frmUpDocs.ccMasterId = threadParams.ccMasterId
                                frmUpDocs.clientId = threadParams.clientId
                                frmUpDocs.ShowDialog()
                            End Using

                            Try
                                ' The local file is deleted only if the service now returns a
                                ' nonzero ID for that name, so a cancelled or failed upload leaves
                                ' it for a later run; clearing attributes first lets read-only
                                ' files be deleted.
                                If APIFunctions.GetDocumentIdByName(threadParams.clientNo, threadParams.fileNo.Trim, fil.Name, creds.userName, creds.userPassword) <> 0 Then
                                    File.SetAttributes(fil.FullName, FileAttributes.Normal)
                                    File.Delete(fil.FullName)
                                End If
                            Catch fileEx As Exception
                                ' A per-file error is shown and the loop moves on to the next
                                ' file.
                                MessageBox.Show(fileEx.Message)
                            End Try
                        End If

                    Next
                End If
                ' Runs whether or not the archive folder existed, removing the Downloads subfolder
                ' together with its contents.
                If threadParams.deleteDownloads Then
                    If Directory.Exists(folder & "\Downloads") Then
                        Dim dnlds As New DirectoryInfo(folder & "\Downloads")

                        If dnlds IsNot Nothing Then
                            dnlds.Attributes = FileAttributes.Normal
                            dnlds.Delete(True)
                        End If
                    End If
                End If
                ' Refreshes the uploaded-documents list for this file after the uploads and
                ' deletions.
                GetUploadDocumentsList(threadParams.clientNo, threadParams.fileNo, threadParams.dataPath)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same folder and filters as UploadArchivedDocuments but neither checks the cloud
    ''' setting nor deletes files; each eligible file gets its own BackgroundWorker, so uploads run
    ''' concurrently.
    ''' </summary>
    Public Sub UploadArchivedDocumentsAsync(threadParams As ThreadParameters)
        ' With On Error Resume Next a failing statement is skipped and execution continues at the
        ' next one, so errors here are not raised to the caller.
        On Error Resume Next
        Dim folder = threadParams.dataPath & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(threadParams.fileNo.Trim)
        If Directory.Exists(folder) Then
            Dim dInfo As New IO.DirectoryInfo(folder)
            Dim fInfo As FileInfo() = dInfo.GetFiles("*.*")
            If fInfo.Count = 0 Then
                Exit Sub
            End If
            For Each fil As FileInfo In fInfo
                Dim ext As String = Path.GetExtension(fil.FullName).ToUpper
                Select Case ext
                    Case ".BMP", ".DCX", ".DOC", ".DOCX", ".DXF", ".EPS", ".FPX", ".FMF", ".GIF", ".IMG", ".JPG", ".JPEG", ".JP2", ".PCD", ".PCX", ".PDF", ".PNG", ".RTF", ".TGA", ".TIF", ".TIFF", ".TXT", ".WMF", ".WPG", ".XML", ".EML", ".MSG"
                    Case Else
                        Continue For
                End Select
                If fil.Name.ToUpper <> "SIMPLIFILE.XML" Then

                    ' Only clientNo, dataPath, fileNo, emailAddress and the document's full path
                    ' are copied; ccMasterId, clientId and deleteDownloads are not carried into
                    ' the worker's parameters.
                    Dim threadParameters As New ThreadParameters
                    threadParameters.clientNo = threadParams.clientNo
                    threadParameters.dataPath = threadParams.dataPath
                    threadParameters.documentName = fil.FullName
                    threadParameters.fileNo = threadParams.fileNo
                    threadParameters.emailAddress = threadParams.emailAddress

                    Dim thrdDoc As BackgroundWorker = New BackgroundWorker()
                    AddHandler thrdDoc.DoWork, AddressOf DocThread_DoWork
                    AddHandler thrdDoc.RunWorkerCompleted, AddressOf DocThread_RunWorkerCompleted
                    ' Returns without waiting; each worker reports through
                    ' DocThread_RunWorkerCompleted when it finishes.
                    thrdDoc.RunWorkerAsync(threadParameters)
                End If
            Next
        End If
    End Sub


End Class
