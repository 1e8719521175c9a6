Imports welteTix.Models.Credentials

Partial Public Class ccData

    ''' <summary>
    ''' Opens the DocuSign screen for the file in args (0 client no, 1 file no, 2 data path), as
    ''' ShowNexsys opens Nexsys's: the ids from
    ''' the back end, the link credentials and any stored DocuSign collaboration credentials (the
    ''' screen hides the partner login when there are none), the file's tables.
    ''' </summary>
    Public Sub ShowDocuSign(ByRef args() As String, branchName As String)
        Dim cds As LinkCredentials = welteTix.Classes.Credentials.GetLinkCredentials(args(2))
        Try
            Dim db As New DbRoutines
            db.InitializeCodebase(args(2))

            Dim clientId As Integer = 0
            Dim ccMasterId As Long = 0
            Using ccl As New ccLink.TelteNexClient
                clientId = ccl.GetClientIDByClientNo(args(0))
                ccMasterId = ccl.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim)
            End Using

            Using frm As New DocuSign
                frm.args = args
                frm.fileNo = args(1)
                frm.partner = "DocuSign"
                frm.creds = cds
                frm.credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, cds, "DocuSign")
                frm.dbEngine = db
                frm.ccMasterId = ccMasterId
                frm.clientId = clientId
                frm.docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
