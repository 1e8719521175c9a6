' Gets a partner's stored collaboration credentials and checks that the fields that partner needs
' are filled in. If they are not, it opens a modal dialog so the user can fix them, saves the
' edits, and checks again. The authenticate method drives this, and the change method owns the
' dialog and the save. The two share the same StoredCredentialResponse object: its Result and
' Credential fields decide each step, and a cancel marks Result so the second check fails.
Imports welteTix.Models.Credentials
Imports dalreZa
Public Class CredsHelper
    ''' <summary>
    ''' Returns the usable response, or Nothing after telling the user what is still wrong. Each
    ''' case checks twice, once before and once after the edit dialog. Comparing with String.Empty
    ''' in VB also treats a Nothing field as empty, so missing and blank values both fail.
    ''' </summary>
    Public Shared Function AuthenticateCollaborationCredentials(clientId As Integer, creds As LinkCredentials, partner As String) As StoredCredentialResponse
        Dim credsCollab As StoredCredentialResponse = Nothing
        Try
            ' The fetch happens before the partner check, so a failure here jumps straight to the
            ' Catch, and Nothing is returned.
            credsCollab = APIFunctions.GetStoredCredentials(clientId, creds, partner)
            ' There is no Case Else, so a partner string that matches none of these labels is
            ' returned exactly as fetched, with no field check and no dialog.
            Select Case partner
                Case "WestcorTitleSearch"
                    ' For this partner, an API key consisting of just a comma counts as missing,
                    ' the same as an empty one. When Result is nonzero, OrElse stops before any
                    ' Credential field is read.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.APIKey = "," OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    ' The same test is repeated after the dialog. If the user cancelled, Result is
                    ' now 1, so this test fails and the method returns Nothing with a message
                    ' instead of the incomplete credentials.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.APIKey = "," OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name or Password.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "TheFund"
                    ' Here the API key, the user name and the password must all be non-empty
                    ' before the dialog is skipped.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the Member Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "RedVisionTitleSearch"
                    ' Only the user name and the password are required here; an empty API key
                    ' passes.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Originator Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                ' Two label strings select this case, so either spelling of the partner gets the
                ' same three-field rule.
                Case "Integrity Lien Search", "ILS"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Customer Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Customer Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                ' These seven partner strings share one rule: only the user name and the password
                ' are required.
                Case "JALROVIO", "OldRepublicTitleSearch", "ProLienSearch", "PropLogix", "EPN", "IndependenceTitleSearch", "FirstNationalTitleSearch"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name or Password.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "TitleWave", "EntrustPropertyResearchTitleSearch"
                    ' Only the user name is required, so an empty password or API key still passes
                    ' both checks.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "reQuire"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "NotaryLoop"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "CSC"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name or Password.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "Exacta Lien Search"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "FirstNational"
                    ' The first test needs the user name, the password and the API key, but the
                    ' second test below only checks Result and the user name. So after a saved
                    ' edit, an empty password or API key is still returned.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty OrElse credsCollab.Credential.APIKey = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "GarbeTix"
                    ' The password is required to skip the dialog, but the final check only tests
                    ' Result and the user name.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "CATIC"
                    ' Same split as above: the password is needed to skip the dialog, but not to
                    ' pass the final check.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "PDR"
                    ' The API key, the user name and the password are all required, both before
                    ' and after the dialog.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Customer Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "NextDeal"
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.APIKey = String.Empty OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Customer Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
                Case "Ernst"
                    ' Only the user name and the password are checked here; the API key is not
                    ' tested.
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                    If credsCollab.Result <> 0 OrElse credsCollab.Credential.CollabUserName = String.Empty OrElse credsCollab.Credential.CollabPassword = String.Empty Then
                        credsCollab = Nothing
                        MessageBox.Show("There is still a problem with the User Name/Password/Customer Id.", "Invalid Collaboration Credentials", MessageBoxButtons.OK)
                    End If
            End Select
        Catch ex As Exception
            ' Any exception is caught here, including one from reading a field when Credential is
            ' Nothing and Result is 0. The method then returns whatever credsCollab held at that
            ' moment, which may be the unchecked fetched response.
            MessageBox.Show(ex.Message.ToString, "AuthenticateCollaborationCredentials")
        End Try
        ' The result is Nothing when the fetch threw or the final check failed; otherwise it is
        ' the fetched or edited response.
        Return credsCollab
    End Function
    ''' <summary>
    ''' Shows the credential dialog for the partner, takes back the edited response, and saves it. A
    ''' cancel sets Result to 1 on the passed object so the caller's recheck fails. The return value
    ''' is what the caller uses from here on.
    ''' </summary>
    Public Shared Function ChangeCollaborationCredentials(clientId As Integer, creds As LinkCredentials, credsCollab As StoredCredentialResponse, partner As String) As StoredCredentialResponse
        ' With no Credential object there is nothing to edit. The input comes back untouched, so a
        ' nonzero Result still makes the caller return Nothing.
        If credsCollab.Credential IsNot Nothing Then
            Using frm As New SetCredentials
                frm.creds = creds
                frm.credsCollab = credsCollab
                frm.whichCredentials = 1
                frm.partner = partner
                ' ShowDialog is modal and blocks until the form closes. The form's cancel and
                ' credsCollab members are read only after it closes.
                frm.ShowDialog()
                If Not frm.cancel Then
                    credsCollab = frm.credsCollab
                    ' If the save reports failure, the dialog opens again with the values just
                    ' entered, so the user can correct them and try another save.
                    If Not APIFunctions.SaveStoredCredentials(clientId, creds, credsCollab, partner) Then
                        ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
                    End If
                Else
                    ' This mutates the caller's own response object. For example, a fetched Result
                    ' of 0 with an empty user name becomes 1 here, and the caller's second test
                    ' then fails.
                    credsCollab.Result = 1
                End If
            End Using
        End If
        ' Returns either the edited response taken from the form or the original object, possibly
        ' with Result set to 1.
        Return credsCollab
    End Function
End Class
