' A dialog for editing a client's Simplifile credentials: Load fills the fields from a stored
' connected credential, and Save builds a new credential and stores it. The stored API key packs
' the service URL and organization ID as "URL~orgId". Load splits that key, and Save rejoins it
' using the URL kept in a field between the two events. Save and Load read clientId, creds and
' credsCollab as they were set on the form.
Imports welteTix.Models

Public Class SimplifileConfigurationForm
    Public clientId As Integer = 0
    Public creds As Models.Credentials.LinkCredentials
    Public credsCollab As Models.Credentials.StoredCredentialResponse
    Dim URL As String

    Private Sub SimplifileConfigurationForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If (Not credsCollab Is Nothing) Then
            ' Fields are filled only from a connected credential; otherwise they stay blank.
            If (credsCollab.Credential IsNot Nothing AndAlso credsCollab.Result = Models.Credentials.AgentConnectionsResult.Connected) Then
                Dim tokens As String() = credsCollab.Credential.APIKey.Split("~"c)
                ' Only a key with exactly two parts is used, so "u~42" gives URL "u" and
                ' organization "42". A key with an extra "~" leaves both unset, and the fetch
                ' below supplies the URL.
                If (Not tokens Is Nothing AndAlso tokens.Length = 2) Then
                    URL = tokens(0)
                    uxOrganizationIdTextBox.Text = tokens(1)
                End If
                uxUserNameTextBox.Text = credsCollab.Credential.CollabUserName
                uxPasswordTextBox.Text = credsCollab.Credential.CollabPassword
            End If
        End If

        ' Without a usable stored address, fetch one so Save still writes a URL before the "~".
        If (String.IsNullOrEmpty(URL)) Then
            ' The response is deserialized as a JSON string rather than used raw.
            URL = Newtonsoft.Json.JsonConvert.DeserializeObject(Of String)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Simplifile/GetURL", ""))
        End If
    End Sub

    Private Sub uxCancelButton_Click(sender As Object, e As EventArgs) Handles uxCancelButton.Click
        Close()
    End Sub

    Private Sub uxSaveButton_Click(sender As Object, e As EventArgs) Handles uxSaveButton.Click
        Try
            ' A fresh response replaces any loaded one, so only the three values set below are
            ' passed on.
            credsCollab = New Models.Credentials.StoredCredentialResponse
            credsCollab.Credential = New ccLink.tblCollaborationUserCredential
            credsCollab.Credential.CollabUserName = uxUserNameTextBox.Text
            credsCollab.Credential.CollabPassword = uxPasswordTextBox.Text
            credsCollab.Credential.APIKey = URL + "~" + uxOrganizationIdTextBox.Text
            APIFunctions.SaveStoredCredentials(clientId,
                                                 creds,
                                                 credsCollab,
                                                 "Simplifile")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Runs even when saving threw, so the dialog closes after the error message.
        Me.Close()
    End Sub

    Private Sub uxShowPasswordCheckBox_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxShowPasswordCheckBox.ToggleStateChanged
        ' On unmasks the password; any other toggle state restores the "*" mask.
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            uxPasswordTextBox.PasswordChar = CChar(String.Empty)
        Else
            uxPasswordTextBox.PasswordChar = "*"c
        End If
    End Sub
End Class
