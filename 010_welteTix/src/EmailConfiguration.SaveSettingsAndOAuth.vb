' Backs the email configuration form: it saves the personal, company and OAuth email settings,
' handles the font and editor controls, and runs the OAuth authorization. SaveSettings validates
' the addresses first, then pushes the own-credentials choice to the server API, copies the
' controls into currentBranch, companyEmailOptions and companyOptions, and writes them to disk.
' The uxModernAuth and uxUseSMTP toggles choose between two modes: their Changing handlers ask for
' confirmation and their Changed handlers swap the visible group boxes. btnOAuthAuthorize keeps
' one _oauthWrapper across clicks and stores its tokens in currentBranch, which is saved straight
' away.
Imports System.Net.Mail
Imports System.Web
Imports MailBee
Imports MailBee.ImapMail
Imports MailBee.Pop3Mail
Imports MailBee.Security
Imports MailBee.SmtpMail
Imports Telerik.WinControls
Imports dalreZa
Imports Newtonsoft.Json

Partial Public Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Returns False and saves nothing if an address check fails, because those checks run before
    ''' any state changes. Later credential checks can still return False after the server API has
    ''' been called.
    ''' </summary>
    Private Function SaveSettings() As Boolean
        ' MailAddress rejects an empty string, so the non-empty test lets a blank personal address
        ' through while any typed value must parse.
        If (Not IsValidEmail(uxEmailPersonalTextBox.Text.Trim) And Not String.IsNullOrEmpty(uxEmailPersonalTextBox.Text)) Then
            MessageBox.Show(uxEmailPersonalTextBox.Text.Trim & " is not a valid email address.")
            Return False
        End If
        ' The company address is needed whenever company credentials are used, either for
        ' automatic emails or for company authentication.
        If uxAutoEmailsCreds.Checked OrElse uxAuthenticationCompanyCheckBox.Checked Then
            If Not IsValidEmail(uxEmailCompanyTextBox.Text.Trim) Then
                MessageBox.Show(uxEmailCompanyTextBox.Text.Trim & " is not a valid email address.")
                Return False
            End If
        End If
        ' The editor txt1 holds either the signature or the confidentiality text. Only the text
        ' for the selected radio button is refreshed here, and the other keeps the value already
        ' held in its field.
        If uxSignatureRadioButton.ToggleState = Enumerations.ToggleState.On Then
            txt1.Save(signatureText, TXTextControl.StringStreamType.RichTextFormat)
        ElseIf uxConfidentialityRadioButton.ToggleState = Enumerations.ToggleState.On Then
            txt1.Save(confidentialityText, TXTextControl.StringStreamType.RichTextFormat)
        End If
        If uxAutoEmailsCreds.Checked Then
            If String.IsNullOrEmpty(uxAuthenticationPasswordCompanyTextBox.Text) OrElse String.IsNullOrEmpty(uxAuthenticationUserCompanyTextBox.Text) Then
                MsgBox("Please enter company email credentials")
                Return False
            End If
            ' Two calls run in order: the first sets the flag on the server, and the second sends
            ' the address and password as a JSON body such as
            ' {"emailAddress":"...","emailPassword":"..."}.
            APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/SetClientWantToUseOwnEmailCredentials?ClientID=" & ClientID & "&val=true", "")
            APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "client/SetClientOwnEmailCredentials?ClientID=" & ClientID, JsonConvert.SerializeObject(New With {.emailAddress = uxAuthenticationUserCompanyTextBox.Text, .emailPassword = uxAuthenticationPasswordCompanyTextBox.Text}))
        Else
            APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/SetClientWantToUseOwnEmailCredentials?ClientID=" & ClientID & "&val=false", "")
        End If
        companyEmailOptions.SMTPServer = uxSmtpServerTextBox.Text.Trim()
        ' CType throws on non-numeric port text, so a bad port stops the save before any of the
        ' SaveSettings calls at the end.
        companyEmailOptions.SMTPPort = CType(uxSmtpPortTextBox.Text.Trim(), Integer)
        companyEmailOptions.EncryptionMode = CType(uxEncryptionDropDown.SelectedValue, Integer)
        ' Each ToggleState is converted to Boolean, and any nonzero enum value becomes True.
        companyEmailOptions.IncludePropertyInSubject = CType(uxIncludePropertyInSubject.ToggleState, Boolean)
        companyEmailOptions.IncludeBuyerLastNameInSubject = CType(uxIncludeBuyerLastNameInSubject.ToggleState, Boolean)
        companyEmailOptions.IncludeDateAndTimeStampInSubject = CType(uxIncludeDateAndTimeStampInSubject.ToggleState, Boolean)

        currentBranch.EmailFriendlyName = uxFriendlyNameTextBox.Text.Trim()
        currentBranch.EmailFontName = uxFontNames.Text
        currentBranch.EmailFontSize = CType(uxFontSizes.Text, Integer)
        currentBranch.EmailAddress = uxEmailPersonalTextBox.Text.Trim()
        ' EmailAuthenticationMode is 2 for modern auth, 1 for SMTP with a login and 0 for SMTP
        ' without one. If neither toggle is on, the mode stays as it was.
        If uxModernAuth.ToggleState = Enumerations.ToggleState.On Then
            currentBranch.EmailAuthenticationMode = 2
            currentBranch.EmailAddress = uxEmailPersonalTextBox.Text.Trim()
            currentBranch.OAuthPort = CType(uxModAuthPort.Text.Trim(), Integer)
            currentBranch.OAuthProvider = CType(uxModAuthType.SelectedValue, Integer)
        ElseIf uxUseSMTP.ToggleState = Enumerations.ToggleState.On Then
            If uxAuthenticationPersonalCheckBox.ToggleState = Enumerations.ToggleState.On Then
                currentBranch.EmailAuthenticationMode = 1
                currentBranch.EmailAuthenticationLogin = uxAuthenticationUserPersonalTextBox.Text.Trim()
                ' The personal password is passed to ccData.Encrypt with currentBranch.BrariZaUser
                ' as the second argument, while the company password at 78 uses String.Empty.
                currentBranch.EmailAuthenticationPassword = ccData.Encrypt(uxAuthenticationPasswordPersonalTextBox.Text.Trim(), currentBranch.BrariZaUser)
            Else
                currentBranch.EmailAuthenticationMode = 0
                currentBranch.EmailAuthenticationLogin = String.Empty
                currentBranch.EmailAuthenticationPassword = String.Empty
            End If
        End If
        companyEmailOptions.EmailAddress = uxEmailCompanyTextBox.Text.Trim()
        ' The password is reset first so that no earlier value survives when authentication is
        ' off.
        companyEmailOptions.AuthenticationPassword = String.Empty
        If uxAuthenticationCompanyCheckBox.ToggleState = Enumerations.ToggleState.On Then
            ' These fields are compared untrimmed here but trimmed when stored, so a password of
            ' only spaces passes this check and is saved as empty.
            If uxAuthenticationUserCompanyTextBox.Text = String.Empty OrElse uxAuthenticationPasswordCompanyTextBox.Text = String.Empty Then
                MsgBox("Please enter company credentials")
                Return False
            End If
            companyEmailOptions.AuthenticationMode = 1
            companyEmailOptions.AuthenticationLogin = uxAuthenticationUserCompanyTextBox.Text.Trim()
            companyEmailOptions.AuthenticationPassword = ccData.Encrypt(uxAuthenticationPasswordCompanyTextBox.Text.Trim(), String.Empty)
        Else
            companyEmailOptions.AuthenticationMode = 0
            companyEmailOptions.AuthenticationLogin = String.Empty
            companyEmailOptions.AuthenticationPassword = String.Empty
            companyEmailOptions.AuthenticationPassword = String.Empty
        End If
        ' The toggle state is stored as its integer enum value, not as a Boolean.
        currentBranch.EmailBlindCopyMe = CInt(uxAutoBccCheckBox.ToggleState)
        currentBranch.EmailReturnReceipt = CInt(uxReturnReceiptCheckBox.ToggleState)
        If uxAutoSaveEmails.ToggleState = Enumerations.ToggleState.On Then
            ' ArchiveEmails is stored as the string "True" or "False", not as a Boolean.
            companyOptions.ArchiveEmails = "True"
        Else
            companyOptions.ArchiveEmails = "False"
        End If
        companyEmailOptions.TimeoutInterval = Convert.ToInt32(uxTimeoutSpinButton.Value)
        companyEmailOptions.SecureTriggerWord = txtSecureTriggerWord.Text
        currentBranch.EmailSignature = signatureText
        ' The checkbox is reloaded from the server, so it shows what the API stored and not just
        ' what the user clicked.
        uxAutoEmailsCreds.Checked = JsonConvert.DeserializeObject(Of Boolean)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/DoesClientWantToUseOwnEmailCredentials?ClientID=" & ClientID, ""))
        ' Branches are saved as a whole collection, while both option objects are written under
        ' the current branch's Path.
        Branches.SaveSettings(branches)
        CompanyOptions.SaveSettings(companyOptions, currentBranch.Path)
        CompanyOptionsEmail.SaveSettings(companyEmailOptions, currentBranch.Path)
        ' The file name is appended directly to currentBranch.Path, so Path has to end with a
        ' separator for the file to land inside that folder.
        System.IO.File.WriteAllText(currentBranch.Path & "Confidentiality.txt", confidentialityText)
        Return True
    End Function

    Private Sub FontLargerButton_Click(sender As Object, e As EventArgs) Handles FontLargerButton.Click
        ' The dropdown text is cast straight to Integer, and the TextChanging handler below keeps
        ' it to digits only.
        Dim fontSize As Integer = CType(FontSizeDropDown.Text, Integer)
        fontSize = fontSize + 1
        FontSizeDropDown.Text = fontSize.ToString
    End Sub

    Private Sub FontSmallerButton_Click(sender As Object, e As EventArgs) Handles FontSmallerButton.Click
        Dim fontSize As Integer = CType(FontSizeDropDown.Text, Integer)
        fontSize = fontSize - 1
        ' Decrements are clamped at 6, so clicking at 6 leaves it at 6. Increments have no upper
        ' limit.
        If fontSize < 6 Then fontSize = 6
        FontSizeDropDown.Text = fontSize.ToString
    End Sub

    Private Sub FontSizeDropDown_TextChanging(sender As Object, e As Telerik.WinControls.TextChangingEventArgs) Handles FontSizeDropDown.TextChanging
        ' An edit is cancelled if any character is non-numeric. An empty string has no characters,
        ' so clearing the box is allowed.
        e.Cancel = e.NewValue.Any(Function(character) Not Char.IsNumber(character))
    End Sub

    ''' <summary>
    ''' Each font name is previewed in its own typeface at 10 points.
    ''' </summary>
    Private Sub uxFontNames_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxFontNames.VisualListItemFormatting
        Dim previewFont As System.Drawing.Font = Nothing
        ' Fonts are cached by name in fontNameItemFonts, so formatting the same item again reuses
        ' its Font instead of creating a new one.
        If Not fontNameItemFonts.TryGetValue(args.VisualItem.Text, previewFont) Then
            previewFont = New System.Drawing.Font(args.VisualItem.Text, 10)
            fontNameItemFonts(args.VisualItem.Text) = previewFont
        End If
        args.VisualItem.Font = previewFont
    End Sub

    Private Sub uxEncryptionDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxEncryptionDropDown.SelectedIndexChanged
    End Sub

    Private Sub uxEncryptionDropDown_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxEncryptionDropDown.VisualListItemFormatting
        ' Encryption items are drawn in the dropdown's own font, unlike the font-name list, which
        ' previews each font.
        args.VisualItem.Font = Me.uxEncryptionDropDown.Font
    End Sub

    Private Sub uxFontSizes_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFontSizes.SelectedIndexChanged
    End Sub

    Private Sub uxFontSizes_VisualListItemFormatting(sender As Object, args As Telerik.WinControls.UI.VisualItemFormattingEventArgs) Handles uxFontSizes.VisualListItemFormatting
        args.VisualItem.Font = Me.uxFontSizes.Font
    End Sub

    Private Sub txt1_Click(sender As Object, e As EventArgs) Handles txt1.Click
    End Sub

    Private Sub txt1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt1.KeyDown
        ' Ctrl+A selects the whole editor contents.
        If e.Control AndAlso e.KeyCode = Keys.A Then txt1.SelectAll()
    End Sub

    Private Sub UnderlineToggleButton_Click(sender As Object, e As EventArgs) Handles UnderlineToggleButton.Click
    End Sub

    ''' <summary>
    ''' Sends a test message from userEmail to itself through Office 365 SMTP on port 587 with
    ''' STARTTLS. The OAuth access token goes in the Password field and is used through SASL OAuth2.
    ''' </summary>
    Public Shared Sub SendEmail(ByVal xoauthKey As String, ByVal userEmail As String)
        Dim mailer As Smtp = New Smtp(MailBeeLicenseKey)
        Dim mySmtpServer As SmtpServer = New SmtpServer("outlook.office365.com", 587, SslStartupMode.UseStartTls)
        mySmtpServer.Password = xoauthKey
        mySmtpServer.AuthMethods = AuthenticationMethods.SaslOAuth2
        mailer.SmtpServers.Add(mySmtpServer)
        mailer.Log.Enabled = True
        mailer.Log.Filename = Helper.GetSettingsFolder() & "EmailLog.txt"
        mailer.Log.HidePasswords = True
        ' The log is cleared on every call, so EmailLog.txt only ever holds the most recent send.
        mailer.Log.Clear()
        ' goes from us
        mailer.From.Email = userEmail
        mailer.To.Add(userEmail) 'goes to us
        mailer.Subject = "Email to myself"
        mailer.Send()
    End Sub

    Private Sub uxUseSMTP_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxUseSMTP.ToggleStateChanged
        If uxUseSMTP.ToggleState = Enumerations.ToggleState.On Then
            uxOAuthGB.Visible = False
            uxSMTPGB.Visible = True
            ' Switching to SMTP turns personal authentication on by default.
            uxAuthenticationPersonalCheckBox.Checked = True
        End If
    End Sub

    Private Sub uxModernAuth_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxModernAuth.ToggleStateChanged
        If uxModernAuth.ToggleState = Enumerations.ToggleState.On Then
            uxOAuthGB.Visible = True
            uxSMTPGB.Visible = False
            ' Switching to modern auth fills in the Office 365 defaults: provider 0 and port 587.
            uxSmtpServerTextBox.Text = "Outlook.office365.com"
            uxModAuthType.SelectedValue = 0
            uxModAuthPort.Text = "587"
        End If
    End Sub

    Private Sub btnOAuthAuthorize_Click(sender As Object, e As EventArgs) Handles btnOAuthAuthorize.Click
        ' Tag "1" means the button authorizes. Any other tag means it clears the stored token.
        If btnOAuthAuthorize.Tag = "1" Then
            ' The wrapper is created only once and reused on later clicks, whatever provider is
            ' selected afterwards. Provider 0 is Office 365, 1 is Google, and any other value
            ' throws.
            If _oauthWrapper Is Nothing Then
                If uxModAuthType.SelectedValue = 0 Then
                    _oauthWrapper = New oAuthWrapper(OauthProvider.CreateMsOffice365Provider)
                ElseIf uxModAuthType.SelectedValue = 1 Then
                    _oauthWrapper = New oAuthWrapper(OauthProvider.CreateGoogleSmtpProvider)
                Else
                    Throw New Exception("Provider type of " & uxModAuthType.SelectedValue & " not found")
                End If
            End If

            Dim tokenReady As Boolean = False
            ' An existing token that has not expired is reused. An expired one is refreshed, and
            ' if the refresh throws, the exception is swallowed and tokenReady stays False, which
            ' leads to the interactive flow.
            If (Not String.IsNullOrEmpty(_oauthWrapper.Provider.AccessToken)) AndAlso (Not _oauthWrapper.IsAccessTokenExpired) Then
                tokenReady = True
            Else
                Try
                    If Not String.IsNullOrEmpty(_oauthWrapper.Provider.AccessToken) Then
                        _oauthWrapper.RefreshAccessToken()
                        tokenReady = True
                    End If
                Catch
                End Try
            End If

            'The best security practice on desktop, mobile and command line apps is to open the OAuth 2.0
            'authentication messages in the user's machine system webbrowser. This effectively allows the user
            'to access their gmail account from their acustomary location (like their desktop computer or phone)
            'while simultaneously helping them to maintain the security of their Gmail account.

            'Use HTTP Loop-Back interface to receive the authentication flags.
            'This allows applications to avoid sharing 3P apps with the user
            'Thus the client doesn’t need access to the authorization credentials
            If Not tokenReady Then
            ' The dialog drives the browser sign-in, and its height is cut to 180 because the
            ' system browser shows the page instead of the form.
            Using oauthForm As New oAuthForm
                _oauthWrapper.Provider.UseHttpListener = True
                _oauthWrapper.Provider.UseDefaultBrowser = True
                ' smaller form for smaller browser area
                If (_oauthWrapper.Provider.UseDefaultBrowser) Then
                    _oauthWrapper.Provider.UseHttpListener = True
                    oauthForm.Height = 180
                End If
                oauthForm.OauthWrapper = _oauthWrapper
                oauthForm.StartPosition = FormStartPosition.CenterParent
                oauthForm.ShowDialog()
                'bring our application back to the front and leave the browser window
                BrowserUi.SetForegroundWindow(Process.GetCurrentProcess().MainWindowHandle)
            End Using

            ' Runs only after the interactive sign-in. A reused or refreshed token skips it.
            _oauthWrapper.RequestAccessTokenAndUserEmail()
            End If
            currentBranch.EmailAuthenticationMode = 2
            currentBranch.EmailAddress = uxEmailPersonalTextBox.Text
            currentBranch.OAuthToken = _oauthWrapper.Provider.AccessToken
            currentBranch.OAuthRefreshToken = _oauthWrapper.Provider.RefreshToken
            ' Expiry is the token timestamp plus its lifetime. For example, 10:00:00 plus 3600
            ' seconds gives 11:00:00.
            currentBranch.OAuthExpires = _oauthWrapper.Provider.AccessTokenTimeStamp.AddSeconds(_oauthWrapper.Provider.TokenExpiresInSeconds)
            currentBranch.OAuthPort = CType(uxModAuthPort.Text.Trim(), Integer)
            currentBranch.OAuthProvider = CType(uxModAuthType.SelectedValue, Integer)
            ' The token is saved straight away, so it persists even if the form's own SaveSettings
            ' is never run.
            Branches.SaveSettings(branches)
            lblOAuthExpiry.Text = String.Empty
            If currentBranch.OAuthExpires IsNot Nothing Then
                ' The button switches to clearing mode only when an expiry time exists.
                lblOAuthExpiry.Text = "Token expires on " & currentBranch.OAuthExpires.Value.ToString("MM/dd/yyyy") & " at " & currentBranch.OAuthExpires.Value.ToString("hh:mm:ss tt")
                btnOAuthAuthorize.Text = "Clear Token"
                btnOAuthAuthorize.Tag = "2"
            End If
        Else
            ' Clearing removes the token, refresh token and expiry and sets the provider to -1,
            ' but the authentication mode stays at 2.
            currentBranch.EmailAuthenticationMode = 2
            currentBranch.OAuthToken = String.Empty
            currentBranch.OAuthRefreshToken = String.Empty
            currentBranch.OAuthExpires = Nothing
            currentBranch.OAuthProvider = -1
            Branches.SaveSettings(branches)
            lblOAuthExpiry.Text = String.Empty
            btnOAuthAuthorize.Text = "Authorize"
            btnOAuthAuthorize.Tag = "1"
        End If

    End Sub

    Private Sub uxModernAuth_ToggleStateChanging(sender As Object, args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxModernAuth.ToggleStateChanging
        ' A confirmation is asked only when the toggle is turning on and the form is not loading
        ' (bLoading). Answering anything but Yes cancels the change.
        If args.NewValue <> Enumerations.ToggleState.Off Then
            If Not bLoading Then
                If MsgBox("This will remove the SMTP settings. Do you like to continue?", MsgBoxStyle.YesNo, "Update email settings") <> MsgBoxResult.Yes Then args.Cancel = True
            End If
        End If
    End Sub

    Private Sub uxUseSMTP_ToggleStateChanging(sender As Object, args As Telerik.WinControls.UI.StateChangingEventArgs) Handles uxUseSMTP.ToggleStateChanging
        ' Works the same way as the modern auth handler above, but for switching to SMTP.
        If args.NewValue <> Enumerations.ToggleState.Off Then
            If Not bLoading Then
                If MsgBox("This will remove the Modern Auth settings. Do you like to continue?", MsgBoxStyle.YesNo, "Update email settings") <> MsgBoxResult.Yes Then args.Cancel = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' An address counts as valid when the MailAddress constructor accepts it. Null, empty or
    ''' malformed input throws and returns False.
    ''' </summary>
    Private Function IsValidEmail(emailAddress As String) As Boolean
        Dim valid = True

        Try
            Dim dummy = New MailAddress(emailAddress)
        Catch ex As Exception
            valid = False
        End Try

        Return valid
    End Function
End Class
