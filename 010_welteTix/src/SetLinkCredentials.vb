''' <summary>
''' Collects and maintains the stored link credentials in a dialog that switches between three
''' layouts: an account-creation panel, a login panel and a change-password panel. The caller
''' assigns dataPath, clientNo, creds and screenPurpose before showing the form, and reads result
''' after the form hides itself. Load wires the show-password buttons, copies creds into the text
''' boxes and picks the starting layout through InitializeScreen. The button handlers then validate
''' input, call the Classes.Credentials helpers and move between layouts by calling InitializeScreen
''' again. InitializeScreen only changes what is shown, while the screenPurpose field decides where
''' a successful login leads, so the two can differ.
''' </summary>
Public Class SetLinkCredentials
    ''' <summary>
    ''' Location handed to Classes.Credentials.SaveLinkCredentials on every save.
    ''' </summary>
    Public dataPath As String = String.Empty
    ''' <summary>
    ''' Read at load to choose the first layout, and again after a successful login: InitialSetup
    ''' and ChangePassword lead on to the change-password layout, and any other value closes the
    ''' dialog.
    ''' </summary>
    Public screenPurpose As Models.Credentials.CredentialsScreenPurpose = Models.Credentials.CredentialsScreenPurpose.InitialSetup
    ''' <summary>
    ''' Sent with failed and cleared authentication reports, and as the client number in the
    ''' account-creation request.
    ''' </summary>
    Public clientNo As String = String.Empty
    ''' <summary>
    ''' Must be assigned before the form loads, because Load reads its fields straight away; the
    ''' handlers update this same object in place before saving it.
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Outcome for the caller: True only after a successful password change or a login that closes
    ''' the dialog; each failure path sets False.
    ''' </summary>
    Public result As Boolean = False

    ''' <summary>
    ''' Eye-icon buttons placed inside the right edge of each password box; each reveals its own
    ''' box's text while pressed.
    ''' </summary>
    Private uxPasswordTextBoxButtonElement As New Telerik.WinControls.UI.RadButtonElement
    Private uxPasswordNewBoxButtonElement As New Telerik.WinControls.UI.RadButtonElement
    Private uxPasswordConfirmBoxButtonElement As New Telerik.WinControls.UI.RadButtonElement


    ''' <summary>
    ''' Regular and italic copies of the password box font, built in Load, so revealing and
    ''' re-masking swap the style without changing family or size.
    ''' </summary>
    Private fontItalics As System.Drawing.Font = Nothing
    Private fontNormal As System.Drawing.Font = Nothing

    Private Sub SetLinkCredentials_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Both fonts are derived from uxPasswordTextBox and are shared by all three password
        ' boxes.
        fontNormal = New System.Drawing.Font(Me.uxPasswordTextBox.Font.FontFamily, Me.uxPasswordTextBox.Font.SizeInPoints, Drawing.FontStyle.Regular)
        fontItalics = New System.Drawing.Font(Me.uxPasswordTextBox.Font.FontFamily, Me.uxPasswordTextBox.Font.SizeInPoints, Drawing.FontStyle.Italic)

        ' Each password box gets the same setup: a borderless image-only button, press and release
        ' handlers, and a '*' mask.
        uxPasswordTextBoxButtonElement.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxPasswordTextBoxButtonElement.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        uxPasswordTextBoxButtonElement.Image = My.Resources.eye_closed

        AddHandler uxPasswordTextBoxButtonElement.MouseDown, AddressOf uxPasswordTextBoxButtonElement_MouseDown
        AddHandler uxPasswordTextBoxButtonElement.MouseUp, AddressOf uxPasswordTextBoxButtonElement_MouseUp

        uxPasswordTextBox.PasswordChar = "*"c
        uxPasswordTextBox.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {uxPasswordTextBoxButtonElement})

        uxPasswordNewBoxButtonElement.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxPasswordNewBoxButtonElement.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        uxPasswordNewBoxButtonElement.Image = My.Resources.eye_closed
        AddHandler uxPasswordNewBoxButtonElement.MouseDown, AddressOf uxPasswordNewBoxButtonElement_MouseDown
        AddHandler uxPasswordNewBoxButtonElement.MouseUp, AddressOf uxPasswordNewBoxButtonElement_MouseUp
        uxPasswordNewTextBox.PasswordChar = "*"c
        uxPasswordNewTextBox.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {uxPasswordNewBoxButtonElement})

        uxPasswordConfirmBoxButtonElement.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxPasswordConfirmBoxButtonElement.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        uxPasswordConfirmBoxButtonElement.Image = My.Resources.eye_closed
        AddHandler uxPasswordConfirmBoxButtonElement.MouseDown, AddressOf uxPasswordConfirmBoxButtonElement_MouseDown
        AddHandler uxPasswordConfirmBoxButtonElement.MouseUp, AddressOf uxPasswordConfirmBoxButtonElement_MouseUp
        uxPasswordConfirmTextBox.PasswordChar = "*"c
        uxPasswordConfirmTextBox.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {uxPasswordConfirmBoxButtonElement})


        ' Prefills from the caller's creds before the layout is chosen; the ChangePassword and
        ' Login layouts copy these fields from creds again.
        uxUserNameTextBox.Text = creds.userName
        uxPasswordTextBox.Text = creds.userPassword

        ' Uses the field value as passed in; later calls pass explicit purposes without updating
        ' the field.
        InitializeScreen(screenPurpose)
    End Sub

    Private Sub uxChangePasswordButton_Click(sender As System.Object, e As System.EventArgs) Handles uxChangePasswordButton.Click
        ' These blank checks trim, so a user name or old password made only of spaces is rejected;
        ' the new-password blank check below does not trim.
        If (Me.uxUserNameTextBox.Text.Trim = String.Empty) OrElse (Me.uxPasswordTextBox.Text.Trim = String.Empty) Then
            Me.result = False
            MessageBox.Show("User name or password can not be blank. Try again.")
        ElseIf (Me.uxPasswordNewTextBox.Text = String.Empty) OrElse (Me.uxPasswordConfirmTextBox.Text = String.Empty) Then
            Me.result = False
            MessageBox.Show("New password can not be blank.  Try again.")
        ElseIf String.Compare(Me.uxUserNameTextBox.Text, Me.creds.userName, True) = 0 Then
            If (Me.uxPasswordNewTextBox.Text = Me.uxPasswordConfirmTextBox.Text) Then
                Me.creds.userName = Me.uxUserNameTextBox.Text.Trim
                Me.creds.userPassword = Me.uxPasswordNewTextBox.Text.Trim
                ' The local save happens before the remote call, so it has already been written if
                ' that call throws.
                Classes.Credentials.SaveLinkCredentials(Me.creds, Me.dataPath)

                Classes.Credentials.ResetPasswordByEmailFromUser(Me.creds.userName, Me.creds.userPassword)

                Me.result = True
                Me.Hide()
            Else
                Me.result = False
                MessageBox.Show("New passwords do not match. Try again.")
            End If
        Else
            Me.result = False
            MessageBox.Show("Passwords can not be blank. Try again.")
        End If
    End Sub

    ''' <summary>
    ''' Checks the entered credentials with UserValidate and routes on the result. Trimmed values
    ''' are written into creds before validation, so creds holds them whether or not validation
    ''' succeeds. On success the credentials are saved, recorded failed attempts for this user are
    ''' cleared, and screenPurpose decides whether the user moves on to changing the password or the
    ''' dialog closes. On failure the error text is shown, a failed authentication is reported, and
    ''' the dialog stays open.
    ''' </summary>
    Private Sub uxLoginButton_Click(sender As System.Object, e As System.EventArgs) Handles uxLoginButton.Click

        ' Validate fields -- all must be completed

        If (Me.uxUserNameTextBox.Text.Trim = String.Empty) OrElse (Me.uxPasswordTextBox.Text.Trim = String.Empty) Then
            MessageBox.Show("All fields must be completed.")
            Exit Sub
        End If

        Me.creds.userName = Me.uxUserNameTextBox.Text.Trim()
        Me.creds.userPassword = Me.uxPasswordTextBox.Text.Trim()

        Dim validationResponse As Models.Credentials.UserValidationResponse = Classes.Credentials.UserValidate(Me.creds)

        Select Case validationResponse.Result
            Case Models.Credentials.Result.Success
                Classes.Credentials.SaveLinkCredentials(Me.creds, Me.dataPath)
                HelperFunctions.DeleteFailedAuthentication(clientNo, creds.userName)

                ' Tested against the field, not the layout last shown: after account creation the
                ' field still holds InitialSetup, and after a reset it holds ChangePassword, so
                ' either way a successful login leads to the change-password layout.
                Select Case screenPurpose
                    Case Models.Credentials.CredentialsScreenPurpose.InitialSetup, Models.Credentials.CredentialsScreenPurpose.ChangePassword
                        Me.InitializeScreen(Models.Credentials.CredentialsScreenPurpose.ChangePassword)
                    Case Else
                        Me.result = True
                        Me.Hide()
                End Select

            Case Else

                ' Only a Case Else exists, so every error value is handled the same way.
                Select Case validationResponse.Errors
                    Case Else

                        System.Windows.Forms.MessageBox.Show("Invalid User Credentials." & vbCrLf & validationResponse.ErrorDescription)

                        ' Reports the attempt with an empty third argument; result stays False and
                        ' the form stays open for another try.
                        HelperFunctions.SendFailedAuthentication(clientNo, creds.userName, String.Empty)

                        Me.result = False
                End Select

        End Select
    End Sub

    ''' <summary>
    ''' Reveal while held: the open-eye image, the regular font, and a mask character converted from
    ''' an empty string in place of '*'.
    ''' </summary>
    Private Sub uxPasswordTextBoxButtonElement_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordTextBoxButtonElement.Image = My.Resources.eye_open
        Me.uxPasswordTextBox.Font = Me.fontNormal
        Me.uxPasswordTextBox.PasswordChar = CChar(String.Empty)
    End Sub

    ''' <summary>
    ''' Release restores the closed-eye image and the '*' mask, and switches to the italic font.
    ''' </summary>
    Private Sub uxPasswordTextBoxButtonElement_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordTextBoxButtonElement.Image = My.Resources.eye_closed
        Me.uxPasswordTextBox.Font = Me.fontItalics
        Me.uxPasswordTextBox.PasswordChar = "*"c
    End Sub

    ''' <summary>
    ''' The new and confirm boxes use the same press-to-reveal pair as the old-password box, each
    ''' acting only on its own box and button.
    ''' </summary>
    Private Sub uxPasswordNewBoxButtonElement_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordNewBoxButtonElement.Image = My.Resources.eye_open
        Me.uxPasswordNewTextBox.Font = Me.fontNormal
        Me.uxPasswordNewTextBox.PasswordChar = CChar(String.Empty)
    End Sub

    Private Sub uxPasswordNewBoxButtonElement_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordNewBoxButtonElement.Image = My.Resources.eye_closed
        Me.uxPasswordNewTextBox.Font = Me.fontItalics
        Me.uxPasswordNewTextBox.PasswordChar = "*"c
    End Sub

    Private Sub uxPasswordConfirmBoxButtonElement_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordConfirmBoxButtonElement.Image = My.Resources.eye_open
        Me.uxPasswordConfirmTextBox.Font = Me.fontNormal
        Me.uxPasswordConfirmTextBox.PasswordChar = CChar(String.Empty)
    End Sub

    Private Sub uxPasswordConfirmBoxButtonElement_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs)
        Me.uxPasswordConfirmBoxButtonElement.Image = My.Resources.eye_closed
        Me.uxPasswordConfirmTextBox.Font = Me.fontItalics
        Me.uxPasswordConfirmTextBox.PasswordChar = "*"c
    End Sub

    ''' <summary>
    ''' Keeps the confirm indicator and the change button in step as the confirmation is typed. The
    ''' button is enabled only when both boxes are non-blank, their raw text is identical, and the
    ''' new-password indicator shows an image. uxPasswordNewTextBox_TextChanged sets that image only
    ''' when every strength rule passes. This mirrors the second half of that handler, so whichever
    ''' box is edited last decides the state.
    ''' </summary>
    Private Sub uxPasswordConfirmTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles uxPasswordConfirmTextBox.TextChanged
        If Me.uxPasswordConfirmTextBox.Text.Trim() <> String.Empty Then
            If Me.uxPasswordNewTextBox.Text.Trim() <> String.Empty Then
                ' Exact comparison, so 'Pass1!aa' and 'pass1!aa' do not match.
                If Me.uxPasswordConfirmTextBox.Text = Me.uxPasswordNewTextBox.Text Then
                    Me.uxConfirmPasswordPictureBox.Image = My.Resources.completed
                    Me.uxChangePasswordButton.Enabled = Me.uxNewPasswordPictureBox.Image IsNot Nothing
                Else
                    Me.uxConfirmPasswordPictureBox.Image = My.Resources.delete
                    Me.uxChangePasswordButton.Enabled = False
                End If
            Else
                Me.uxConfirmPasswordPictureBox.Image = Nothing
                Me.uxChangePasswordButton.Enabled = False
            End If
        Else
            Me.uxConfirmPasswordPictureBox.Image = Nothing
            Me.uxChangePasswordButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Rates the new password against six rules, colouring one label green or red per rule. It then
    ''' sets the strength indicator and reconciles the confirm indicator and the change button. The
    ''' strength indicator's image doubles as the pass flag that both handlers read when enabling
    ''' the button.
    ''' </summary>
    Private Sub uxPasswordNewTextBox_TextChanged(sender As Object, e As System.EventArgs) Handles uxPasswordNewTextBox.TextChanged
        If Me.uxPasswordNewTextBox.Text.Trim() <> String.Empty Then
            Dim hasNumber As Boolean = System.Text.RegularExpressions.Regex.IsMatch(Me.uxPasswordNewTextBox.Text, "[0-9]")
            Dim hasLowerLetter As Boolean = System.Text.RegularExpressions.Regex.IsMatch(Me.uxPasswordNewTextBox.Text, "[a-z]")
            Dim hasUpperLetter As Boolean = System.Text.RegularExpressions.Regex.IsMatch(Me.uxPasswordNewTextBox.Text, "[A-Z]")
            ' Anything outside ASCII letters and digits counts as special, including a space, so
            ' 'Abc def1' passes this rule but fails the no-spaces rule.
            Dim hasSpecialChar As Boolean = System.Text.RegularExpressions.Regex.IsMatch(Me.uxPasswordNewTextBox.Text, "[^a-zA-Z0-9]")
            Dim hasNoSpaces As Boolean = Not Me.uxPasswordNewTextBox.Text.Contains(" ")
            ' Length counts characters as typed, untrimmed: 'Ab1!xyz' (7) fails, while 'Abcdef1!'
            ' (8) passes all six rules.
            Dim hasLength As Boolean = Me.uxPasswordNewTextBox.Text.Length >= 8

            If hasNumber Then
                Me.uxNumberLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxNumberLabel.ForeColor = System.Drawing.Color.Red
            End If

            If hasLowerLetter Then
                Me.uxLowerLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxLowerLabel.ForeColor = System.Drawing.Color.Red

            End If

            If hasUpperLetter Then
                Me.uxUpperLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxUpperLabel.ForeColor = System.Drawing.Color.Red
            End If

            If hasSpecialChar Then
                Me.uxSpecialLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxSpecialLabel.ForeColor = System.Drawing.Color.Red
            End If
            If hasNoSpaces Then
                Me.uxSpacesLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxSpacesLabel.ForeColor = System.Drawing.Color.Red
            End If
            If hasLength Then
                Me.uxLengthLabel.ForeColor = System.Drawing.Color.Green
            Else
                Me.uxLengthLabel.ForeColor = System.Drawing.Color.Red

            End If

            ' Cleared first so the indicator appears only when all six checks below hold.
            Me.uxNewPasswordPictureBox.Image = Nothing

            If hasNumber Then
                If hasLowerLetter Then
                    If hasUpperLetter Then
                        If hasSpecialChar Then
                            If hasNoSpaces Then
                                If hasLength Then
                                    Me.uxNewPasswordPictureBox.Image = My.Resources.completed
                                End If
                            End If
                        End If
                    End If
                End If
            End If

            ' Re-checks the confirmation because editing this box can make an earlier match stale;
            ' the button needs both the strength image and an exact match.
            If Me.uxPasswordConfirmTextBox.Text.Trim() <> String.Empty Then
                ' The False argument makes this comparison case-sensitive.
                If String.Compare(Me.uxPasswordNewTextBox.Text, Me.uxPasswordConfirmTextBox.Text, False) = 0 Then
                    Me.uxConfirmPasswordPictureBox.Image = My.Resources.completed
                    Me.uxChangePasswordButton.Enabled = Me.uxNewPasswordPictureBox.Image IsNot Nothing
                Else
                    Me.uxConfirmPasswordPictureBox.Image = My.Resources.delete
                    Me.uxChangePasswordButton.Enabled = False
                End If
            Else
                Me.uxConfirmPasswordPictureBox.Image = Nothing
                Me.uxChangePasswordButton.Enabled = False
            End If

        Else
            ' Blank or whitespace-only new text fails every rule and disables the button; a
            ' non-blank confirmation is then flagged as a mismatch.
            Me.uxNumberLabel.ForeColor = System.Drawing.Color.Red
            Me.uxLowerLabel.ForeColor = System.Drawing.Color.Red
            Me.uxUpperLabel.ForeColor = System.Drawing.Color.Red
            Me.uxSpecialLabel.ForeColor = System.Drawing.Color.Red
            Me.uxSpacesLabel.ForeColor = System.Drawing.Color.Red
            Me.uxLengthLabel.ForeColor = System.Drawing.Color.Red
            Me.uxNewPasswordPictureBox.Image = Nothing
            Me.uxChangePasswordButton.Enabled = False

            If Me.uxPasswordConfirmTextBox.Text.Trim() <> String.Empty Then
                Me.uxConfirmPasswordPictureBox.Image = My.Resources.delete
            Else
                Me.uxConfirmPasswordPictureBox.Image = Nothing
            End If
        End If


    End Sub

    ''' <summary>
    ''' Creates an account from an e-mail address, first name and last name. An e-mail that already
    ''' exists can be taken over after confirmation, going straight to login with a blank password.
    ''' Otherwise the details are posted as JSON. If the service reports success, the e-mail becomes
    ''' the stored user name with an empty password and the login layout is shown so the emailed
    ''' temporary password can be entered. screenPurpose is left unchanged, so the following login
    ''' leads to the change-password layout.
    ''' </summary>
    Private Sub uxCreateAccount_Click(sender As System.Object, e As System.EventArgs) Handles uxCreateAccount.Click

        If (Me.uxUserEmailTextBox.Text.Trim() = String.Empty) OrElse (Me.uxFirstNameTextBox.Text.Trim = String.Empty) OrElse (Me.uxLastNameTextBox.Text.Trim = String.Empty) Then
            MessageBox.Show("All fields must be completed.")
            Exit Sub
        End If

        ' Created before the Try so it is in scope throughout the method.
        Dim response = New Response

        Try
            ' check if already exists
            If Classes.Credentials.DoesActiveUserExist(Me.uxUserEmailTextBox.Text.Trim) = True Then
                If MessageBox.Show(Me.uxUserEmailTextBox.Text.Trim & " already exists. Continue?", "Already Exists", MessageBoxButtons.YesNo) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                Else
                    Me.creds.userName = Me.uxUserEmailTextBox.Text.Trim()
                    Me.creds.userPassword = String.Empty
                    Me.InitializeScreen(Models.Credentials.CredentialsScreenPurpose.Login)
                End If
            Else

                Dim httpWReq As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("user/sponsorSettlementAgent"))
                httpWReq.Method = "POST"
                ' Timeout is in milliseconds, so the request waits up to 60 seconds.
                httpWReq.Timeout = 60000
                httpWReq.ContentType = "application/json"
                ' ServicePointManager settings are process-wide, so this protocol choice also
                ' applies to requests made later elsewhere in the application.
                System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls Or Net.SecurityProtocolType.Tls11 Or Net.SecurityProtocolType.Tls12
                Dim settlementAgentRequest = New SettlementAgentRequest()
                With settlementAgentRequest
                    .clientNo = Me.clientNo
                    .emailAddress = Me.uxUserEmailTextBox.Text.Trim
                    .firstName = Me.uxFirstNameTextBox.Text.Trim
                    .lastName = Me.uxLastNameTextBox.Text.Trim
                    ' Sent empty; the success message below tells the user a temporary password
                    ' has been emailed.
                    .password = String.Empty
                End With

                Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer()
                serializer.MaxJsonLength = Int32.MaxValue
                Dim json = serializer.Serialize(settlementAgentRequest)
                Dim data As Byte() = System.Text.Encoding.UTF8.GetBytes(json)
                ' Length is the UTF-8 byte count, not the character count: a name containing 'é'
                ' adds two bytes for that one character.
                httpWReq.ContentLength = data.Length

                Using stream = httpWReq.GetRequestStream()
                    stream.Write(data, 0, data.Length)
                End Using

                ' GetResponse raises a WebException for error status codes, which lands in the
                ' Catch below.
                Using reader As New System.IO.StreamReader(httpWReq.GetResponse().GetResponseStream())
                    Dim r = reader.ReadToEnd()
                    response = serializer.Deserialize(Of Response)(r)
                End Using

                ' Both a service-reported failure and an exception close the dialog with result
                ' False and report a failed authentication for the e-mail.
                If Not response.success Then
                    ' there was a problem creating the user
                    MessageBox.Show("Could not create Closers' Link Account" & vbCrLf & response.ErrorMessage)
                    HelperFunctions.SendFailedAuthentication(clientNo, Me.uxUserEmailTextBox.Text.Trim, String.Empty)

                    Me.result = False
                    Me.Hide()
                Else
                    ' the user was created so save the credentials
                    Me.creds.userName = Me.uxUserEmailTextBox.Text.Trim
                    ' The stored password stays empty until the user logs in with the emailed one.
                    Me.creds.userPassword = String.Empty
                    Classes.Credentials.SaveLinkCredentials(Me.creds, Me.dataPath)
                    HelperFunctions.DeleteFailedAuthentication(clientNo, creds.userName)

                    MessageBox.Show("A temporary password has been emailed to " & Me.creds.userName & ". Please enter this password and change it.")

                    ' now change your password
                    Me.InitializeScreen(Models.Credentials.CredentialsScreenPurpose.Login)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Could not create Closers' Link Account" & vbCrLf & ex.Message)
            HelperFunctions.SendFailedAuthentication(clientNo, Me.uxUserEmailTextBox.Text.Trim, String.Empty)

            Me.result = False
            Me.Hide()
        End Try
    End Sub

    ''' <summary>
    ''' Switches the visible panels and resizes the form for one of three layouts; any other value
    ''' leaves the form as it is. It never changes the screenPurpose field.
    ''' </summary>
    Private Sub InitializeScreen(screenPurpose1 As Models.Credentials.CredentialsScreenPurpose)
        Select Case screenPurpose1
            Case Models.Credentials.CredentialsScreenPurpose.InitialSetup
                Me.uxInitialPanel.Visible = True
                Me.uxCredentialsPanel.Visible = False
                Me.uxButtonsPanel.Visible = False
                Me.uxChangePasswordPanel.Visible = False

                ' Height is the title bar plus the visible panel plus a 10-pixel margin.
                Me.Height = Me.FormElement.TitleBar.Size.Height + Me.uxInitialPanel.Height + 10
            Case Models.Credentials.CredentialsScreenPurpose.ChangePassword
                Me.uxUserEmailTextBox.Text = String.Empty
                Me.uxFirstNameTextBox.Text = String.Empty
                Me.uxLastNameTextBox.Text = String.Empty

                Me.uxInitialPanel.Visible = False
                Me.uxUserNameTextBox.Text = Me.creds.userName
                ' Read-only so that the user name checked by uxChangePasswordButton_Click stays
                ' the one just validated.
                Me.uxUserNameTextBox.ReadOnly = True

                ' After a successful login, creds holds the validated password, so the
                ' previous-password box comes already filled.
                Me.uxPasswordTextBox.Text = Me.creds.userPassword
                Me.uxPasswordLabel.Text = "Previous Password:"

                Me.uxCredentialsPanel.Visible = True
                Me.uxButtonsPanel.Visible = False
                Me.uxChangePasswordPanel.Visible = True

                Me.Height = Me.FormElement.TitleBar.Size.Height + Me.uxChangePasswordPanel.Location.Y + Me.uxChangePasswordPanel.Height + 10
            Case Models.Credentials.CredentialsScreenPurpose.Login
                Me.uxUserEmailTextBox.Text = String.Empty
                Me.uxFirstNameTextBox.Text = String.Empty
                Me.uxLastNameTextBox.Text = String.Empty

                Me.uxInitialPanel.Visible = False
                Me.uxUserNameTextBox.Text = Me.creds.userName

                Me.uxPasswordTextBox.Text = Me.creds.userPassword
                Me.uxPasswordLabel.Text = "Password:"
                Me.uxCredentialsPanel.Visible = True
                ' Overwritten below; only the last Height assignment in this case takes effect.
                Me.Height = Me.uxCredentialsPanel.Height

                Me.uxButtonsPanel.Visible = True

                ' Clearing non-empty boxes raises their TextChanged handlers, which reset the rule
                ' labels and disable the change button.
                Me.uxPasswordNewTextBox.Text = String.Empty
                Me.uxPasswordConfirmTextBox.Text = String.Empty
                Me.uxChangePasswordPanel.Visible = False
                Me.Height = Me.FormElement.TitleBar.Size.Height + Me.uxCredentialsPanel.Height + Me.uxButtonsPanel.Height + 10
        End Select
    End Sub

    ''' <summary>
    ''' Requests an emailed temporary password for the stored user name, then blanks and saves the
    ''' stored password and shows the login layout. screenPurpose is set to ChangePassword first, so
    ''' logging in with the temporary password leads directly to the change-password layout.
    ''' </summary>
    Private Sub uxResetPasswordLabel_Click(sender As System.Object, e As System.EventArgs) Handles uxResetPasswordLabel.Click
        Classes.Credentials.ResetPasswordByEmail(Me.creds.userName)
        MessageBox.Show("A new temporary password has been emailed to " & Me.creds.userName & ". Please enter this password to continue.")
        Me.uxResetPasswordLabel.Visible = False

        Me.creds.userPassword = String.Empty
        Classes.Credentials.SaveLinkCredentials(Me.creds, Me.dataPath)
        Me.screenPurpose = Models.Credentials.CredentialsScreenPurpose.ChangePassword
        Me.InitializeScreen(Models.Credentials.CredentialsScreenPurpose.Login)
    End Sub
End Class
