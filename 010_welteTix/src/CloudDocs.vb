' Builds a list of attachments for one client file, either from documents returned by a remote
' documents API or from local files the user picks. On load it posts args(0) and args(1) as
' ClientNo and FileNo, then binds the returned documents to the list view. Send runs a RadForm1
' dialog for each checked document, expects the file to appear in the archive folder built from
' args(2) and args(1), copies it into the settings Queue folder and records it in Atts. Browse
' copies the chosen files straight into the same Queue folder. Both action handlers close the form
' when they finish.
Imports System.IO
Imports Newtonsoft.Json

Public Class CloudDocs
    Inherits Telerik.WinControls.UI.RadForm
    ''' <summary>
    ''' Must hold at least three entries. Index 2 is joined directly to "ARCHIVE DOCUMENTS\", so it
    ''' has to end with a path separator.
    ''' </summary>
    Public args() As String
    Public creds As Models.Credentials.LinkCredentials
    Public dbEngine As New DbRoutines
    Dim isLoading As Boolean = True
    Public ClientID As Integer = 0
    Public ccMasterID As Long = 0
    Public allowMultiselect As Boolean = True
    ''' <summary>
    ''' Each Name appears at most once, because entries are added only when no existing entry has
    ''' that name. This lets the SingleOrDefault lookups below find at most one match without
    ''' throwing.
    ''' </summary>
    Public Atts As List(Of Attachments) = New List(Of Attachments)
    Public Sub CloudDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Serializes to a JSON object with ClientNo and FileNo properties, which becomes the POST
        ' body.
        Dim fields = New With {.ClientNo = args(0), .FileNo = args(1)}

        Dim res = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                                              "documents/GetDocuments",
                                              JsonConvert.SerializeObject(fields))
        Dim docs As New List(Of welteTix.ccLink.tblDocument)
        docs = JsonConvert.DeserializeObject(Of List(Of welteTix.ccLink.tblDocument))(res)
        For Each doc As welteTix.ccLink.tblDocument In docs
            doc.DocumentName = doc.DocumentName
        Next
        ' DisplayMember and ValueMember are property names on tblDocument, so each row shows
        ' DocumentName and is keyed by DocumentID.
        Me.lstCloudDocs.DataSource = docs
        Me.lstCloudDocs.DisplayMember = "DocumentName"
        Me.lstCloudDocs.ValueMember = "DocumentID"
        If allowMultiselect = True Then
            Me.lstCloudDocs.MultiSelect = True
        Else
            Me.lstCloudDocs.MultiSelect = False
        End If
        Return
    End Sub

    ''' <summary>
    ''' Anything above 125000 bytes is shown in MB, so 125001 gives 0.12 MB. 2097152 gives
    ''' 2097152/1024/1024 = 2, shown as "2 MB". 100000 gives 97.65625, which rounds to "97.66 KB".
    ''' </summary>
    Private Function ConvertoMB(size As Long?) As String
        If size Is Nothing Then
            Return " Size not known "
        Else
            Dim sizeNotNull = size.Value
            If size > 125000 Then
                Dim sizeMB = Math.Round((sizeNotNull / 1024.0F) / 1024.0F, 2)
                Return sizeMB.ToString() + " MB"
            Else
                Dim sizeKB = Math.Round((sizeNotNull / 1024.0F), 2)
                Return sizeKB.ToString() + " KB"
            End If
        End If
    End Function

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Dim lstSelectedDocs As New List(Of welteTix.ccLink.tblDocument)
        ' Reads CheckedItems rather than SelectedItems, so only ticked rows are sent.
        ' DataBoundItem is the tblDocument object bound in Load.
        For Each listViewItem As Telerik.WinControls.UI.ListViewDataItem In Me.lstCloudDocs.CheckedItems
            lstSelectedDocs.Add(listViewItem.DataBoundItem)
        Next
        ' If nothing is checked, the handler skips straight to closing the form.
        If lstSelectedDocs.Count > 0 Then
            'now loop through selected docs
            Dim archivePath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
            If Not Directory.Exists(archivePath) Then
                Directory.CreateDirectory(archivePath)
            End If
            Dim queuePath As String = dalreZa.Helper.GetSettingsFolder() & "Queue"
            If Not Directory.Exists(queuePath) Then
                Directory.CreateDirectory(queuePath)
            End If
            For Each d In lstSelectedDocs
                If Directory.Exists(archivePath) Then
                    ' RadForm1 receives the archive path with a trailing separator, while
                    ' archivePath here has none.
                    Using frm = New RadForm1()
                        frm.creds = creds
                        frm.docId = d.DocumentID
                        frm.archivePath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\"
                        frm.ccMasterId = ccMasterID
                        frm.clientId = ClientID
                        ' The code below expects the document to be in the archive folder once
                        ' this dialog closes. A document that is not there is skipped.
                        frm.ShowDialog()
                        'move doc to queue
                        Dim Filepath As String = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim) & "\" & d.DocumentName
                        ' Rejects a DocumentName that resolves outside the archive folder, for
                        ' example one containing "..\", before any copy is made.
                        If Not IsInsideFolder(archivePath, Filepath) OrElse Not File.Exists(Filepath) Then
                            Continue For
                        End If
                        Dim newFilepath As String = String.Empty
                        ' With file number "123", "report.pdf" becomes "report for 123.pdf" in the
                        ' queue. With a blank file number the name is kept unchanged.
                        If args(1).Trim = String.Empty Then
                            newFilepath = queuePath & "\" & Path.GetFileName(Filepath)
                        Else
                            newFilepath = queuePath & "\" & Path.GetFileNameWithoutExtension(Filepath) & " for " & HelperFunctions.ValidFileName(args(1).Trim) & Path.GetExtension(Filepath)
                        End If

                        ' Overwrite is on, so sending the same document again replaces the earlier
                        ' queue copy.
                        File.Copy(Filepath, newFilepath, True)
                        'I need to add all selected to the Atts list and confirm that the user wants to send them with the email
                        Dim Att = New Attachments
                        ' FileName points at the archive copy, not at the queue copy made above.
                        Att.FileName = Filepath
                        Att.Name = Path.GetFileName(Filepath)
                        If (From a As Attachments In Atts Where a.Name = Att.Name).
                    Select(Function(a) a).SingleOrDefault Is Nothing Then
                            Atts.Add(Att)
                        End If
                    End Using
                End If
            Next
        End If
        Me.Close()
    End Sub

    Private Function IsInsideFolder(folder As String, filePath As String) As Boolean
        ' Adding the separator stops "C:\A\Foo" from matching a sibling such as "C:\A\FooBar\x".
        ' The comparison ignores case.
        Dim baseFull As String = Path.GetFullPath(folder).TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
        Dim full As String = Path.GetFullPath(filePath)
        Return full.StartsWith(baseFull, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(sender As Object, e As EventArgs) Handles btnBrowse.Click
        Using theDialog As OpenFileDialog = New OpenFileDialog()
            theDialog.Title = "Select Files to Attach"
            theDialog.RestoreDirectory = True
            ' On a case-insensitive file system this opens the same folder that Send writes to.
            theDialog.InitialDirectory = args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim)
            theDialog.FileName = String.Empty
            theDialog.Multiselect = True
            If theDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                Dim queuePath As String = dalreZa.Helper.GetSettingsFolder() & "Queue"
                If Not Directory.Exists(queuePath) Then
                    Directory.CreateDirectory(queuePath)
                End If
                For Each Filepath As String In theDialog.FileNames
                    Dim newFilepath As String = String.Empty
                    If args(1).Trim = String.Empty Then
                        newFilepath = queuePath & "\" & Path.GetFileName(Filepath)
                    Else
                        newFilepath = queuePath & "\" & Path.GetFileNameWithoutExtension(Filepath) & " for " & HelperFunctions.ValidFileName(args(1).Trim) & Path.GetExtension(Filepath)
                    End If
                    ' Overwrites any queued file of the same name, exactly as Send does.
                    File.Copy(Filepath, newFilepath, True)
                    'I need to add all selected to the Atts list and confirm that the user wants to send them with the email
                    Dim Att = New Attachments
                    ' In this path FileName is the queue copy, whereas Send stores the archive
                    ' path.
                    Att.FileName = newFilepath
                    Att.Name = Path.GetFileName(newFilepath)
                    If (From a As Attachments In Atts Where a.Name = Att.Name).
                Select(Function(a) a).SingleOrDefault Is Nothing Then
                        Atts.Add(Att)
                    End If
                Next
            End If
        End Using
        ' The form closes whether the file dialog was accepted or cancelled.
        Me.Close()
    End Sub
End Class
