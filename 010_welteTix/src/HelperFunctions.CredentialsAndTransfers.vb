Imports System.IO
Imports welteTix.Models.Credentials

''' <summary>
''' The part of welteTix.HelperFunctions that opens 010's dialogs: the partner sign-in
''' (SetCollaborationCredentials) and the cloud transfers with their progress form (RadForm1).
''' The sign-in pair is 013's CredsHelper, the cloud members follow 013's HelperFunctions,
''' ccData's own transfers and 009's archive upload.
''' </summary>
Partial Public Class HelperFunctions

#Region "Partner sign-in"

    ''' <summary>
    ''' Loads the stored sign-in for one partner, checks the fields that partner needs, and opens
    ''' the edit dialog at most once. Returns Nothing, after a message, if the fields are still
    ''' incomplete. A partner name not listed below is returned exactly as loaded, with no checks.
    ''' </summary>
    Public Shared Function AuthenticateCollaborationCredentials(clientId As Integer, creds As LinkCredentials, partner As String) As StoredCredentialResponse
        Dim credsCollab As StoredCredentialResponse = Nothing
        Try
            credsCollab = APIFunctions.GetStoredCredentials(clientId, creds, partner)
            ' Each rule lists the fields the partner needs before and after the dialog; the
            ' message names what is still missing.
            Select Case partner
                Case "WestcorTitleSearch"
                    ' An API key that is only the comma of "email,agent number" counts as missing.
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, True, True, True, True, "User Name or Password")
                Case "TheFund"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, True, True, True, False, "Member Id")
                Case "RedVisionTitleSearch"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, False, True, False, False, "User Name/Password/Originator Id")
                Case "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch", "PDR", "NextDeal"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, True, True, True, False, "User Name/Password/Customer Id")
                Case "JALROVIO", "OldRepublicTitleSearch", "ProLienSearch", "PropLogix", "EPN", "IndependenceTitleSearch", "FirstNationalTitleSearch", "CSC"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, False, True, False, False, "User Name or Password")
                Case "TitleWave", "EntrustPropertyResearchTitleSearch", "Exacta Lien Search"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, False, False, False, False, False, "User Name")
                Case "reQuire", "NotaryLoop"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, False, True, False, False, "User Name/Password")
                Case "FirstNational"
                    ' After the dialog only the user name must be present.
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, True, False, False, False, "User Name")
                Case "GarbeTix", "CATIC"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, False, False, False, False, "User Name")
                Case "Ernst"
                    credsCollab = CheckCollaborationCredentials(clientId, creds, credsCollab, partner, True, False, True, False, False, "User Name/Password/Customer Id")
            End Select
        Catch ex As Exception
            ' The response as it stood when the exception came is returned.
            MessageBox.Show(ex.Message, "AuthenticateCollaborationCredentials")
        End Try
        Return credsCollab
    End Function

    ' One partner's rule: the user name is always needed; the password and the API key before the
    ' dialog (passwordBefore, keyBefore) and after it (passwordAfter, keyAfter); commaIsEmpty
    ' counts an API key of "," as missing. A response that still fails becomes Nothing.
    Private Shared Function CheckCollaborationCredentials(clientId As Integer, creds As LinkCredentials, credsCollab As StoredCredentialResponse, partner As String,
                                                          passwordBefore As Boolean, keyBefore As Boolean, passwordAfter As Boolean, keyAfter As Boolean,
                                                          commaIsEmpty As Boolean, missing As String) As StoredCredentialResponse
        If Not CredentialsComplete(credsCollab, passwordBefore, keyBefore, commaIsEmpty) Then
            credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        End If
        ' A cancelled dialog has set Result to 1, so cancelling always ends here.
        If Not CredentialsComplete(credsCollab, passwordAfter, keyAfter, commaIsEmpty) Then
            credsCollab = Nothing
            MessageBox.Show("There is still a problem with the " & missing & ".", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
        End If
        Return credsCollab
    End Function

    Private Shared Function CredentialsComplete(credsCollab As StoredCredentialResponse, needPassword As Boolean, needKey As Boolean, commaIsEmpty As Boolean) As Boolean
        Dim c = credsCollab.Credential
        If credsCollab.Result <> 0 OrElse c.CollabUserName = String.Empty Then Return False
        If needPassword AndAlso c.CollabPassword = String.Empty Then Return False
        If needKey AndAlso (c.APIKey = String.Empty OrElse (commaIsEmpty AndAlso c.APIKey = ",")) Then Return False
        Return True
    End Function

    ''' <summary>
    ''' Opens SetCollaborationCredentials only when a Credential exists; otherwise the response
    ''' comes back unchanged. A save that fails reopens the dialog with the values just entered.
    ''' Cancel sets Result to 1 so the caller's second check fails.
    ''' </summary>
    Public Shared Function ChangeCollaborationCredentials(clientId As Integer, creds As LinkCredentials, credsCollab As StoredCredentialResponse, partner As String) As StoredCredentialResponse
        If credsCollab.Credential IsNot Nothing Then
            ' The dialog hides itself on save or close, so its fields are read before Using ends.
            Using frm As New SetCollaborationCredentials
                frm.creds = creds
                frm.credsCollab = credsCollab
                frm.partner = partner
                frm.ShowDialog()
                If Not frm.cancel Then
                    credsCollab = frm.credsCollab
                    If Not APIFunctions.SaveStoredCredentials(clientId, creds, credsCollab, partner) Then
                        ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                Else
                    credsCollab.Result = 1
                End If
            End Using
        End If
        Return credsCollab
    End Function

#End Region

#Region "Cloud documents through RadForm1"

    ''' <summary>
    ''' Downloads a stored document of the file (args(0) client number, args(1) file number,
    ''' args(2) data folder) into archivePath, by default the file's ARCHIVE DOCUMENTS\fileNo\Downloads\.
    ''' </summary>
    Public Shared Sub DownloadDocumentFromCloud(args As String(), clientId As Integer, ccMasterId As Long, creds As LinkCredentials, documentId As Long, Optional archivePath As String = Nothing)
        If archivePath Is Nothing Then archivePath = DownloadsFolder(args(2), args(1))
        DownloadWithProgress(clientId, ccMasterId, creds, documentId, archivePath)
    End Sub

    ''' <summary>
    ''' Downloads a stored document into the file's ARCHIVE DOCUMENTS\fileNo\Downloads\ under dataPath.
    ''' </summary>
    Public Shared Sub DownloadDocumentFromCloud(fileNo As String, clientId As Integer, ccMasterId As Long, dataPath As String, creds As LinkCredentials, documentId As Long)
        DownloadWithProgress(clientId, ccMasterId, creds, documentId, DownloadsFolder(dataPath, fileNo))
    End Sub

    ''' <summary>
    ''' Keeps a document for the file (args(0) client number, args(1) file number, args(2) data
    ''' folder). docBytes, when given, is the base64 content, written to the file's archive folder
    ''' as docName; otherwise docName is the full path of a file already on disk. When the client
    ''' keeps documents in the cloud, the file is uploaded as docType, recorded, and the local copy
    ''' deleted. Returns the new DocumentID, or 0 when nothing was uploaded.
    ''' </summary>
    Public Shared Function UploadDocumentToCloud(args As String(), clientId As Integer, ccMasterId As Long, creds As LinkCredentials, docName As String, docType As String, docBytes As String, docsInCloud As Boolean) As Long
        docName = WriteArchiveDocument(args(2), args(1), docName, docBytes)
        If Not docsInCloud Then Return 0
        Dim docId As Long = UploadWithProgress(clientId, ccMasterId, creds, docName, docType)
        ' The local copy goes once the upload is recorded.
        If docId > 0 AndAlso File.Exists(docName) Then File.Delete(docName)
        Return docId
    End Function

    ''' <summary>
    ''' The same for a caller that has the file number and data folder apart, and that already
    ''' knows the client keeps documents in the cloud: the upload always runs, and the local copy
    ''' is deleted afterwards only when deleteLocalFile is set and the upload was recorded.
    ''' </summary>
    Public Shared Function UploadDocumentToCloud(fileNo As String, clientId As Integer, ccMasterId As Long, dataPath As String, creds As LinkCredentials, docName As String, docType As String, docBytes As String, deleteLocalFile As Boolean) As Long
        docName = WriteArchiveDocument(dataPath, fileNo, docName, docBytes)
        Dim docId As Long = UploadWithProgress(clientId, ccMasterId, creds, docName, docType)
        If deleteLocalFile AndAlso docId > 0 AndAlso File.Exists(docName) Then File.Delete(docName)
        Return docId
    End Function

    ''' <summary>
    ''' Uploads the documents in the file's archive folder (the extensions the document lists show,
    ''' not SIMPLIFILE.XML) and then writes the folder's Docs.dat list of the cloud documents.
    ''' Nothing is uploaded when the sign-in can't be loaded; errors are passed over.
    ''' </summary>
    Public Shared Sub UploadArchivedDocuments(clientNo As String, clientId As Integer, ccMasterId As Long, fileNo As String, dataPath As String)
        Try
            Dim creds As LinkCredentials = Classes.Credentials.GetLinkCredentials(dataPath)
            If creds Is Nothing Then
                MessageBox.Show("Could not load Credentials.")
                Return
            End If

            Dim searchPath As String = dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName(fileNo.Trim)
            If Directory.Exists(searchPath) Then
                Dim fileSet As FileInfo() = New DirectoryInfo(searchPath).GetFiles("*.*")
                ' An empty folder returns before the list is written.
                If fileSet.Length = 0 Then Return
                For Each f As FileInfo In fileSet
                    If Not DocumentExtensions.Contains(f.Extension.ToUpper()) Then Continue For
                    If f.Name.ToUpper = "SIMPLIFILE.XML" Then Continue For
                    UploadWithProgress(clientId, ccMasterId, creds, f.FullName, String.Empty)
                Next
            End If

            Dim data As New ccData
            data.GetUploadDocumentsList(clientNo, fileNo, dataPath)
        Catch ex As Exception
        End Try
    End Sub

    ' The file's folder for cloud downloads; dataPath ends with a backslash.
    Private Shared Function DownloadsFolder(dataPath As String, fileNo As String) As String
        Return dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName(fileNo.Trim) & "\Downloads\"
    End Function

    ' Writes base64 content to the file's archive folder and gives its full path; with no content
    ' docName is already a full path and comes back as it is.
    Private Shared Function WriteArchiveDocument(dataPath As String, fileNo As String, docName As String, docBytes As String) As String
        If String.IsNullOrEmpty(docBytes) Then Return docName
        Dim archivePath As String = dataPath & "ARCHIVE DOCUMENTS\" & ValidFileName(fileNo.Trim)
        If Not Directory.Exists(archivePath) Then Directory.CreateDirectory(archivePath)
        Dim fullName As String = archivePath & "\" & docName
        File.WriteAllBytes(fullName, Convert.FromBase64String(docBytes))
        Return fullName
    End Function

    ' RadForm1 downloads the document into archivePath, showing its progress.
    Private Shared Sub DownloadWithProgress(clientId As Integer, ccMasterId As Long, creds As LinkCredentials, documentId As Long, archivePath As String)
        Try
            Using frm As New RadForm1
                frm.creds = creds
                frm.docId = documentId
                frm.archivePath = archivePath
                frm.ccMasterId = ccMasterId
                frm.clientId = clientId
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "DownloadDocumentFromCloud")
        End Try
    End Sub

    ' RadForm1 uploads the file and records it; the DocumentID it made, or 0 when the file, the
    ' client or the file's record is missing.
    Private Shared Function UploadWithProgress(clientId As Integer, ccMasterId As Long, creds As LinkCredentials, fullName As String, docType As String) As Long
        If Not File.Exists(fullName) OrElse clientId = 0 OrElse ccMasterId = 0 Then Return 0
        Using frm As New RadForm1
            frm.creds = creds
            frm.uploadDocumentFullName = fullName
            frm.uploadDocumentName = Path.GetFileName(fullName)
            frm.uploadDocumentType = docType
            frm.ccMasterId = ccMasterId
            frm.clientId = clientId
            frm.ShowDialog()
            Return frm.documentIDCreated
        End Using
    End Function

#End Region

End Class
