' Sends, reads and summarizes email, cancels orders, logs user activity and checks CSC e-recording
' prerequisites, all as members of the partial ccData class. Sending picks a library per branch:
' EASendMail with an OAuth token when the branch uses modern authentication, otherwise MailBee
' SMTP with stored credentials. Both libraries write the same settings-folder log, which is shown
' after a failed send. Each reading method loads a .eml file directly or converts any other file
' through MailBee's MsgConvert. The order, activity and CSC methods resolve a client ID and link
' credentials, then issue GET requests to the web API, and caught exceptions are shown in message
' boxes or ignored rather than rethrown.
Imports welteTix.APIFunctions
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports CORE = DTI.ImageMan.Core
Imports DTI.ImageMan
Imports DTI.ImageMan.Codecs
Imports EASendMail
Imports MailBee
Imports MailBee.Imap
Imports MailBee.Mime
Imports MailBee.Outlook
Imports MailBee.Security
Imports MailBee.SmtpMail
Imports Microsoft.Azure.Storage
Imports Microsoft.Azure.Storage.Blob
Imports System.IO
Imports File = System.IO.File
Imports System.Net
Imports System.Reflection
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Web
Imports System.Web.Script.Serialization
Imports Telerik.WinControls
Imports TXTextControl
Imports TXTextControl.DocumentServer.PDF

Partial Public Class ccData
#Region "Email Methods"

    ''' <summary>
    ''' This is an additional method to support old implementations of sending email
    ''' </summary>
    ''' <param name="branchName">This is the branch name</param>
    ''' <param name="fromAddress">from address</param>
    ''' <param name="toAddress">the to</param>
    ''' <param name="bodyText">here be the body---goes in</param>
    ''' <param name="subjectText">subject</param>
    ''' <param name="attachments">attachments listed for attachement</param>
    ''' <returns>Boolean</returns>
    Public Function EmailWithoutDialog(branchName As String, fromAddress As String, ByRef toAddress As String(), bodyText As String, subjectText As String, ByRef attachments As String()) As Boolean

        ' Starts as False so a caught exception leaves the result False; the early Return
        ' statements below exit before the log check at the end is reached.
        EmailWithoutDialog = False
        Try

            Dim branch As dalreZa.Branches.Branch = Nothing
            Dim settings As dalreZa.Branches = dalreZa.Branches.GetSettings()
            ' Branch names match case-insensitively and the first match wins, so "main" selects a
            ' branch named "Main".
            For Each br As dalreZa.Branches.Branch In settings.Branches.ToList
                If String.Compare(branchName, br.Name, True) = 0 Then
                    branch = br
                    Exit For
                End If
            Next

            If branch Is Nothing Then
                MessageBox.Show("Could not load branch (" & branchName & ")")
                Return False
            End If

            ' Created before the authentication mode is known; only the modern-authentication path
            ' below uses it.
            Dim oauth As New oAuthWrapper(OauthProvider.CreateMsOffice365Provider)

            ' Both option sets must load before either send path runs, even though the
            ' modern-authentication path reads neither of them.
            Dim comOptions As dalreZa.CompanyOptions = dalreZa.CompanyOptions.GetSettings(branch.Path)
            If comOptions Is Nothing Then
                MessageBox.Show("Could not load Company Options.")
                Return False
            End If

            Dim comEmailOptions As dalreZa.CompanyOptionsEmail = dalreZa.CompanyOptionsEmail.GetSettings(branch.Path)
            If comEmailOptions Is Nothing Then
                MessageBox.Show("Could not load Company Email Options.")
                Return False
            End If

            ' The old log is removed first so that the file shown after a failure holds only this
            ' attempt; both libraries log to this same path.
            If File.Exists(dalreZa.Helper.GetSettingsFolder() + "EmailLog.txt") Then
                File.Delete(dalreZa.Helper.GetSettingsFolder() + "EmailLog.txt")
            End If
            ' This path ends in Return True, so the MailBee code further down only runs for the
            ' other authentication modes.
            If branch.EmailAuthenticationMode = dalreZa.Branches.Branch.EmailAuthenticationModes.ModernAuth Then

                If String.IsNullOrEmpty(branch.OAuthToken) Then
                    MsgBox("Please set up Modern authentication in configuration")
                    Return False
                End If

                'If we need to refresh, do that:
                If oauth.isTokenExpired(branch.OAuthExpires) Then

                    ' The stored refresh token is tried first; only if that refresh fails is the
                    ' user asked to sign in through the form.
                    oauth.Provider.RefreshToken = branch.OAuthRefreshToken
                    'Try with the refresh token.
                    If Not oauth.RefreshAccessToken Then

                        'Refresh failed. Get a new one. This shows the form on the screen and requires a user.

                        Using fOAuth As New oAuthForm
                            oauth.Provider.UseHttpListener = True
                            oauth.Provider.UseDefaultBrowser = True
                            If oauth.Provider.UseDefaultBrowser = True Then
                                oauth.Provider.UseHttpListener = True
                                fOAuth.Height = 180
                            End If
                            fOAuth.OauthWrapper = oauth
                            fOAuth.StartPosition = FormStartPosition.CenterParent
                            ' ShowDialog blocks until the form closes; whether sign-in worked is
                            ' only known from RequestAccessTokenAndUserEmail below.
                            fOAuth.ShowDialog()
                            ''reset the foreground window back to this program
                            BrowserUi.SetForegroundWindow(System.Diagnostics.Process.GetCurrentProcess.MainWindowHandle)
                        End Using

                        'Do we need to finish configuring?
                        If Not oauth.RequestAccessTokenAndUserEmail() Then
                            MsgBox("Error getting token from Outlook. Please try to set up in Configuration.")
                            Return False
                        Else

                            'We now have to save the refresh token and access token.
                            branch.EmailAuthenticationMode = dalreZa.Branches.Branch.EmailAuthenticationModes.ModernAuth
                            branch.OAuthToken = oauth.Provider.AccessToken
                            branch.OAuthRefreshToken = oauth.Provider.RefreshToken
                            branch.OAuthExpires = oauth.Provider.AccessTokenTimeStamp.AddSeconds(oauth.Provider.TokenExpiresInSeconds)
                            ' After an interactive sign-in the new tokens are written to settings
                            ' right away, before the shared save that follows.
                            dalreZa.Branches.SaveSettings(settings)

                        End If
                    End If

                    ' Runs after a successful refresh or a new sign-in; expiry is the token
                    ' timestamp plus its lifetime, e.g. issued at 10:00:00 with 3600 seconds gives
                    ' 11:00:00.
                    branch.OAuthToken = oauth.Provider.AccessToken
                    branch.OAuthRefreshToken = oauth.Provider.RefreshToken
                    branch.OAuthExpires = oauth.Provider.AccessTokenTimeStamp.AddSeconds(oauth.Provider.TokenExpiresInSeconds)
                    dalreZa.Branches.SaveSettings(settings)

                End If

                Dim oServer As EASendMail.SmtpServer
                Dim msg As EASendMail.SmtpMail
                ' The SMTP server is built from the branch address, its token, provider and port,
                ' so the branch must have all four set.
                oServer = oAuthHelper.GetEmailServer(branch.EmailAddress.Trim, branch.OAuthToken, branch.OAuthProvider, branch.OAuthPort)
                ' Create a new email
                msg = New EASendMail.SmtpMail("EASENDMAIL-LICENSE-KEY")
                ' On this path sender and reply address are the branch's own address; the
                ' fromAddress parameter is not used.
                msg.From = branch.EmailAddress
                msg.ReplyTo = branch.EmailAddress
                msg.Subject = subjectText
                msg.HtmlBody = bodyText
                Dim ac As New EASendMail.AddressCollection
                For Each tmp As String In toAddress
                    tmp = tmp.Trim
                    If tmp <> String.Empty Then
                        ac.Add(tmp)
                    End If
                Next
                msg.To = ac
                ' A Nothing attachment array means no attachments; each entry is treated as a file
                ' path.
                If Not attachments Is Nothing Then
                    For Each s As String In attachments
                        msg.AddAttachment(s)
                    Next
                End If
                Dim oSmtp As EASendMail.SmtpClient
                oSmtp = New EASendMail.SmtpClient
                oSmtp.LogFileName = dalreZa.Helper.GetSettingsFolder() + "EmailLog.txt"
                ' A failed send throws into the general Catch below; a successful one returns True
                ' without touching the MailBee code.
                oSmtp.SendMail(oServer, msg)

                Return True

            End If


            Dim emailer As New Smtp("MAILBEE-LICENSE-KEY")

            emailer.Log.Enabled = True
            emailer.Log.Filename = dalreZa.Helper.GetSettingsFolder() + "EmailLog.txt"

            Dim server As New MailBee.SmtpMail.SmtpServer(comEmailOptions.SMTPServer, comEmailOptions.SMTPPort, 1)

            ' The configured timeout, in seconds, is applied only above 20, e.g. 30 becomes 30000
            ' ms; 20 or less keeps the library's own setting.
            If comEmailOptions.TimeoutInterval > 20 Then
                server.Timeout = comEmailOptions.TimeoutInterval * 1000
            End If

            server.SmtpOptions = CType(1, ExtendedSmtpOptions)
            If comEmailOptions.EncryptionMode <> EmailEncryptionModes.None Then
                ' The cast is by numeric value, so EmailEncryptionModes must keep values matching
                ' MailBee's SecurityProtocol; None leaves the setting as it is.
                server.SslProtocol = CType(comEmailOptions.EncryptionMode, SecurityProtocol)
            End If

            Dim pwd As String

            ' Any mode other than None sends a login and password; ModernAuth never reaches this
            ' line because its path returned above.
            If branch.EmailAuthenticationMode <> dalreZa.Branches.Branch.EmailAuthenticationModes.None Then
                server.AccountName = branch.EmailAuthenticationLogin
                pwd = branch.EmailAuthenticationPassword
                ' The branch password is stored encrypted and is decrypted with the branch's
                ' BrariZaUser value as the key.
                server.Password = Decrypt(pwd, branch.BrariZaUser)
                server.AuthMethods = CType(4095, AuthenticationMethods)
            End If

            emailer.SmtpServers.Add(server)
            ' Here the sender comes from the fromAddress parameter, unlike the
            ' modern-authentication path.
            Dim fromEmail As EmailAddress = New EmailAddress(fromAddress)
            emailer.Message.From = fromEmail
            emailer.Message.ReplyTo = New EmailAddressCollection(fromEmail)
            Dim toAddresses As EmailAddressCollection = New EmailAddressCollection()
            ' Unlike the modern path, entries are not trimmed or filtered; each string becomes its
            ' own address.
            For Each s As String In toAddress
                Dim temp As EmailAddress = New EmailAddress(s)
                toAddresses.Add(temp)
            Next

            emailer.Message.To = toAddresses
            emailer.Message.BodyHtmlText = bodyText
            emailer.Message.Subject = subjectText
            If Not attachments Is Nothing Then
                For Each s As String In attachments.ToList
                    emailer.AddAttachment(s)
                Next
            End If


            ' The Boolean from Send becomes the result, so a refused send also leads to the log
            ' dialog below.
            EmailWithoutDialog = emailer.Send

        Catch ex1 As MailBee.SmtpMail.MailBeeSmtpNegativeResponseException
        Catch ex2 As MailBee.MailBeeException
        Catch ex As Exception
            ' Only exceptions outside the two MailBee types reach this message; the MailBee
            ' catches above are silent, and in all three cases the result stays False.
            MessageBox.Show(ex.Message, "EmailWithoutDialog")

        End Try
        ' Reached after a caught exception or a False from Send; the dialog opens only if a
        ' library actually wrote a log.
        If EmailWithoutDialog = False Then

            If File.Exists(dalreZa.Helper.GetSettingsFolder() + "EmailLog.txt") Then

                Using f As New EmailLogForm
                    f.ShowDialog()
                End Using

            End If

        End If

    End Function

    ''' <summary>
    ''' Gets a quick description of email.
    ''' </summary>
    ''' <param name="fileName">File name of email.</param>
    ''' <returns>String.</returns>
    Public Function GetEmailDescription(fileName As String) As String

        ' Created outside the Try so the return line can still read a message object when loading
        ' fails.
        Dim msg As New MailMessage()
        Try
            ' Only the .eml extension, in any letter case, is loaded directly; every other
            ' extension goes to MsgConvert as an Outlook message.
            If Path.GetExtension(fileName).ToUpper = ".EML" Then
                msg.LoadMessage(fileName)
            Else
                Dim msgC As New MsgConvert("MAILBEE-LICENSE-KEY")
                msg = msgC.MsgToMailMessage(fileName)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetEmailDescription")
        End Try

        Return "to: " + If(msg.To.Count > 0, msg.To(0).Email, String.Empty) + " - " + msg.Subject

    End Function

    ''' <summary>
    ''' Gets the full email as rich text.
    ''' </summary>
    ''' <param name="fileName">File name of email.</param>
    ''' <returns>String.</returns>
    Public Function GetFullEmailAsString(fileName As String, friendlyName As String) As String

        ' Stays empty if loading or formatting fails, so callers receive an empty string rather
        ' than partial RTF.
        Dim output As String = String.Empty
        Try

            Dim msg As New MailMessage()

            If Path.GetExtension(fileName).ToUpper = ".EML" Then
                msg.LoadMessage(fileName)
            Else
                Dim msgC As New MsgConvert("MAILBEE-LICENSE-KEY")
                msg = msgC.MsgToMailMessage(fileName)
            End If

            Using ss As New TXTextControl.ServerTextControl

                ' The server control must be created before anything can be loaded or edited in
                ' it.
                ss.Create()
                ss.Clear()


                'Load the email as best we can.
                If Not msg.BodyHtmlText = String.Empty Then

                    msg.Parser.WorkingFolder = Path.GetTempPath
                    Dim s As String = msg.GetHtmlAndSaveRelatedFiles(String.Empty, CType(0, VirtualMappingType), CType(2, MessageFolderBehavior))
                    ss.Load(s, TXTextControl.StringStreamType.HTMLFormat)

                Else

                    ss.Load(msg.BodyPlainText, TXTextControl.StringStreamType.PlainText)

                End If
                ' Moving to position 0 makes the header text below go in ahead of the loaded body.
                ss.Selection.Start = 0

                ss.PageMargins.Left = 50
                ss.PageMargins.Right = 50
                ss.PageMargins.Top = 50
                ss.PageMargins.Bottom = 50

                ss.Font = New System.Drawing.Font("Segoe UI", 14)

                'EMAIL DETAILS

                'ADD THE FRIENDLY NAME

                ss.Selection.Text = friendlyName & vbCrLf

                ' A one-cell table with id 50 whose thick top border draws a divider; the ids 50
                ' and 51 are how GetItem finds each table again.
                ss.Tables.Add(1, 1, 50)

                Dim r As TableRow = ss.Tables.GetItem(50).Rows(1)
                r.CellFormat.TopBorderColor = Color.Black
                r.CellFormat.TopBorderWidth = 10

                ' One row each for From, Sent, To, Subject and Attachments, plus a Cc row only
                ' when Cc addresses exist; both passes below must add rows in this order.
                Dim numRows As Integer = 5
                If msg.Cc.Count <> 0 Then
                    numRows = 6
                End If

                ' Resetting the selection to 0 places the details table at the start of the
                ' document.
                ss.Selection.Start = 0

                ss.Tables.Add(numRows, 2, 51)
                Dim CompareTable As Table = ss.Tables.GetItem(51)
                ' The label column is narrow, 1440 against 9360 for the value column.
                CompareTable.Columns(1).Width = 1440
                CompareTable.Columns(2).Width = 9360
                Dim TableCell As TableCell
                Dim i As Integer = 0

                ' First pass fills the label column top to bottom, moving the selection into each
                ' cell so the size and bold settings apply to the text written there.
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 1)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                ss.Selection.FontSize = 200
                ss.Selection.Bold = True
                TableCell.Text = "From:"
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 1)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                ss.Selection.FontSize = 200
                ss.Selection.Bold = True
                TableCell.Text = "Sent:"
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 1)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                ss.Selection.FontSize = 200
                ss.Selection.Bold = True
                TableCell.Text = "To:"
                If msg.Cc.Count > 0 Then
                    TableCell = Nothing
                    i += 1
                    TableCell = CompareTable.Cells.GetItem(i, 1)
                    ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                    ss.Selection.FontSize = 200
                    ss.Selection.Bold = True
                    TableCell.Text = "Cc:"
                End If
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 1)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                ss.Selection.FontSize = 200
                ss.Selection.Bold = True
                TableCell.Text = "Subject:"
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 1)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 1).Start - 1
                ss.Selection.FontSize = 200
                ss.Selection.Bold = True
                TableCell.Text = "Attachments:"
                ' Second pass restarts at row 1 and fills the value column in the same order,
                ' adding the Cc row under the same condition as the labels.
                i = 0
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 2)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                ss.Selection.FontSize = 200
                TableCell.Text = msg.From.Email
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 2)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                ss.Selection.FontSize = 200
                ' An unset DateSent equals the Date type's default value, so the message's header
                ' Date is shown instead.
                If msg.DateSent = Nothing Then
                    TableCell.Text = msg.Date.ToLongDateString
                Else
                    TableCell.Text = msg.DateSent.ToLongDateString
                End If
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 2)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                ss.Selection.FontSize = 200
                Dim sendTo As String = String.Empty
                ' Each address gets a trailing "; ", so the last one also ends with a separator.
                For Each a As EmailAddress In msg.To
                    sendTo &= a.Email & "; "
                Next
                TableCell.Text = sendTo
                If msg.Cc.Count > 0 Then
                    TableCell = Nothing
                    i += 1
                    TableCell = CompareTable.Cells.GetItem(i, 2)
                    ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                    ss.Selection.FontSize = 200
                    Dim sendCc As String = String.Empty
                    For Each a As EmailAddress In msg.Cc
                        sendCc &= a.Email & "; "
                    Next
                    TableCell.Text = sendCc
                End If
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 2)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                ss.Selection.FontSize = 200
                TableCell.Text = msg.Subject
                Dim attachments As String = String.Empty
                ' Attachments with a SavedAs path, i.e. those the HTML step already wrote out, are
                ' left off the list; in the plain-text case every attachment is listed.
                For Each a As Mime.Attachment In msg.Attachments
                    If a.SavedAs = String.Empty Then
                        attachments &= a.Filename & "; "
                    End If
                Next
                If attachments <> String.Empty Then
                    ' Cuts from the last semicolon, e.g. "a.pdf; b.doc; " becomes "a.pdf; b.doc".
                    attachments = attachments.Substring(0, attachments.LastIndexOf(";"))
                End If
                TableCell = Nothing
                i += 1
                TableCell = CompareTable.Cells.GetItem(i, 2)
                ss.Selection.Start = CompareTable.Cells.GetItem(i, 2).Start - 1
                ss.Selection.FontSize = 200
                TableCell.Text = attachments

                ''EMAIL BODY
                ss.Selection.Start = ss.Text.Length()
                ' The caret moves to the end and three line breaks are appended after the loaded
                ' content before saving.
                ss.Selection.Text = vbCrLf & vbCrLf & vbCrLf

                ss.Selection.Start = ss.Text.Length()

                ' Save writes the finished document into output as RTF, which is the string the
                ' caller receives.
                ss.Save(output, TXTextControl.StringStreamType.RichTextFormat)

            End Using


        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetFullEmailAsString")

        End Try

        Return output
    End Function

    ''' <summary>
    ''' Loads the message the same way as GetEmailDescription and counts every attachment; after a
    ''' caught exception no Return runs, so the function yields 0.
    ''' </summary>
    Public Function GetEmailAttachmentCount(fileName As String) As Integer

        Try
            Dim cnt As Integer = 0
            Dim msg As New MailMessage()
            If Path.GetExtension(fileName).ToUpper = ".EML" Then
                msg.LoadMessage(fileName)
                cnt = msg.Attachments.Count
            Else
                Dim msgC As New MsgConvert("MAILBEE-LICENSE-KEY")
                msg = msgC.MsgToMailMessage(fileName)
                cnt = msg.Attachments.Count
            End If

            Return cnt

        Catch ex As Exception
            MessageBox.Show(ex.Message, "GetEmailAttachmentCount")
        End Try
    End Function

    ''' <summary>
    ''' The parameter named path hides System.IO.Path, which is why IO.Path is written out in full
    ''' inside this method.
    ''' </summary>
    Public Function SaveEmailAttachments(fileName As String, path As String) As String()

        Dim returnit As New List(Of String)

        Try

            Dim msg As New MailMessage()
            If IO.Path.GetExtension(fileName).ToUpper = ".EML" Then
                msg.LoadMessage(fileName)
            Else
                Dim msgC As New MsgConvert("MAILBEE-LICENSE-KEY")
                msg = msgC.MsgToMailMessage(fileName)
            End If

            If Not IO.Directory.Exists(path) Then
                ' The target folder is created on demand, so callers may pass a folder that does
                ' not exist yet.
                IO.Directory.CreateDirectory(path)
            End If

            ' Normalizes the folder to exactly one trailing backslash, e.g. "C:\Out" and "C:\Out\"
            ' both give "C:\Out\", for the containment test below.
            Dim baseFolder As String = IO.Path.GetFullPath(path).TrimEnd("\"c) & "\"

            For Each a As Mime.Attachment In msg.Attachments
                Dim name As String = If(a.Filename, String.Empty)
                ' Keeps only the part after the last slash or backslash, so "docs/x.pdf" becomes
                ' "x.pdf"; a Nothing file name becomes empty first.
                name = name.Substring(name.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
                Dim target As String = path & "\" & name
                Dim fullTarget As String = IO.Path.GetFullPath(target)
                ' Skips names that resolve outside the folder or to the folder itself, e.g. ".."
                ' resolves to "C:\" and an empty name to "C:\Out\", so neither is saved.
                If Not fullTarget.StartsWith(baseFolder, StringComparison.OrdinalIgnoreCase) OrElse fullTarget.Length <= baseFolder.Length Then
                    Continue For
                End If
                ' The file is saved to the unnormalized target, and that same string is what the
                ' returned array contains.
                a.Save(target, True)
                returnit.Add(target)
            Next

        Catch ex As Exception
        End Try

        ' An exception ends the loop without a message; paths saved before it are still returned.
        Return returnit.ToArray

    End Function

#End Region

#Region "Cancel Orders Work"

    ''' <summary>
    ''' args(0) is the client number, args(1) the file number (trimmed) and args(2) the path used to
    ''' load link credentials; the result is True unless an exception is caught.
    ''' </summary>
    Public Function CancelOrders(ByRef args() As String, skipReason As Boolean) As Boolean

        CancelOrders = True
        Dim cancelReason As String = "N/A"

        Dim clientId As Integer = 0
        Dim ccMasterID As Long = 0

        Try
            Dim linkCreds As Models.Credentials.LinkCredentials = Classes.Credentials.GetLinkCredentials(args(2))

            ' The client ID and master ID both stay 0 unless these lookups return other values,
            ' and both are sent to the API as numbers.
            Using Smashers As New TelteNexClient

                clientId = Smashers.GetClientIDByClientNo(args(0))
                ccMasterID = Smashers.GetCCMasterIdByClientIdAndFileNo(clientId, args(1).Trim)

            End Using

            If Not skipReason Then


                '''' Create a form here to gather the results. ''''

                Using f As New RejectForm
                    f.isCancelOrder = True
                    f.ShowDialog()
                    ' A cancelled form or a blank reason leaves "N/A" as the reason, and the
                    ' request is still sent.
                    If Not f.cancel Then
                        cancelReason = f.reason.Trim
                        If cancelReason = String.Empty Then
                            cancelReason = "N/A"
                        End If
                    End If

                End Using

            Else
                cancelReason = "File was canceled"

            End If

            ' The user name, file number and reason are escaped for the query string; the numeric
            ' IDs are sent as they are.
            CallBrariZaAPI(WebMethods.GETMethod, "Client/File/Email/CancelOrders?EmailID=" & Uri.EscapeDataString(linkCreds.userName) & "&FileNo=" & Uri.EscapeDataString(args(1).Trim) & "&ccMasterID=" & ccMasterID.ToString & "&FileClientID=" & clientId.ToString &
                               "&notes=" & Uri.EscapeDataString(cancelReason), "")


        Catch ex As Exception
            CancelOrders = False
            MessageBox.Show(ex.Message.ToString, "CancelOrders")

        End Try

    End Function

#End Region

#Region "User Activity"

    ''' <summary>
    ''' Records one activity line for the user; the result is the API call's Boolean, or False if
    ''' anything throws.
    ''' </summary>
    Public Function InsertUserActivity(dataPath As String, activity As String, clientNo As String) As Boolean

        InsertUserActivity = False

        Try

            Dim clientId As Integer = 0

            ' A blank client number skips the lookup and sends ClientID=0.
            If Not String.IsNullOrEmpty(clientNo) Then
                Using Smashers As New TelteNexClient
                    clientId = Smashers.GetClientIDByClientNo(clientNo)
                End Using
            End If

            Dim linkCreds As Models.Credentials.LinkCredentials

            If Not String.IsNullOrEmpty(dataPath) Then
                linkCreds = Classes.Credentials.GetLinkCredentials(dataPath)
            Else
                ' Without a data path, the current Windows account name stands in as the user
                ' name.
                linkCreds = New Models.Credentials.LinkCredentials With {.userName = System.Security.Principal.WindowsIdentity.GetCurrent.Name}
            End If

            ' This local named Uri hides System.Uri, so the escaping calls below must use the full
            ' System.Uri name.
            Dim Uri As New StringBuilder
            Uri.Append("user/InsertUserActivity?")
            Uri.Append("useremail=").Append(System.Uri.EscapeDataString(linkCreds.userName)).Append("&")
            ' The activity text is prefixed with the local time in yyyy-MM-dd HH:mm:ss.fff form
            ' and " - "; only the activity part is escaped, and a Nothing activity becomes empty.
            Uri.Append("activity=").Append(DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff")).Append(" - ").Append(System.Uri.EscapeDataString(If(activity, String.Empty))).Append("&")
            Uri.Append("ClientID=").Append(clientId)

            InsertUserActivity = CallBrariZaAPI(WebMethods.GETMethod, Uri.ToString, "")


        Catch ex As Exception

        End Try

    End Function

#End Region

#Region "CSC Verification"

    ''' <summary>
    ''' What VerifyCSCLoginCredentials hands back to StartCSC: the FIPS code and the property's
    ''' state and county, all empty unless every check passed.
    ''' </summary>
    Private Class CSCReturn
        Public fipsCode As String
        Public state As String
        Public county As String
    End Class

    ''' <summary>
    ''' Runs three GET checks in order (credentials, county support, FIPS lookup); any failure shows
    ''' a message and returns the result with all fields empty, so an empty fipsCode marks a failed
    ''' check.
    ''' </summary>
    Private Function VerifyCSCLoginCredentials(clientId As Integer, dataPath As String, fileNo As String, creds As Models.Credentials.LinkCredentials) As CSCReturn

        ' The database routines are initialized with the data path before PropertyDAL uses them;
        ' this happens outside the Try, so its errors are not caught here.
        Dim db As New DbRoutines
        db.InitializeCodebase(dataPath)
        Dim result As New CSCReturn
        result.fipsCode = String.Empty
        result.state = String.Empty
        result.county = String.Empty

        Try

            Dim request As WebRequest = WebRequest.Create(MakeRequestPath("User/ERecording/CSC/VerifyCSCLoginCredentials?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&clientID=" & clientId.ToString))
            request.Method = "GET"
            ' Each request waits up to 60 seconds, and MaxJsonLength is raised so large responses
            ' are not rejected by the serializer's size limit.
            request.Timeout = 60000
            request.ContentType = "application/json"
            Dim serializer As New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim credentialsResponse As CSCValidateCredentialsResponse = Nothing

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim json As String = reader.ReadToEnd()
                credentialsResponse = serializer.Deserialize(Of CSCValidateCredentialsResponse)(json)
            End Using

            ' A missing response body and an explicit invalid flag are treated the same way.
            If credentialsResponse Is Nothing OrElse Not credentialsResponse.CredentialsValid Then
                MessageBox.Show("CSC Credentials are Invalid.", "Invalid Credentials", MessageBoxButtons.OK)
                Return result
            End If

            Dim propertyData As New PropertyDAL(dataPath, db)
            ' The property record's state and county feed both of the following requests.
            Dim prop As [PROPERTY] = propertyData.GetRecord(fileNo, 1)
            If prop Is Nothing Then
                MessageBox.Show("No property record was found.")
                Return result
            End If

            ' The second check asks whether CSC serves the property's state and county, using the
            ' same user and client as the first.
            request = WebRequest.Create(MakeRequestPath("User/ERecording/CSC/VerifyIfCSCWorksInThisStateAndCounty?state=" & prop.PROPSTATE & "&countyName=" & prop.PROPCOUNTY & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&clientID=" & clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            serializer = New JavaScriptSerializer
            serializer.MaxJsonLength = Integer.MaxValue
            Dim countyResponse As CSCCountyResponse = Nothing

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim json As String = reader.ReadToEnd()
                countyResponse = serializer.Deserialize(Of CSCCountyResponse)(json)
            End Using

            If countyResponse Is Nothing OrElse Not countyResponse.cscWorksInThisCounty Then
                MessageBox.Show("Invalid County Found.")
                Return result
            End If

            ' The third request runs only after the first two pass, and an empty FIPS code counts
            ' as a failure.
            request = WebRequest.Create(MakeRequestPath("User/ERecording/CSC/GetFIPSCodeForStateAndCounty?state=" & prop.PROPSTATE & "&countyName=" & prop.PROPCOUNTY & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&clientID=" & clientId.ToString))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"
            serializer = New JavaScriptSerializer
            serializer.MaxJsonLength = Integer.MaxValue
            Dim fipsResponse As CSCFipsResponse = Nothing

            Using reader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim json As String = reader.ReadToEnd()
                fipsResponse = serializer.Deserialize(Of CSCFipsResponse)(json)
            End Using

            If fipsResponse Is Nothing OrElse fipsResponse.FipsCode = String.Empty Then
                MessageBox.Show("Fips Code not found.")
                Return result
            End If

            ' All three checks passed, so the FIPS code and the property's location are filled in
            ' together.
            result.fipsCode = fipsResponse.FipsCode
            result.state = prop.PROPSTATE
            result.county = prop.PROPCOUNTY
            Return result

        Catch ex As Exception
            ' Exceptions such as a WebException from GetResponse on an error status show their
            ' text and fall through to the empty result.
            MessageBox.Show(ex.Message)
        End Try

        Return result

    End Function

#End Region

End Class
