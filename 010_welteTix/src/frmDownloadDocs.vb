' Lists the company's file numbers from CCMASTER, all checked, and downloads each checked file's
' documents from the back end into a per-file archive folder. Load fills the list and enables
' Download only when _dataPaths is set, the database opens and at least one file is found. The
' Download click fills in missing credentials and client id once, then walks the checked files.
' Any exception ends the whole run, but the count still reports the documents fetched before it.
Imports welteTix.Models.Credentials

''' <summary>
''' Download All Documents, opened from 009's dashboard and 011's viewer. It lists the company's
''' file numbers from CCMASTER under _dataPaths and, for the
''' checked ones, downloads every document the back end keeps for the file into the file's
''' ARCHIVE DOCUMENTS folder, each through RadForm1's progress form. The caller sets _ClientNo,
''' _dataPaths and, when it knows it, _ClientID (0 asks the back end); creds left Nothing is the
''' company's stored sign-in.
''' </summary>
Public Class frmDownloadDocs
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Zero is resolved through the back end on the first Download click and kept for later clicks.
    ''' </summary>
    Public _ClientID As Integer = 0
    Public _ClientNo As String = String.Empty
    Public _dataPaths As DataPaths = Nothing
    Public creds As LinkCredentials = Nothing

    Private ReadOnly uxFiles As New CheckedListBox With {.Dock = DockStyle.Fill, .CheckOnClick = True, .IntegralHeight = False}
    Private ReadOnly uxStatus As New Label With {.Dock = DockStyle.Bottom, .Height = 24, .TextAlign = ContentAlignment.MiddleLeft}
    Private WithEvents uxDownload As New Telerik.WinControls.UI.RadButton With {.Text = "Download", .Size = New Size(100, 24), .Location = New Point(196, 6)}
    Private WithEvents uxClose As New Telerik.WinControls.UI.RadButton With {.Text = "Close", .Size = New Size(100, 24), .Location = New Point(302, 6)}

    Public Sub New()
        Dim buttons As New Panel With {.Dock = DockStyle.Bottom, .Height = 36}
        buttons.Controls.AddRange(New Control() {uxDownload, uxClose})
        Text = "Download All Documents"
        ClientSize = New Size(410, 400)
        FormBorderStyle = FormBorderStyle.FixedDialog
        MaximizeBox = False
        MinimizeBox = False
        Controls.AddRange(New Control() {uxFiles, uxStatus, buttons})
    End Sub

    Private Sub frmDownloadDocs_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Download stays disabled unless files load, so its handler never runs with _dataPaths
        ' unset.
        uxDownload.Enabled = False
        If _dataPaths Is Nothing Then
            uxStatus.Text = "No company folder."
            Return
        End If
        Dim db As New DbRoutines
        If db.InitializeCodebase(_dataPaths.DatabasesPath) Then
            For Each file As ccLink.CCMASTER In New CcMasterDAL(_dataPaths.DatabasesPath, db).GetRecordPartial(String.Empty)
                uxFiles.Items.Add(file.FILENO.Trim, True)
            Next
            ' Reached only when InitializeCodebase succeeded, so a failed open leaves an empty
            ' list and no close call.
            db.FinishCodebase()
        End If
        uxStatus.Text = uxFiles.Items.Count & " files"
        uxDownload.Enabled = uxFiles.Items.Count > 0
    End Sub

    Private Sub uxDownload_Click(sender As Object, e As EventArgs) Handles uxDownload.Click
        If creds Is Nothing Then creds = welteTix.Classes.Credentials.GetLinkCredentials(_dataPaths.DatabasesPath)
        Dim count As Integer = 0
        Try
            Using link As New ccLink.TelteNexClient
                If _ClientID = 0 Then _ClientID = link.GetClientIDByClientNo(_ClientNo)
                For Each fileNo As String In uxFiles.CheckedItems
                    Dim ccMasterId As Long = link.GetCCMasterIdByClientIdAndFileNo(_ClientID, fileNo)
                    ' A zero id makes the back end unable to match the file, so it is skipped
                    ' before any folder is created.
                    If ccMasterId = 0 Then Continue For
                    Dim archivePath As String = _dataPaths.ArchivedDocumentsPath & HelperFunctions.ValidFileName(fileNo) & "\"
                    If Not IO.Directory.Exists(archivePath) Then IO.Directory.CreateDirectory(archivePath)
                    For Each doc In link.GetDocumentsByCCMasterID(ccMasterId, _ClientID, String.Empty)
                        uxStatus.Text = fileNo & ": " & doc.DocumentName
                        ' The loop runs on the UI thread, so the label is repainted by hand to
                        ' show progress.
                        uxStatus.Refresh()
                        HelperFunctions.DownloadDocumentFromCloud({_ClientNo, fileNo, _dataPaths.DatabasesPath}, _ClientID, ccMasterId, creds, doc.DocumentID, archivePath)
                        ' Counts each download call that returned without throwing.
                        count += 1
                    Next
                Next
            End Using
        Catch ex As Exception
            MessageBox.Show(Me, ex.Message, "Download All Documents")
        End Try
        ' Runs after a caught exception too, showing the partial count.
        uxStatus.Text = count & " documents downloaded"
    End Sub

    Private Sub uxClose_Click(sender As Object, e As EventArgs) Handles uxClose.Click
        Close()
    End Sub
End Class
