' A dialog edits one of two kinds of login, picked by whichCredentials before it is shown. Load
' copies the stored user name and password into the text boxes and hides the fields that kind does
' not use. Save copies the trimmed input back, sets cancel to False and hides the form. When the
' user closes the form it is hidden instead, so the instance and its public fields stay readable
' afterwards.
Imports welteTix.Models.Credentials
Imports dalreZa
Imports CALMENO.DAL.EDMX

Public Class SetCredentials

    ''' <summary>
    ''' In case 0, Load reads this object and Save writes to it, so it must be set before the form
    ''' is shown. Save changes this same object rather than replacing it.
    ''' </summary>
    Public creds As LinkCredentials = Nothing
    ''' <summary>
    ''' Load in case 1 reads Credential from this, so it must be set with a Credential. Save
    ''' replaces it with a fresh instance, so callers must read this field after the dialog returns.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Starts True and only a completed Save sets it False, so a dismissed dialog reports True.
    ''' </summary>
    Public cancel As Boolean = True
    ''' <summary>
    ''' A value other than 0 or 1 leaves the controls as designed, and Save then only clears cancel.
    ''' </summary>
    Public whichCredentials As Integer = 0
    Public partner As String = String.Empty

    Private Sub SetCredentials_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Select Case whichCredentials
            Case 0
                uxDescriptionLabel.Text = "Please set your Closers' Link Credentials"
                uxUserNameTextBox.Text = creds.userName
                uxPasswordTextBox.Text = creds.userPassword
                uxEmailTextBox.Text = String.Empty
                uxAgentNumberTextBox.Text = String.Empty
                uxEmailTextBox.Visible = False
                uxEmailLabel.Visible = False
                uxAgentNumberTextBox.Visible = False
                uxAgentNumberLabel.Visible = False
            Case 1
                uxUserNameTextBox.Text = credsCollab.Credential.CollabUserName
                uxPasswordTextBox.Text = credsCollab.Credential.CollabPassword
                uxEmailTextBox.Text = String.Empty
                uxAgentNumberTextBox.Text = String.Empty
                ' Partners that match neither branch keep the email and agent number fields
                ' visible.
                Select Case partner
                    Case "Ernst"
                        uxDescriptionLabel.Text = "Please set your Ernst Credentials"
                        uxAgentNumberTextBox.Visible = False
                        uxAgentNumberLabel.Visible = False
                        uxEmailTextBox.Visible = False
                        uxEmailLabel.Visible = False
                    Case Else
                        uxDescriptionLabel.Text = "Please set your " & partner & " Credentials"
                End Select

        End Select

    End Sub

    Private Sub uxSaveCredentialsButton_Click(sender As Object, e As EventArgs) Handles uxSaveCredentialsButton.Click

        Select Case whichCredentials
            Case 0
                creds.userName = uxUserNameTextBox.Text.Trim
                creds.userPassword = uxPasswordTextBox.Text.Trim
            Case 1
                If partner = "TheFund" Then
                    ' msg1 keeps the bare header. If any check appends to msg, the two differ and
                    ' the missing fields are listed. For example, an empty password alone shows
                    ' the header plus " Password".
                    Dim msg = "Please enter below fields" & vbCrLf
                    Dim msg1 = "Please enter below fields" & vbCrLf
                    If uxUserNameTextBox.Text.Trim = String.Empty Then
                        msg &= " UserName " & vbCrLf
                    End If
                    If uxPasswordTextBox.Text.Trim = String.Empty Then
                        msg &= " Password" & vbCrLf
                    End If
                    If uxEmailTextBox.Text.Trim = String.Empty Then
                        msg &= " TheFund Member ID " & vbCrLf
                    End If
                    If msg <> msg1 Then
                        MessageBox.Show(msg)
                        Exit Sub
                    End If
                End If

                ' Always builds a new object, so nothing from the incoming credential survives
                ' except what the boxes now hold.
                credsCollab = New StoredCredentialResponse
                credsCollab.Credential = New ccLink.tblCollaborationUserCredential
                credsCollab.Credential.CollabUserName = uxUserNameTextBox.Text.Trim
                credsCollab.Credential.CollabPassword = uxPasswordTextBox.Text.Trim
                credsCollab.Credential.APIKey = String.Empty
                Select Case partner
                    Case "WestcorTitleSearch"
                        credsCollab.Credential.APIKey = uxEmailTextBox.Text & "," & uxAgentNumberTextBox.Text
                    Case "FedEx"
                        credsCollab.Credential.APIKey = uxEmailTextBox.Text & "~" & uxAgentNumberTextBox.Text
                    Case "TheFund", "Integrity Lien Search", "ILS", "EntrustPropertyResearch", "TargetLien", "AbramowitzPropertyResearch", "GarbeTix",
                         "SafeEscrow", "PDR", "NextDeal"
                        credsCollab.Credential.APIKey = uxEmailTextBox.Text.Trim
                End Select

        End Select

        cancel = False
        Me.Hide()

    End Sub

    Private Sub SetCredentials_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Only user-initiated closes are blocked. A close from code or from application shutdown
        ' goes ahead.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If

    End Sub


    Private Sub uxEmailTextBox_Enter(sender As Object, e As EventArgs) Handles uxEmailTextBox.Enter

        ' The tooltip is attached only for this partner, but once set it stays attached for later
        ' visits.
        If partner = "TheFund" Then
            ToolTip1.IsBalloon = True
            ToolTip1.InitialDelay = 0
            ToolTip1.ShowAlways = True
            ToolTip1.SetToolTip(uxEmailTextBox, "Please enter Member ID followed by Branch Code")
        End If
    End Sub
    Private Sub uxPasswordCheckBox_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxPasswordCheckBox.ToggleStateChanged

        ' Off masks the password with the system character, and any other state shows it in plain
        ' text.
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            uxPasswordTextBox.UseSystemPasswordChar = True
        Else
            uxPasswordTextBox.UseSystemPasswordChar = False
            uxPasswordTextBox.PasswordChar = String.Empty
        End If

    End Sub

    ''' <summary>
    ''' Same masking toggle, applied to the agent number box.
    ''' </summary>
    Private Sub uxFedExPassword_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxFedExPassword.ToggleStateChanged

        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            uxAgentNumberTextBox.UseSystemPasswordChar = True
        Else
            uxAgentNumberTextBox.UseSystemPasswordChar = False
            uxAgentNumberTextBox.PasswordChar = String.Empty
        End If

    End Sub

End Class
