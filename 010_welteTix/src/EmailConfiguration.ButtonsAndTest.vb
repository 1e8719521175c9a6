' Handles the email configuration form's editor toggles, image insertion, save, cancel, test and
' close events. Turning the signature or confidentiality radio button off writes the editor
' contents as RTF into signatureText or confidentialityText, clears the editor and resets the
' toolbar to the company default font. A change on the confidentiality button loads
' confidentialityText back into the editor. The test button sends one message to the personal
' address and then one to the company address, through EASendMail with a stored OAuth token when
' modern authentication is checked, or otherwise through MailBee with the form's SMTP server
' fields. currentBranch and branches hold the OAuth tokens shared by both tests, and are saved
' whenever a token is refreshed.
Imports dalreZa
Imports TXTextControl
Imports EASendMail

Partial Public Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' ToggleStateChanging runs before the change, so an OldValue of On means the editor still
    ''' holds the signature. It is saved before Clear, or it would be lost. The toolbar is then set
    ''' from the company defaults so the next text starts in that font; if FontsMargins is Nothing,
    ''' the editor is still cleared but the toolbar keeps its current state.
    ''' </summary>
    Private Sub uxSignatureRadioButton_ToggleStateChanging(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxSignatureRadioButton.ToggleStateChanging
        If args.OldValue = Telerik.WinControls.Enumerations.ToggleState.On Then
            txt1.Save(signatureText, StringStreamType.RichTextFormat)
            txt1.Clear()
            txt1.Text = String.Empty
            If companyOptions.FontsMargins IsNot Nothing Then
                FontNameDropDown.SelectedValue = companyOptions.FontsMargins.TextFontName
                FontSizeDropDown.Text = CStr(companyOptions.FontsMargins.TextFontSize)
                BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontBold)
                ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontItalic)
                UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontUnderline)
                StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontStrikethru)
                ' FromWin32 reads the stored integer as a Win32 COLORREF in 0x00BBGGRR order, so a
                ' stored 255 gives red and 16711680 gives blue.
                txt1.Selection.ForeColor = ColorTranslator.FromWin32(companyOptions.FontsMargins.TextForeColor)
                txt1.Selection.TextBackColor = Color.White
            End If
        End If
    End Sub

    ''' <summary>
    ''' No check of the new state is made, so this runs on every state change. Text that
    ''' HelperFunctions.IsRTFText rejects is set as plain text; anything else is loaded as RTF.
    ''' </summary>
    Private Sub uxConfidentialityRadioButton_ToggleStateChanged(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxConfidentialityRadioButton.ToggleStateChanged
        If Not HelperFunctions.IsRTFText(confidentialityText) Then
            txt1.Text = confidentialityText
        Else
            txt1.Load(confidentialityText, StringStreamType.RichTextFormat)
        End If
        SyncToolbarControlsTextControl()
    End Sub

    ''' <summary>
    ''' Same save, clear and reset as the signature handler, but for confidentialityText.
    ''' </summary>
    Private Sub uxConfidentialityRadioButton_ToggleStateChanging(ByVal sender As Object, ByVal args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxConfidentialityRadioButton.ToggleStateChanging
        If args.OldValue = Telerik.WinControls.Enumerations.ToggleState.On Then
            txt1.Save(confidentialityText, StringStreamType.RichTextFormat)
            txt1.Clear()
            txt1.Text = String.Empty
            If companyOptions.FontsMargins IsNot Nothing Then
                FontNameDropDown.SelectedValue = companyOptions.FontsMargins.TextFontName
                FontSizeDropDown.Text = CStr(companyOptions.FontsMargins.TextFontSize)
                ' Convert.ToInt32 maps True to 1 and False to 0, which match the ToggleState
                ' values On and Off; Math.Abs leaves both unchanged.
                BoldToggleButton.ToggleState = Math.Abs(System.Convert.ToInt32(companyOptions.FontsMargins.TextFontBold))
                ItalicToggleButton.ToggleState = Math.Abs(System.Convert.ToInt32(companyOptions.FontsMargins.TextFontItalic))
                UnderlineToggleButton.ToggleState = Math.Abs(System.Convert.ToInt32(companyOptions.FontsMargins.TextFontUnderline))
                StrikeThruToggleButton.ToggleState = Math.Abs(System.Convert.ToInt32(companyOptions.FontsMargins.TextFontStrikethru))
                txt1.Selection.ForeColor = ColorTranslator.FromWin32(companyOptions.FontsMargins.TextForeColor)
                txt1.Selection.TextBackColor = Color.White
            End If
        End If
    End Sub

    Private Sub ImageButton_Click(sender As Object, e As EventArgs) Handles ImageButton.Click
        ' No filter is set, so any existing file can be picked; Using disposes the dialog whether
        ' or not a file was chosen.
        Using ofd = New OpenFileDialog()
            ofd.AddExtension = True
            ofd.CheckFileExists = True
            ofd.CheckPathExists = True
            ofd.Title = "Select Image to Insert"
            ofd.Multiselect = False
            If ofd.ShowDialog() = DialogResult.OK Then
                Dim img = New TXTextControl.Image()
                img.FileName = ofd.FileName
                ' The image is placed at the caret, with both its screen location and its text
                ' position taken from the current input position.
                img.Location = txt1.InputPosition.Location
                txt1.Images.Add(img, txt1.InputPosition.TextPosition)
            End If
        End Using
    End Sub

    Private Sub uxSaveButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uxSaveButton.Click
        ' The form stays open when SaveSettings returns False, so the user can correct the
        ' settings and try again.
        If SaveSettings() Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub uxCancelButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxCancelButton.Click
        ' The FormClosing handler prompts only when DialogResult is Cancel, so the result is set
        ' to None before closing.
        Me.DialogResult = DialogResult.None
        Me.Close()
    End Sub

    ''' <summary>
    ''' The personal and company tests run one after the other, each with its own checks and
    ''' messages, so a blank or failed personal test does not stop the company test. The exceptions
    ''' are the two Exit Sub calls, which end the whole handler.
    ''' </summary>
    Private Sub uxTestButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxTestButton.Click
        Dim sent = False
        If uxEmailPersonalTextBox.Text.Trim <> String.Empty Then
            If Not IsValidEmail(uxEmailPersonalTextBox.Text.Trim()) Then
                MessageBox.Show(uxEmailPersonalTextBox.Text.Trim() & " is not a valid email address. Skipping...")
            Else
                Try
                    If IsValidEmail(uxEmailPersonalTextBox.Text.Trim) = False Then
                        MessageBox.Show(uxEmailPersonalTextBox.Text.Trim() & " is not a valid email address. Skipping...")
                    ElseIf uxModernAuth.IsChecked Then
                        ' Exit Sub here also skips the company test, because modern authentication
                        ' cannot work without a stored token.
                        If String.IsNullOrEmpty(currentBranch.OAuthToken) Then
                            MsgBox("Please set up Modern authentication in configuration")
                            Exit Sub
                        End If
                        ' A new wrapper is made for every test and kept in _oauthWrapper; its
                        ' AccessToken stays unset unless the refresh below runs.
                        _oauthWrapper = New oAuthWrapper(OauthProvider.CreateMsOffice365Provider)
                        _oauthWrapper.Provider.UserEmail = uxEmailPersonalTextBox.Text.Trim
                        ' A refresh writes the new access token, refresh token and expiry back to
                        ' currentBranch and saves all branches, so later sends reuse them. The
                        ' expiry is the token timestamp plus its lifetime, so a token issued at
                        ' 10:00:00 with 3600 seconds expires at 11:00:00.
                        If _oauthWrapper.isTokenExpired(currentBranch.OAuthExpires) Then
                            _oauthWrapper.Provider.RefreshToken = currentBranch.OAuthRefreshToken
                            _oauthWrapper.RefreshAccessToken()
                            currentBranch.OAuthToken = _oauthWrapper.Provider.AccessToken
                            currentBranch.OAuthRefreshToken = _oauthWrapper.Provider.RefreshToken
                            currentBranch.OAuthExpires = _oauthWrapper.Provider.AccessTokenTimeStamp.AddSeconds(_oauthWrapper.Provider.TokenExpiresInSeconds)
                            dalreZa.Branches.SaveSettings(branches)
                        End If

                        ' VB string equality treats Nothing and "" alike. A wrapper token that was
                        ' never refreshed therefore falls back to the stored branch token. A port
                        ' box that is not numeric makes CInt throw, and the general Catch below
                        ' reports it.
                        Dim oSmtp As SmtpServer = oAuthHelper.GetEmailServer(uxEmailPersonalTextBox.Text.Trim, CStr(IIf(_oauthWrapper.Provider.AccessToken = String.Empty, currentBranch.OAuthToken, _oauthWrapper.Provider.AccessToken)), CInt(uxModAuthType.SelectedValue), CInt(uxModAuthPort.Text))

                        Dim msg As New SmtpMail(EASendMailLicenseKey)
                        msg.From = uxEmailPersonalTextBox.Text.Trim
                        ' When the From address differs, ignoring case, from the OAuth account
                        ' address, it becomes ReplyTo. The message is then sent from the account
                        ' address.
                        If String.Compare(msg.From.Address, _oauthWrapper.Provider.UserEmail, True) <> 0 Then
                            msg.ReplyTo = msg.From
                            msg.From = _oauthWrapper.Provider.UserEmail
                        End If

                        msg.TextBody = "Message to test Closers' Choice Email Settings"
                        msg.Subject = "Test Message from Closers' Choice"
                        msg.To = uxEmailPersonalTextBox.Text.Trim

                        Dim oSmtpClient As New SmtpClient()
                        ' The EASendMail client logs to the same file as the MailBee branch, but
                        ' no earlier log is deleted here first.
                        oSmtpClient.LogFileName = dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt"
                        oSmtpClient.SendMail(oSmtp, msg)
                        ' This line is reached only if SendMail did not throw; EASendMail reports
                        ' failure by exception rather than by a return value.
                        sent = True
                    Else
                        Dim smtp As MailBee.SmtpMail.Smtp = New MailBee.SmtpMail.Smtp(MailBeeLicenseKey)
                        ' The old log is deleted before logging is turned on, so the log form
                        ' shows only this attempt.
                        If IO.File.Exists(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt") Then
                            IO.File.Delete(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt")
                        End If
                        smtp.Log.Enabled = True
                        smtp.Log.Filename = dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt"
                        Dim server As MailBee.SmtpMail.SmtpServer = New MailBee.SmtpMail.SmtpServer(uxSmtpServerTextBox.Text.Trim, CInt(uxSmtpPortTextBox.Text.Trim), 1)
                        ' The spin value is multiplied by 1000, so a value of 30 gives a timeout
                        ' of 30000.
                        server.Timeout = CInt(uxTimeoutSpinButton.Value * 1000)
                        ' Credentials are sent only when the personal authentication box is on.
                        ' The user name is trimmed but the password is used exactly as typed,
                        ' including any spaces.
                        If uxAuthenticationPersonalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            server.AccountName = uxAuthenticationUserPersonalTextBox.Text.Trim
                            server.Password = uxAuthenticationPasswordPersonalTextBox.Text
                            server.AuthMethods = MailBee.AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(uxEmailPersonalTextBox.Text.Trim)
                        smtp.Message.From = fromAddress
                        ' A value of -1 leaves SslProtocol at MailBee's default; any other value
                        ' is cast to the protocol setting.
                        If uxEncryptionDropDown.SelectedValue <> -1 Then
                            server.SslProtocol = CInt(uxEncryptionDropDown.SelectedValue)
                        End If

                        smtp.SmtpServers.Add(server)
                        smtp.Message.BodyPlainText = "Message to test Closers' Choice Email Settings"
                        smtp.Message.Subject = "Test Message from Closers' Choice"
                        Dim toRcpts As MailBee.Mime.EmailAddressCollection = New MailBee.Mime.EmailAddressCollection
                        toRcpts.Add(uxEmailPersonalTextBox.Text.Trim)
                        smtp.Message.To = toRcpts
                        ' Send returns whether the message went out, so a False result without an
                        ' exception still leads to the log check below.
                        sent = smtp.Send
                    End If
                Catch eNeg As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
                    ' MailBeeSmtpNegativeResponseException derives from MailBeeException, so it
                    ' must be caught first. All three handlers show the same prefix with the
                    ' exception message.
                    MessageBox.Show("Personal email test failed: " & eNeg.Message)
                Catch eOther As MailBee.MailBeeException
                    MessageBox.Show("Personal email test failed: " & eOther.Message)
                Catch ex As Exception
                    MessageBox.Show("Personal email test failed: " & ex.Message)
                End Try

                ' Every exception above is reported and leaves sent False. The log form then
                ' opens only if a log file exists.
                If sent Then
                    MessageBox.Show("Personal email was successfully sent.")
                ElseIf IO.File.Exists(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt") Then
                    ' The log form opens modally and is disposed when closed, before the company
                    ' test starts.
                    Using frm = New EmailLogForm()
                        frm.ShowDialog()
                    End Using
                End If
            End If
        Else
            MessageBox.Show("Personal email address is blank.  Not testing...")
        End If

        ' The company test repeats the personal flow with the company address and credentials.
        If uxEmailCompanyTextBox.Text.Trim <> String.Empty Then
            If Not IsValidEmail(uxEmailCompanyTextBox.Text.Trim()) Then
                MessageBox.Show(uxEmailCompanyTextBox.Text.Trim() & " is not a valid email address. Skipping...")
            Else
                ' The result is reset so that a personal success cannot be reported as a company
                ' success.
                sent = False
                Try
                    If uxModernAuth.IsChecked Then
                        If String.IsNullOrEmpty(currentBranch.OAuthToken) Then
                            MsgBox("Please set up Modern authentication in configuration")
                            Exit Sub
                        End If
                        _oauthWrapper = New oAuthWrapper(OauthProvider.CreateMsOffice365Provider)
                        _oauthWrapper.Provider.UserEmail = uxEmailCompanyTextBox.Text
                        If _oauthWrapper.isTokenExpired(currentBranch.OAuthExpires) Then
                            _oauthWrapper.Provider.RefreshToken = currentBranch.OAuthRefreshToken
                            _oauthWrapper.RefreshAccessToken()
                            currentBranch.OAuthToken = _oauthWrapper.Provider.AccessToken
                            currentBranch.OAuthRefreshToken = _oauthWrapper.Provider.RefreshToken
                            currentBranch.OAuthExpires = _oauthWrapper.Provider.AccessTokenTimeStamp.AddSeconds(_oauthWrapper.Provider.TokenExpiresInSeconds)
                            ' When the company test refreshes the token, the modern-auth port and
                            ' provider type from the form are stored too, before branches are
                            ' saved. The personal test does not store them.
                            currentBranch.OAuthPort = CInt(uxModAuthPort.Text.Trim)
                            currentBranch.OAuthProvider = CInt(uxModAuthType.SelectedValue)
                            dalreZa.Branches.SaveSettings(branches)
                        End If

                        Dim oSmtp As SmtpServer = oAuthHelper.GetEmailServer(uxEmailCompanyTextBox.Text.Trim, CStr(IIf(_oauthWrapper.Provider.AccessToken = String.Empty, currentBranch.OAuthToken, _oauthWrapper.Provider.AccessToken)), CInt(uxModAuthType.SelectedValue), CInt(uxModAuthPort.Text))

                        Dim msg As New SmtpMail(EASendMailLicenseKey)
                        msg.From = uxEmailCompanyTextBox.Text.Trim
                        If String.Compare(msg.From.Address, _oauthWrapper.Provider.UserEmail, True) <> 0 Then
                            msg.ReplyTo = msg.From
                            msg.From = _oauthWrapper.Provider.UserEmail
                        End If

                        msg.TextBody = "Message to test Closers' Choice Email Settings"
                        msg.Subject = "Test Message from Closers' Choice"
                        msg.To = uxEmailCompanyTextBox.Text.Trim

                        Dim oSmtpClient As New SmtpClient()
                        oSmtpClient.LogFileName = dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt"
                        oSmtpClient.SendMail(oSmtp, msg)
                        sent = True
                    Else
                        Dim smtp As MailBee.SmtpMail.Smtp = New MailBee.SmtpMail.Smtp(MailBeeLicenseKey)
                        If IO.File.Exists(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt") Then
                            IO.File.Delete(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt")
                        End If
                        smtp.Log.Enabled = True
                        smtp.Log.Filename = dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt"
                        Dim server As MailBee.SmtpMail.SmtpServer = New MailBee.SmtpMail.SmtpServer(uxSmtpServerTextBox.Text.Trim, CInt(uxSmtpPortTextBox.Text.Trim), 1)
                        server.Timeout = CInt(uxTimeoutSpinButton.Value * 1000)
                        ' The company authentication check box and credential fields are used
                        ' here, but the server, port, timeout and encryption are shared with the
                        ' personal test.
                        If uxAuthenticationCompanyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                            server.AccountName = uxAuthenticationUserCompanyTextBox.Text.Trim
                            server.Password = uxAuthenticationPasswordCompanyTextBox.Text
                            server.AuthMethods = MailBee.AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(uxEmailCompanyTextBox.Text.Trim)
                        smtp.Message.From = fromAddress
                        If uxEncryptionDropDown.SelectedValue <> -1 Then
                            server.SslProtocol = CInt(uxEncryptionDropDown.SelectedValue)
                        End If

                        smtp.SmtpServers.Add(server)
                        smtp.Message.BodyPlainText = "Message to test Closers' Choice Email Settings"
                        smtp.Message.Subject = "Test Message from Closers' Choice"
                        Dim toRcpts As MailBee.Mime.EmailAddressCollection = New MailBee.Mime.EmailAddressCollection
                        toRcpts.Add(uxEmailCompanyTextBox.Text.Trim)
                        smtp.Message.To = toRcpts
                        sent = smtp.Send
                    End If
                Catch eNeg As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
                    MessageBox.Show("Company email test failed: " & eNeg.Message)
                Catch eOther As MailBee.MailBeeException
                    MessageBox.Show("Company email test failed: " & eOther.Message)
                Catch ex As Exception
                    MessageBox.Show("Company email test failed: " & ex.Message)
                End Try
                If sent Then
                    MessageBox.Show("Company email was successfully sent.")
                ElseIf IO.File.Exists(dalreZa.Helper.GetSettingsFolder() & "EmailLog.txt") Then
                    Using frm = New EmailLogForm()
                        frm.ShowDialog()
                    End Using
                End If
            End If
        Else
            MessageBox.Show("Company email address is blank.  Not testing...")
        End If
    End Sub

    ''' <summary>
    ''' Checks the spin button's current Value, not the incoming one. If it lies outside the bounds,
    ''' the change is cancelled and the value is clamped, so 0 with a minimum of 5 becomes 5.
    ''' </summary>
    Private Sub uxTimeoutSpinButton_ValueChanging(sender As Object, e As Telerik.WinControls.UI.ValueChangingEventArgs) Handles uxTimeoutSpinButton.ValueChanging
        If uxTimeoutSpinButton.Value < uxTimeoutSpinButton.Minimum Then
            e.Cancel = True
            uxTimeoutSpinButton.Value = uxTimeoutSpinButton.Minimum
        End If
        If uxTimeoutSpinButton.Value > uxTimeoutSpinButton.Maximum Then
            e.Cancel = True
            uxTimeoutSpinButton.Value = uxTimeoutSpinButton.Maximum
        End If
    End Sub

    Private Sub EmailConfiguration_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' The prompt appears only when the form is closing with DialogResult Cancel. Answering
        ' Cancel keeps the form open. Answering Yes saves and closes with DialogResult Yes, or
        ' keeps the form open if saving fails.
        ' Answering No closes without saving.
        If Me.DialogResult = DialogResult.Cancel Then
            ' Passing Me as owner keeps the prompt modal over this form.
            Dim result = MessageBox.Show(Me, "Do you want to save these settings?", "Save Settings", MessageBoxButtons.YesNoCancel)
            If result = DialogResult.Cancel Then
                e.Cancel = True
                Return
            ElseIf result = DialogResult.Yes Then
                If Not SaveSettings() Then
                    e.Cancel = True
                    Return
                End If
                ' A save from this prompt closes with Yes, not the OK set by the Save button.
                Me.DialogResult = DialogResult.Yes
            End If
        End If
    End Sub
End Class
