Imports welteTix.Models.Credentials

Partial Public Class ccData

    ''' <summary>
    ''' Opens the Nexsys remote online notarization screen for the file in args (0 client no, 1 file
    ''' no, 2 data path), as StartHoaId opens PropLogix's: the ids from the back end, the link and
    ''' Nexsys collaboration credentials, the file's tables. Nothing opens without collaboration
    ''' credentials. The credentials and tables follow the data path, so branchName (the file
    ''' screen's branch) is not needed to find them.
    ''' </summary>
    Public Sub ShowNexsys(ByRef args() As String, branchName As String)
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

            Dim collabCredentials As StoredCredentialResponse = HelperFunctions.AuthenticateCollaborationCredentials(clientId, cds, "Nexsys")
            If collabCredentials IsNot Nothing Then
                Using frm As New Nexsys
                    frm.args = args
                    frm.fileNo = args(1)
                    frm.partner = "Nexsys"
                    frm.creds = cds
                    frm.credsCollab = collabCredentials
                    frm.dbEngine = db
                    frm.ccMasterId = ccMasterId
                    frm.clientId = clientId
                    frm.docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))
                    frm.ShowDialog()
                End Using
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

End Class
