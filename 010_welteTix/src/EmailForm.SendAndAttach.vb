' Sends the message composed on the form and manages its attachment list. The send handler takes
' one of two routes. Branches whose authentication mode is 2 get an OAuth token, refreshed or
' obtained through a login dialog when needed, and send through EASendMail. All other branches
' send through MailBee with a login and password. Both routes share the same steps: parse
' recipients, add new addresses to PlayersSaved and the contacts file, attach the files in Atts,
' optionally archive an .eml copy, and delete queued attachment copies. The attachments button
' fills Atts, either through the cloud document dialog or by copying picked files into the
' settings Queue folder.
Imports Telerik.WinControls
Imports TXTextControl
Imports System.IO

Imports EASendMail
Imports MailBee
Imports MailBee.Mime
Imports MailBee.SmtpMail

Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq
Imports System.Threading

Imports OAuth2NetWithOutlook
Imports System.Data.OleDb
Imports Telerik.WinControls.UI

Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm

#Region "Form Control Events"
    ''' <summary>
    ''' Sets mailSent only after a send completes without an exception. The block after the Try
    ''' reads mailSent to decide between closing the form and showing the SMTP log.
    ''' </summary>
    Private Sub uxSendEmailButton_Click(sender As Object, e As EventArgs) Handles uxSendEmailButton.Click

        Try

            ' Only the To box is required; Cc and Bcc may be blank.
            If uxToAddress.Text.Trim = String.Empty Then
                MessageBox.Show("Please select recipient(s)")
                Exit Sub
            End If

            ' Deletes the log from any earlier attempt, so that an EmailLog.txt found later in
            ' this method was written by this send and can decide whether the log form or a
            ' message box reports a failure.
            If File.Exists(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt") Then
                File.Delete(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt")
            End If

            ' Mode 2 is the OAuth route. A missing token sends the user to the configuration
            ' screen and stops without sending.
            If currentBranch.EmailAuthenticationMode = 2 Then
                If String.IsNullOrEmpty(currentBranch.OAuthToken) Then
                    MsgBox("Please set up Modern authentication in configuration")
                    uxConfigurationButton_Click(uxConfigurationButton, New EventArgs)
                    Exit Sub
                End If
                ' An expired token is first refreshed silently from the stored refresh token. The
                ' interactive browser login runs only if that refresh fails.
                If _oauthWrapper.isTokenExpired(currentBranch.OAuthExpires) Then
                    _oauthWrapper.Provider.RefreshToken = currentBranch.OAuthRefreshToken
                    If _oauthWrapper.RefreshAccessToken() = False Then
                        Using oAuthForm As New oAuthForm()

                            ' Login goes through the default browser with a local HTTP listener
                            ' catching the reply. The shorter dialog hides the manual login
                            ' textbox that this mode does not use.
                            _oauthWrapper.Provider.UseHttpListener = True
                            _oauthWrapper.Provider.UseDefaultBrowser = True

                            If _oauthWrapper.Provider.UseDefaultBrowser = True Then
                                _oauthWrapper.Provider.UseHttpListener = True ' Default to true here, just in case
                                oAuthForm.Height = 180 'Lower this so our "login" textbox is hidden
                            End If
                            oAuthForm.OauthWrapper = _oauthWrapper
                            oAuthForm.StartPosition = FormStartPosition.CenterParent
                            oAuthForm.ShowDialog()
                            ' Brings the application's main window back to the front after the
                            ' browser took focus.
                            BrowserUi.SetForegroundWindow(Process.GetCurrentProcess().MainWindowHandle)
                        End Using
                        ' The dialog only drives the browser sign-in. The token and user email are
                        ' requested here afterwards, and a failure stops the send.
                        If _oauthWrapper.RequestAccessTokenAndUserEmail() = False Then
                            MsgBox("Error getting token from Outlook. Please try to set up in Configuration.")
                            Exit Sub
                        End If
                        currentBranch.EmailAuthenticationMode = 2
                        currentBranch.OAuthToken = _oauthWrapper.Provider.AccessToken
                        currentBranch.OAuthRefreshToken = _oauthWrapper.Provider.RefreshToken
                        currentBranch.OAuthExpires = _oauthWrapper.Provider.AccessTokenTimeStamp.AddSeconds(_oauthWrapper.Provider.TokenExpiresInSeconds)
                        dalreZa.Branches.SaveSettings(branches)
                    End If
                    ' Reached after either a successful refresh or an interactive login. It copies
                    ' the provider's current tokens into the branch, with expiry set to the token
                    ' timestamp plus its lifetime, e.g. a token stamped at 10:00 with 3600 seconds
                    ' expires at 11:00, then persists all branches.
                    currentBranch.OAuthToken = _oauthWrapper.Provider.AccessToken
                    currentBranch.OAuthRefreshToken = _oauthWrapper.Provider.RefreshToken
                    currentBranch.OAuthExpires = _oauthWrapper.Provider.AccessTokenTimeStamp.AddSeconds(_oauthWrapper.Provider.TokenExpiresInSeconds)
                    dalreZa.Branches.SaveSettings(branches)
                End If

                ' Get the correct mailserver
                Dim server As EASendMail.SmtpServer = oAuthHelper.GetEmailServer(currentBranch.EmailAddress.Trim,
                                                          currentBranch.OAuthToken,
                                                          currentBranch.OAuthProvider,
                                                          currentBranch.OAuthPort)


                ' Sender email need to be the same as the authorized account
                Dim msg As EASendMail.SmtpMail = New EASendMail.SmtpMail("YOUR-EASENDMAIL-LICENSE-CODE")

                ' The sender must match the account the token was issued for, so the branch
                ' address is used as both From and Reply-To.
                msg.From = currentBranch.EmailAddress
                msg.ReplyTo = currentBranch.EmailAddress

                ' The body is sent as HTML taken straight from the text control.
                uxEmail.Save(msg.HtmlBody, StringStreamType.HTMLFormat)
                msg.Subject = uxSubject.Text.Trim

                ' Add recipients
                Dim recepients As New EASendMail.AddressCollection
                For Each playerEmail As String In uxToAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        recepients.Add(playerEmail)
                        ' Addresses not already in PlayersSaved (exact, case-sensitive match) are
                        ' appended, and savePlayers marks the contacts file for rewriting.
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                msg.To = recepients

                Dim recepientsCC As New EASendMail.AddressCollection

                ' CC addresses are looked up in PlayersSaved, and an address missing there is
                ' appended to it.
                For Each playerEmail As String In uxCcAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        recepientsCC.Add(playerEmail)
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                msg.Cc = recepientsCC

                Dim recepientsBCC As New EASendMail.AddressCollection

                For Each playerEmail As String In uxBccAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        recepientsBCC.Add(playerEmail)
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                msg.Bcc = recepientsBCC

                ' A read receipt is requested only when the branch setting is on and the branch
                ' has a sender address.
                If currentBranch.EmailReturnReceipt Then
                    If Not currentBranch.EmailAddress = String.Empty Then
                        msg.ReadReceipt = True
                    End If
                End If

                ' Add attachments to the smtp object
                For Each attachment As Attachments In Atts
                    msg.AddAttachment(attachment.FileName)
                Next

                ' The contacts file is deleted and rewritten from PlayersSaved, one address per
                ' line, only when it already exists. When it is absent, nothing is written.
                If savePlayers Then
                    'write out contacts
                    If File.Exists(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat") Then
                        File.Delete(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat")
                        'Create File
                        Using objWriterEmail As New System.IO.StreamWriter(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat")

                            For Each player As Player In PlayersSaved
                                objWriterEmail.WriteLine(player.Email)
                            Next

                            objWriterEmail.Close()
                        End Using
                    End If
                End If
                ' Send email
                Dim oSmtp As SmtpClient = New SmtpClient
                ' EASendMail writes its session log to the same EmailLog.txt that the failure path
                ' checks afterwards.
                oSmtp.LogFileName = dalreZa.Helper.GetSettingsFolder & "EmailLog.txt"
                ' Throws on failure, which skips mailSent and every step below in this route.
                oSmtp.SendMail(server, msg)

                mailSent = True


                ' Archiving needs a non-blank args(1) and the company ArchiveEmails option. The
                ' folder is args(2) plus "ARCHIVE DOCUMENTS\" plus args(1) made a valid file name.
                ' Cloud setups use a Downloads subfolder and then upload the file.
                If Not (args(1).Trim = String.Empty) AndAlso HelperFunctions.BooleanToInteger(companyOptions.ArchiveEmails) = 1 Then
                    Dim docSaveLocation As String

                    docSaveLocation = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                    If DocsInCloud Then docSaveLocation += "\Downloads"
                    If Not Directory.Exists(docSaveLocation) Then
                        Directory.CreateDirectory(docSaveLocation)
                    End If
                    ' The file name is the local time to the second (yyyyMMddHHmmss), so two sends
                    ' within the same second share a name.
                    Dim docName As String = docSaveLocation & "\" & Now.ToString("yyyyMMddHHmmss") & ".eml"

                    msg.SaveAs(docName, True)

                    If DocsInCloud Then
                        Dim cData As ccData = New ccData()
                        If Not cData Is Nothing Then
                            cData.UploadDocumentToCloud(args(0), args(1).Trim, docName, args(2))
                        End If
                    End If
                End If

                ' Queue copies are deleted only after a successful send, so a failed send keeps
                ' them for a retry.
                For Each l As ListViewDataItem In uxAttachments.Items
                    Dim att As Attachments = TryCast(l.DataBoundItem, Attachments)

                    If att Is Nothing Then
                        Continue For
                    End If

                    ' Remove temp queue
                    If att.FileName.Contains(dalreZa.Helper.GetSettingsFolder & "Queue") Then
                        File.Delete(att.FileName)

                    End If

                Next

            Else

                ' Non-OAuth route. MailBee logging is enabled to the same EmailLog.txt used by the
                ' failure handling.
                Dim mail As MailBee.SmtpMail.Smtp = New MailBee.SmtpMail.Smtp("YOUR-MAILBEE-LICENSE-KEY")
                mail.Log.Enabled = True
                mail.Log.Filename = dalreZa.Helper.GetSettingsFolder & "EmailLog.txt"

                Dim server As New MailBee.SmtpMail.SmtpServer(companyEmailOptions.SMTPServer, companyEmailOptions.SMTPPort, MailBee.Security.SslStartupMode.UseStartTls)
                ' With UseCompanyInfo off, the branch account is used when it has an address,
                ' otherwise the company account. With it on, the order is reversed. Branch
                ' passwords are decrypted with BrariZaUser as a second argument, company
                ' passwords without it.
                If Not UseCompanyInfo Then
                    If Not currentBranch.EmailAddress = String.Empty Then
                        ' The authentication mode is used as a Boolean here, so any nonzero value
                        ' turns on login with the stored account. Since this route excludes mode
                        ' 2, that is in practice mode 1.
                        If currentBranch.EmailAuthenticationMode Then
                            server.AccountName = currentBranch.EmailAuthenticationLogin
                            server.Password = ccData.Decrypt(currentBranch.EmailAuthenticationPassword, currentBranch.BrariZaUser)
                            server.AuthMethods = AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(currentBranch.EmailAddress)
                        mail.Message.From = fromAddress
                    Else
                        If companyEmailOptions.AuthenticationMode Then
                            server.AccountName = companyEmailOptions.AuthenticationLogin
                            server.Password = ccData.Decrypt(companyEmailOptions.AuthenticationPassword)
                            server.AuthMethods = AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(companyEmailOptions.EmailAddress)
                        mail.Message.From = fromAddress
                    End If
                Else
                    If Not companyEmailOptions.EmailAddress = String.Empty Then
                        If companyEmailOptions.AuthenticationMode Then
                            server.AccountName = companyEmailOptions.AuthenticationLogin
                            server.Password = ccData.Decrypt(companyEmailOptions.AuthenticationPassword)
                            server.AuthMethods = AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(companyEmailOptions.EmailAddress)
                        mail.Message.From = fromAddress
                        mail.Message.ReplyTo = New EmailAddressCollection(fromAddress)
                    Else
                        If currentBranch.EmailAuthenticationMode Then
                            server.AccountName = currentBranch.EmailAuthenticationLogin
                            server.Password = ccData.Decrypt(currentBranch.EmailAuthenticationPassword, currentBranch.BrariZaUser)
                            server.AuthMethods = AuthenticationMethods.All
                        End If
                        Dim fromAddress As MailBee.Mime.EmailAddress = New MailBee.Mime.EmailAddress(currentBranch.EmailAddress)
                        mail.Message.From = fromAddress
                        mail.Message.ReplyTo = New EmailAddressCollection(fromAddress)
                    End If
                End If
                ' The configured timeout is in seconds and applies only above 20, e.g. 30 becomes
                ' 30000 ms. Values of 20 or less leave MailBee's default.
                If companyEmailOptions.TimeoutInterval > 20 Then
                    server.Timeout = companyEmailOptions.TimeoutInterval * 1000
                End If
                server.SmtpOptions = MailBee.SmtpMail.ExtendedSmtpOptions.EnableEnvelopeId
                ' -1 means no explicit protocol. Any other value is cast to the SSL protocol
                ' setting.
                If Not companyEmailOptions.EncryptionMode = -1 Then
                    server.SslProtocol = companyEmailOptions.EncryptionMode
                End If
                ' Stamps the Date header when the message is sent. The archive step below copies
                ' it into DateSent.
                mail.Message.Builder.SetDateOnSend = True

                mail.SmtpServers.Add(server)

                ' Fills the plain-text alternative first. The HTML body loaded next comes from a
                ' temp file so that images can be handled.
                uxEmail.Save(mail.Message.BodyPlainText, StringStreamType.PlainText)

                'Create file path and HTML file.
                Dim saveSettings As TXTextControl.SaveSettings = New TXTextControl.SaveSettings()
                ' Images in the body are written as files to the temp folder, and the HTML refers
                ' to them there. Loading with ConvertHtmlImagesToEmbedded then pulls them into the
                ' message as embedded parts.
                saveSettings.ImageSaveMode = ImageSaveMode.Local
                saveSettings.ImageSavePath = Path.GetTempPath()

                Dim tempFileHTML As String = Path.GetTempFileName
                uxEmail.Save(tempFileHTML, TXTextControl.StreamType.HTMLFormat, saveSettings)

                mail.Message.LoadBodyText(tempFileHTML, MailBee.Mime.MessageBodyType.Html, Nothing, MailBee.Mime.ImportBodyOptions.ConvertHtmlImagesToEmbedded)

                mail.Message.Subject = uxSubject.Text.Trim

                Dim recepients As New EmailAddressCollection

                ' Same parsing as the OAuth route: split on semicolons, trim, skip blanks, and add
                ' unknown addresses to PlayersSaved.
                For Each playerEmail As String In uxToAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        Dim fromAddress As New EmailAddress(playerEmail)
                        recepients.Add(fromAddress)
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                mail.Message.To = recepients

                ' Adds the sender to Reply-To on top of any entry set during account selection.
                mail.Message.ReplyTo.Add(mail.Message.From)

                Dim recepientsCC As New EmailAddressCollection

                For Each playerEmail As String In uxCcAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        Dim fromAddress As New EmailAddress(playerEmail)
                        recepientsCC.Add(fromAddress)
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                mail.Message.Cc = recepientsCC

                Dim recepientsBCC As New EmailAddressCollection

                For Each playerEmail As String In uxBccAddress.Text.Split(";"c)
                    playerEmail = playerEmail.Trim
                    If Not playerEmail = String.Empty Then
                        Dim fromAddress As New EmailAddress(playerEmail)
                        recepientsBCC.Add(fromAddress)
                        If PlayersSaved.Where(Function(p) p.Email = playerEmail).Select(Function(p) p).Count = 0 Then
                            Dim playerSave As New Player
                            playerSave.Email = playerEmail
                            PlayersSaved.Add(playerSave)
                            savePlayers = True
                        End If
                    End If
                Next

                mail.Message.Bcc = recepientsBCC

                ' The read confirmation goes to the branch address, or to the company address when
                ' the branch has none. With neither, no confirmation is requested.
                If currentBranch.EmailReturnReceipt Then
                    If Not currentBranch.EmailAddress = String.Empty Then
                        mail.Message.ConfirmRead = currentBranch.EmailAddress
                    Else
                        If Not companyEmailOptions.EmailAddress = String.Empty Then
                            mail.Message.ConfirmRead = companyEmailOptions.EmailAddress
                        End If
                    End If
                End If

                ' Add attachments to the smtp object
                For Each attachment As Attachments In Atts
                    mail.AddAttachment(attachment.FileName)
                Next

                If savePlayers Then
                    'write out contacts
                    If File.Exists(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat") Then
                        File.Delete(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat")
                        'Create File
                        Using objWriterEmail As New System.IO.StreamWriter(dalreZa.Helper.GetSettingsFolder & "Lists - User eMail Contacts.Dat")

                            For Each player As Player In PlayersSaved
                                objWriterEmail.WriteLine(player.Email)
                            Next

                            objWriterEmail.Close()
                        End Using
                    End If
                End If

                ' Send email
                mailSent = mail.Send

                If Not (args(1).Trim = String.Empty) AndAlso HelperFunctions.BooleanToInteger(companyOptions.ArchiveEmails) = 1 Then
                    Dim docSaveLocation As String

                    docSaveLocation = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
                    If DocsInCloud Then docSaveLocation += "\Downloads"
                    If Not Directory.Exists(docSaveLocation) Then
                        Directory.CreateDirectory(docSaveLocation)
                    End If
                    Dim docName As String = docSaveLocation & "\" & Now.ToString("yyyyMMddHHmmss") & ".eml"
                    ' Copies the Date stamped at send time into DateSent before saving, so the
                    ' archived .eml records when it was sent.
                    mail.Message.DateSent = mail.Message.Date
                    mail.Message.SaveMessage(docName)

                    If DocsInCloud Then
                        Dim cData As ccData = New ccData()
                        If Not cData Is Nothing Then
                            cData.UploadDocumentToCloud(args(0), args(1).Trim, docName, args(2))
                        End If
                    End If
                End If
                ' Closes the SMTP connection only on this route and only when no exception
                ' occurred before this point.
                mail.Disconnect()

            End If

            ' Runs after both routes. On the OAuth route the queue copies were already removed
            ' above, and File.Delete does not throw for a path that no longer exists.
            For Each l As ListViewDataItem In uxAttachments.Items
                Dim att As Attachments = TryCast(l.DataBoundItem, Attachments)

                If att Is Nothing Then
                    Continue For
                End If

                ' Remove temp queue
                If att.FileName.Contains(dalreZa.Helper.GetSettingsFolder & "Queue") Then
                    File.Delete(att.FileName)

                End If

            Next

        Catch SmtpEx As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
        Catch Ex As MailBeeException
            ' Uses the log's existence to choose the report. With a log, the message box is
            ' skipped and the log form below shows the details.
            If Not File.Exists(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt") Then
                MessageBox.Show("Exception: " & Ex.Message)
            End If
        Catch Ex As Exception
            ' MailBee exceptions are caught above and shown only when no log was written. They
            ' leave mailSent False, so otherwise the log form below reports them instead.
            MessageBox.Show("Exception: " & Ex.Message)
        End Try

        ' retValue tells the caller the mail went out. On failure the form stays open with its
        ' contents so the user can retry.
        If mailSent Then
            retValue = True
            Me.Close()
        Else
            If File.Exists(dalreZa.Helper.GetSettingsFolder & "EmailLog.txt") Then
                Using emailLogForm As New EmailLogForm
                    emailLogForm.ShowDialog()
                End Using
            End If
        End If

    End Sub


    ''' <summary>
    ''' Adds files to Atts and rebinds the list. Files are either chosen in the cloud document
    ''' dialog or picked from disk and copied into the Queue folder.
    ''' </summary>
    Private Sub uxAttachmentsButton_Click(sender As Object, e As EventArgs) Handles uxAttachmentsButton.Click

        ' With cloud documents and a non-blank args(1), the dialog receives the session state and
        ' the current Atts and hands back the resulting list, which replaces Atts.
        If DocsInCloud AndAlso args(1).Trim <> String.Empty Then
            Dim cd As CloudDocs
            cd = New CloudDocs
            cd.args = args
            cd.Atts = Atts
            cd.creds = creds
            cd.ccMasterID = ccMasterID
            cd.ClientID = ClientID
            cd.dbEngine = dbEngine
            cd.ShowDialog()
            Atts = cd.Atts
            cd = Nothing
        Else
            Using fileOpen As New OpenFileDialog()
                fileOpen.Title = "Select Files to Attach"
                fileOpen.RestoreDirectory = True
                ' Opens in the local archive folder built the same way as the send handler's
                ' archive path, though without the cloud Downloads subfolder.
                fileOpen.InitialDirectory = args(2) & "Archive Documents\" & HelperFunctions.ValidFileName(args(1).Trim)
                fileOpen.FileName = String.Empty
                fileOpen.Multiselect = True


                If fileOpen.ShowDialog = System.Windows.Forms.DialogResult.OK Then


                    ' Picked files are copied into the settings Queue folder. The send handler
                    ' recognises and deletes these copies by that folder in their path.
                    Dim queueFolder As String = dalreZa.Helper.GetSettingsFolder & "Queue"

                    If Not Directory.Exists(queueFolder) Then
                        Directory.CreateDirectory(queueFolder)
                    End If

                    For Each fileName As String In fileOpen.FileNames
                        Dim att As Attachments
                        Dim finalFileName As String = String.Empty

                        ' With a non-blank args(1) the copy is renamed to name + " for " + args(1)
                        ' + extension. For example, Invoice.pdf with args(1) "Job 7" becomes
                        ' "Invoice for Job 7.pdf", provided ValidFileName leaves that text
                        ' unchanged.
                        If Not args(1).Trim = String.Empty Then
                            finalFileName = queueFolder & "\" & Path.GetFileNameWithoutExtension(fileName) & " for " & HelperFunctions.ValidFileName(args(1).Trim) & Path.GetExtension(fileName)
                        Else
                            finalFileName = queueFolder & "\" & Path.GetFileName(fileName)
                        End If

                        ' Overwrites an existing copy with the same name, so picking the same file
                        ' again refreshes its queued copy.
                        System.IO.File.Copy(fileName, finalFileName, True)

                        att = New Attachments
                        att.FileName = finalFileName
                        att.Name = Path.GetFileName(finalFileName)
                        ' Skips a file whose queued path is already in Atts, so re-picking a file
                        ' does not list it twice.
                        If Atts.Where(Function(a) a.FileName = att.FileName).Select(Function(a) a).SingleOrDefault Is Nothing Then
                            Atts.Add(att)
                        End If

                    Next
                End If
            End Using
        End If

        ' Clearing DataSource before rebinding makes the list pick up items added to the same Atts
        ' instance.
        uxAttachments.DataSource = Nothing
        uxAttachments.DisplayMember = "Name"
        uxAttachments.ValueMember = "FileName"
        uxAttachments.DataSource = Atts
        ' A height of 0 in MaximumSize leaves the height unbounded while limiting the width to the
        ' panel.
        uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 0)
        Select Case uxAttachments.Height
            ' At exactly 125, the list may be sitting at the earlier cap. Toggling AutoSize makes
            ' it measure its new contents, and the cap is reapplied only if it grows past 120.
            Case 125
                uxAttachments.AutoSize = False
                uxAttachments.AutoSize = True
                If uxAttachments.Height > 120 Then
                    uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
                End If
            Case Else
                If uxAttachments.Height > 120 Then
                    uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 125)
                End If
        End Select

        ' Shows the number of rows the list holds after rebinding.
        uxAttachmentsCountLabel.Text = uxAttachments.Items.Count.ToString

    End Sub

    ''' <summary>
    ''' Opens every selected attachment that exists on disk with its default Windows handler.
    ''' Missing files are skipped without a message.
    ''' </summary>
    Private Sub uxAttachments_ItemMouseDoubleClick(sender As Object, e As ListViewItemEventArgs) Handles uxAttachments.ItemMouseDoubleClick

        For Each l As ListViewDataItem In uxAttachments.SelectedItems
            Dim att As Attachments = TryCast(l.DataBoundItem, Attachments)

            If att Is Nothing Then
                Continue For
            End If

            ' Open the file
            If File.Exists(att.FileName) Then
                Process.Start(att.FileName)
            End If

        Next

    End Sub
    Private Sub uxEmail_Click(sender As Object, e As EventArgs) Handles uxEmail.Click
        ' Hide the address grid when clicked
        RadGridView1.Visible = False
    End Sub
    Private Sub uxAttachments_Click(sender As Object, e As EventArgs) Handles uxAttachments.Click
        ' Hide the address grid when clicked
        RadGridView1.Visible = False
    End Sub
    Private Sub uxSubject_Click(sender As Object, e As EventArgs) Handles uxSubject.Click
        ' Hide the address grid when clicked
        RadGridView1.Visible = False
    End Sub
    Private Sub uxBccAddress_Click(sender As Object, e As EventArgs) Handles uxBccAddress.Click
        ' Hide the address grid when clicked
        RadGridView1.Visible = False
    End Sub
#End Region

End Class
