' Prepares the email composer when the form loads. It resolves the current branch and the company
' settings. It looks up the client and file from the command-line arguments and gathers recipients
' from the file's parties, critical items, buyer/seller rows, a web API and a local saved-contacts
' file. Those recipients feed autocomplete on the To/Cc/Bcc boxes and the grid. If EmailDoc names
' a .eml or .msg file, EmailType 1, 2 or 3 prefills a resend, reply or forward. EmailType 0 builds
' a new message with signature, formatting defaults, attachments and a composed subject. Settings
' must load first, because every later step reads currentBranch and companyEmailOptions.
Imports CARD = CALMENO.DAL.EDMX.CARD
Imports System.ComponentModel
Imports System.IO
Imports File = System.IO.File
Imports System.Web.UI
Imports welteTix.ccLink
Imports dalreZa
Imports CefSharp
Imports CefSharp.DevTools
Imports IxmeFen
Imports DTI.ImageMan.Interop
Imports EASendMail
Imports MailBee
Imports MailBee.Mime
Imports MailBee.Outlook
Imports Microsoft.Azure
Imports Microsoft.WindowsAzure.Storage
Imports Microsoft.WindowsAzure.Storage.Blob
Imports Newtonsoft.Json
Imports SKCLNET
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.RadFormElement
Imports TXSpell.Formatting
Imports TXTextControl
Imports TXTextControl.Spell

Partial Public Class EmailForm
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Runs top to bottom and fills shared form fields (Players, PlayersSaved, Atts, AttsBee,
    ''' Subject, sig, confidential) that other members of the partial class use later. args(0) is
    ''' the client number, args(1) the file number (blank means no file) and args(2) the codebase
    ''' key passed to every DAL. A missing branch or settings file closes the form and exits early.
    ''' </summary>
    Private Sub EmailForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' cc stays Nothing unless a file record is found. The subject builder near the end reads
        ' cc.REFINANCE.
        Dim cc As CCMASTER = Nothing

        ' The loop keeps the first branch whose name matches MRUBranch ignoring case.
        ' String.Compare with True returns 0 for "Main" and "MAIN". If nothing matches,
        ' currentBranch keeps its prior value.
        branches = Branches.GetSettings()
        'Get the current branch from settings to see what email address to use for emails
        For Each branch In branches.Branches.ToList()
            If String.Compare(MRUBranch, branch.name, True) = 0 Then
                currentBranch = branch
                Me.Refresh()
                Exit For
            End If
        Next


        ' The OAuth wrapper is built only once. An instance already set on the form is reused.
        If _oauthWrapper Is Nothing Then
            _oauthWrapper = New oAuthWrapper(OauthProvider.CreateMsOffice365Provider())
        End If


        ' Everything below dereferences currentBranch without checking it, so this guard must run
        ' before any of that code.
        If currentBranch Is Nothing Then
            MessageBox.Show("Could not load Current Branch.")
            Me.Close()
            Exit Sub
        End If

        ' Company options are read from the branch's own Path. Each branch can therefore point at
        ' a different settings location.
        companyOptions = CompanyOptions.GetSettings(currentBranch.Path)
        If companyOptions Is Nothing Then
            MessageBox.Show("Could not load Company Options.")
            Me.Close()
            Exit Sub
        End If

        'Get Company option email settings file and load it up
        companyEmailOptions = CompanyOptionsEmail.GetSettings(currentBranch.Path)
        ' companyEmailOptions supplies the SMTP label, the fallback Bcc address and the subject
        ' switches. A form without it cannot continue.
        If companyEmailOptions Is Nothing Then
            MessageBox.Show("Could not load Company Email Options.")
            Me.Close()
            Exit Sub
        End If

        ' The same args(2) value serves as the credentials key here and as the codebase argument
        ' for dbEngine and every DAL below.
        creds = Classes.Credentials.GetLinkCredentials(args(2))

        ' The service client is disposed by Using. ccMasterID is set only when a file number is
        ' given. The additional-contacts API call later sends both ClientID and ccMasterID.
        Using c As New welteTix.ccLink.TelteNexClient
            ClientID = c.GetClientIDByClientNo(args(0))
            If Not String.IsNullOrEmpty(args(1).Trim()) Then
                ccMasterID = c.GetCCMasterIdByClientIdAndFileNo(ClientID, args(1))
            End If
        End Using

        ' Minimum and maximum widths are both pinned to the panel width with a maximum height of
        ' 0. In WinForms a 0 means no limit, so AutoSize can only grow the box downward as
        ' addresses wrap. The Cc and Bcc boxes follow the same pattern.
        uxToAddress.AutoSize = True
        uxToAddress.MinimumSize = New Size(uxToAddressPanel.Width, 0)
        uxToAddress.MaximumSize = New Size(uxToAddressPanel.Width, 0)
        uxCcAddress.AutoSize = True
        uxCcAddress.MinimumSize = New Size(uxCcAddressPanel.Width, 0)
        uxCcAddress.MaximumSize = New Size(uxCcAddressPanel.Width, 0)
        uxBccAddress.AutoSize = True
        uxBccAddress.MinimumSize = New Size(uxBccAddressPanel.Width, 0)
        uxBccAddress.MaximumSize = New Size(uxBccAddressPanel.Width, 0)

        'Attachments
        uxAttachments.MinimumSize = New Size(uxAttachmentsPanel.Width, 24)
        ' The attachment list grows in height as items are added. The height cap is applied near
        ' the end of the method, once the list has been bound.
        uxAttachments.AutoSize = True
        With uxAttachments
            .AllowColumnReorder = False
            .AllowColumnResize = False
            .AllowEdit = False
            .AllowRemove = False
            .AutoScroll = True
            .EnableKineticScrolling = False
            .SelectLastAddedItem = False
            ' Integer division fits three tiles per row with a small gap. For example, a 600-pixel
            ' panel gives 600 \ 3 - 10 = 190-pixel-wide items.
            .ItemSize = New Size(uxAttachmentsPanel.Width \ 3 - 10, 40)
            .ItemSpacing = 1

            ' The border is switched off on the underlying visual element, which must be cast to
            ' LightVisualElement to expose DrawBorder.
            CType(.ListViewElement, LightVisualElement).DrawBorder = False
        End With


        ' A blank file number skips every file-based lookup. If InitializeCodebase returns False,
        ' those lookups are skipped as well, but the rest of the load continues.
        If args(1).Trim = String.Empty Then
            'used for blueprint forms

        ElseIf dbEngine.InitializeCodebase(args(2)) Then
            'Get detail for CC_MASTER record
            Dim ccm As New welteTix.CcMasterDAL(args(2), dbEngine)
            ' GetRecord may return Nothing for an unknown file number. The party blocks below are
            ' then skipped, but critical items, buyer/seller rows and API contacts are still
            ' fetched.
            cc = ccm.GetRecord(args(1).Trim)


            If Not cc Is Nothing Then

                ' Each party block follows the same rule. A Player is created only for a non-empty
                ' email, with Selected False and NameAndEmail set to the bare address. It is added
                ' only if no existing Player has an equal Email. Because lender is checked first,
                ' a lender and customer sharing one address appear once, labelled "Lender".
                If cc.LENDEMAIL <> String.Empty Then

                    Dim dto As New welteTix.Player
                    dto.Email = cc.LENDEMAIL
                    dto.Name = cc.LENDCONTCT
                    dto.Company = cc.LENDNAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Lender"
                    dto.Selected = False
                    ' The query counts existing players with an equal Email. A count of 0 means
                    ' the address is new. This check repeats for every contact source below.
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                If cc.CUSTEMAIL <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.CUSTEMAIL
                    dto.Name = cc.CUSTCONTCT
                    dto.Company = cc.CUSTNAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Customer"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                If cc.INVTEMAIL <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.INVTEMAIL
                    dto.Name = cc.INVTCONTCT
                    dto.Company = cc.INVTNAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Investor"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                If cc.RLT1EMAIL <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.RLT1EMAIL
                    dto.Name = cc.RLT1CONTCT
                    dto.Company = cc.RLT1NAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Realtor 1"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                ' Realtor agent entries have no contact name. The agency name goes in Company
                ' instead.
                If cc.RLT1AGTEML <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.RLT1AGTEML
                    dto.Name = String.Empty
                    dto.Company = cc.REALTYAGT1
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Realtor 1 Agent"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If


                If cc.RLT2EMAIL <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.RLT2EMAIL
                    dto.Name = cc.RLT2CONTCT
                    dto.Company = cc.RLT2NAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Realtor 2"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                If cc.RLT2AGTEML <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.RLT2AGTEML
                    dto.Name = String.Empty
                    dto.Company = cc.REALTYAGT2
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Realtor 2 Agent"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                If cc.SRCHEMAIL <> String.Empty Then
                    Dim dto As New welteTix.Player
                    dto.Email = cc.SRCHEMAIL
                    dto.Name = cc.SRCHCONTCT
                    dto.Company = cc.SRCHNAME
                    dto.NameAndEmail = dto.Email
                    dto.Type = "Searcher"
                    dto.Selected = False
                    If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                        Players.Add(dto)
                    End If
                End If

                ' CLOSEPREP holds an operator code, not an address. The operator record supplies
                ' the email and is used only if it exists and has one.
                If cc.CLOSEPREP <> String.Empty Then

                    Dim oDal As New OperatorsDAL(args(2), dbEngine)

                    Dim oper As [OPERATOR] = oDal.GetRecord(cc.CLOSEPREP)
                    If Not oper Is Nothing AndAlso oper.operEmail <> String.Empty Then
                        Dim dto As New welteTix.Player
                        dto.Email = oper.operEmail
                        dto.Name = oper.operName
                        ' Operators have no company field, so the operator name fills both Name
                        ' and Company.
                        dto.Company = oper.operName
                        dto.NameAndEmail = dto.Email
                        dto.Type = "Closing Preparor"
                        dto.Selected = False
                        If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                            Players.Add(dto)
                        End If
                    End If

                End If

            End If

            ' The cards DAL resolves each critical item's TOCODE to a card record that carries the
            ' email and contact name.
            Dim cDal As New CardsDAL(args(2), dbEngine)

            'Critical Items
            If args(1).Trim <> String.Empty Then
                Dim itDal As New CritItemsDAL(args(2), dbEngine)
                Dim lstItems As List(Of welteTix.ccLink.CRITITEM) = itDal.GetRecord(args(1).Trim())

                For Each ci As welteTix.ccLink.CRITITEM In lstItems
                    If ci.TOCODE <> String.Empty Then
                        Dim cd As CARD = cDal.GetRecord(ci.TOCODE)
                        If Not cd Is Nothing AndAlso cd.CARDEMAIL <> String.Empty Then
                            Dim dto As New welteTix.Player
                            dto.Email = cd.CARDEMAIL
                            dto.Name = cd.CARDCONTCT
                            ' Company is the first line of NAMEADDRX. Substring(0, idx + 1) keeps
                            ' the text through the first character of the line break. For
                            ' "Acme\r\nMain St", idx is 4 and the result is the first five
                            ' characters. With no break, IndexOf returns -1 and the whole text is
                            ' used.
                            Dim idx As Integer = ci.NAMEADDRX.IndexOf(vbCrLf)
                            If idx = 0 Then
                                idx = ci.NAMEADDRX.IndexOf(vbCr)
                            End If
                            Dim cname As String = String.Empty
                            If idx > 0 Then
                                cname = ci.NAMEADDRX.Substring(0, idx + 1)
                            Else
                                cname = ci.NAMEADDRX
                            End If
                            dto.Company = cname
                            dto.NameAndEmail = dto.Email
                            dto.Type = "Critical Item"
                            dto.Selected = False
                            If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                                Players.Add(dto)
                            End If
                        End If
                    End If
                Next

                Dim bsDal As New BsInfoDAL(args(2), dbEngine)
                Dim cont As List(Of BSINFO) = bsDal.GetRecord(args(1).Trim)

                ' Each buyer/seller row can contribute up to three addresses, all sharing BSNAME.
                ' BSFLAG "B" labels the row "Buyer n" and any other flag labels it "Seller n". For
                ' example, flag "B" with BSORDER 2 gives Type and Company "Buyer 2".
                For Each b As BSINFO In cont

                    If b.BSEMAIL1 <> String.Empty Then
                        Dim dto As New welteTix.Player
                        dto.Email = b.BSEMAIL1
                        dto.Name = b.BSNAME
                        If b.BSFLAG = "B" Then
                            dto.Type = "Buyer " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        Else
                            dto.Type = "Seller " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        End If
                        dto.Selected = False
                        dto.NameAndEmail = dto.Email
                        If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                            Players.Add(dto)
                        End If
                    End If

                    If b.BSEMAIL2 <> String.Empty Then
                        Dim dto As New welteTix.Player
                        dto.Email = b.BSEMAIL2
                        dto.Name = b.BSNAME
                        If b.BSFLAG = "B" Then
                            dto.Type = "Buyer " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        Else
                            dto.Type = "Seller " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        End If
                        dto.NameAndEmail = dto.Email
                        dto.Selected = False
                        If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                            Players.Add(dto)
                        End If
                    End If

                    If b.BSEMAIL3 <> String.Empty Then
                        Dim dto As New welteTix.Player
                        dto.Email = b.BSEMAIL3
                        dto.Name = b.BSNAME
                        If b.BSFLAG = "B" Then
                            dto.Type = "Buyer " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        Else
                            dto.Type = "Seller " & b.BSORDER.ToString
                            dto.Company = dto.Type
                        End If
                        dto.NameAndEmail = dto.Email
                        dto.Selected = False
                        If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                            Players.Add(dto)
                        End If

                    End If

                Next
            End If

            ' A GET to the file-additional-contacts endpoint is built from ClientID and ccMasterID
            ' in the query string. The JSON reply is deserialized into the response type, and both
            ' the object and its contacts list are checked for Nothing before use.
            Dim contacts As GetFileAdditionalContactsResponse = JsonConvert.DeserializeObject(Of GetFileAdditionalContactsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "FileAdditionalContact/GetFileAddtlContactByCode?ClientID=" & ClientID & "&ccMasterID=" & ccMasterID, ""))

            If contacts IsNot Nothing Then

                If contacts.contacts IsNot Nothing Then

                    For Each contact In contacts.contacts
                        If contact.email <> String.Empty Then
                            Dim dto As New welteTix.Player
                            dto.Email = contact.email
                            dto.Name = contact.Name
                            dto.NameAndEmail = dto.Email
                            ' The contact's numeric ContactType is matched against the IDs in
                            ' contactTypes, and the matching type name becomes both Type and
                            ' Company.
                            dto.Type = (From c In contacts.contactTypes Where c.ID = contact.ContactType).FirstOrDefault.ContactType
                            dto.Company = dto.Type
                            dto.Selected = False

                            If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                                Players.Add(dto)
                            End If
                        End If
                    Next
                End If
            End If
        End If

        'User Contacts list
        Dim user As String = dalreZa.Helper.GetSettingsFolder() & "Lists - User eMail Contacts.Dat"
        ' Each line of the saved-contacts file that contains "@" counts as an address. Other lines
        ' are ignored. These go to PlayersSaved, not Players, with no name or type. Any address
        ' already among the file contacts, or already read, is skipped.
        If File.Exists(user) Then
            Using r As StreamReader = New StreamReader(user)
                Dim line As String
                line = r.ReadLine()
                While Not line Is Nothing
                    If line.Contains("@") Then
                        Dim dto As New welteTix.Player
                        dto.Email = line
                        dto.NameAndEmail = line
                        If (From player As Player In Players Where player.Email = dto.Email Select player).Count = 0 Then
                            If (From player As Player In PlayersSaved Where player.Email = dto.Email Select player).Count = 0 Then
                                PlayersSaved.Add(dto)
                            End If
                        End If
                    End If
                    line = r.ReadLine()
                End While
            End Using
        End If

        ' Both lists are sorted by Email. lstPlayers is a merged, sorted copy with no separator,
        ' used only for autocomplete.
        Players = (From x In Players Order By x.Email).ToList
        PlayersSaved = (From x In PlayersSaved Order By x.Email).ToList
        Dim lstPlayers As List(Of Player) = New List(Of Player)
        lstPlayers.AddRange(Players)
        lstPlayers.AddRange(PlayersSaved)
        lstPlayers = (From x In lstPlayers Order By x.Email).ToList

        ' Players becomes the grid's list: file contacts, then a "[SEPARATOR]" row, then saved
        ' contacts. The separator is added only when both groups are non-empty. For example,
        ' Players {b@x} and Saved {a@y} give the grid b@x, [SEPARATOR], a@y, while autocomplete
        ' shows a@y, b@x.
        If Players.Count > 0 AndAlso PlayersSaved.Count > 0 Then
            Dim p As New Player
            p.Email = "[SEPARATOR]"
            p.NameAndEmail = "[SEPARATOR]"
            Players.Add(p)
        End If

        Players.AddRange(PlayersSaved)

        ' Each address box gets its own BindingSource over the same list, so the three boxes do
        ' not share one current-item position. Suggestions display NameAndEmail and insert Email.
        Dim bs = New BindingSource()
        bs.DataSource = lstPlayers
        uxToAddress.AutoCompleteDataSource = bs
        uxToAddress.AutoCompleteValueMember = "Email"
        uxToAddress.AutoCompleteDisplayMember = "NameAndEmail"

        Dim bs2 = New BindingSource()
        bs2.DataSource = lstPlayers
        uxCcAddress.AutoCompleteDataSource = bs2
        uxCcAddress.AutoCompleteValueMember = "Email"
        uxCcAddress.AutoCompleteDisplayMember = "NameAndEmail"

        Dim bs3 = New BindingSource()
        bs3.DataSource = lstPlayers
        uxBccAddress.AutoCompleteDataSource = bs3
        uxBccAddress.AutoCompleteValueMember = "Email"
        uxBccAddress.AutoCompleteDisplayMember = "NameAndEmail"

        ' The grid binds to Players after the separator and saved contacts are appended, so it
        ' shows both groups.
        RadGridView1.DataSource = Players
        HelperFunctions.ResizeGridColumns(RadGridView1)

        ' Any non-zero EmailReturnReceipt turns the read-receipt box on. Only 0 leaves it off.
        If currentBranch.EmailReturnReceipt = 0 Then
            uxReadReceiptCheckbox.ToggleState = ToggleState.Off
        Else
            uxReadReceiptCheckbox.ToggleState = ToggleState.On
        End If

        uxSmtpLabel.Text = companyEmailOptions.SMTPServer

        'Show the UserName
        If UseCompanyInfo = False Then
            uxUserLabel.Text = currentBranch.EmailAddress
        Else
            ' UseCompanyInfo decides whether the shown sender is the company-wide address or the
            ' branch's own address.
            uxUserLabel.Text = companyEmailOptions.EmailAddress
        End If

        'Formatting for Replies and Forwards
        If EmailDoc <> String.Empty Then
            ' Only .eml and .msg files are loaded, and the extension is compared in lower case.
            ' Any other EmailDoc extension leaves the form unfilled by this block.
            Dim ext As String = System.IO.Path.GetExtension(EmailDoc).ToLower()

            If ext = ".eml" OrElse ext = ".msg" Then
                Dim c As New MailBee.Mime.MailMessage()

                If System.IO.Path.GetExtension(EmailDoc).ToLower() = ".eml" Then
                    c.LoadMessage(EmailDoc)
                Else
                    ' .msg files are converted into a MailBee MailMessage, so all three cases
                    ' below work on the same message type.
                    Dim msgConverter As MsgConvert = New MsgConvert("YOUR-MAILBEE-LICENSE-KEY")
                    c = msgConverter.MsgToMailMessage(EmailDoc)
                End If

                ' EmailType 1 resends, 2 replies and 3 forwards. Any other value skips prefilling
                ' from the loaded message.
                Select Case EmailType

                    Case 1
                        'Resend
                        Dim s As String = String.Empty

                        ' Addresses are joined with "; " and keep a trailing separator. For
                        ' example, a@x and b@y become "a@x; b@y; ". Cc and Bcc are built the same
                        ' way.
                        For Each item As MailBee.Mime.EmailAddress In c.To
                            s = s & item.Email & "; "
                        Next

                        uxToAddress.Text = s

                        Dim ccText As String = String.Empty

                        For Each item As MailBee.Mime.EmailAddress In c.Cc
                            ccText = ccText & item.Email & "; "
                        Next

                        uxCcAddress.Text = ccText

                        Dim bcc As String = String.Empty

                        For Each item As MailBee.Mime.EmailAddress In c.Bcc
                            bcc = bcc & item.Email & "; "
                        Next

                        uxBccAddress.Text = bcc

                        uxSubject.Text = "Resend - " & c.Subject

                        ' The HTML body is preferred. GetHtmlAndSaveRelatedFiles writes embedded
                        ' parts into the temp working folder so the HTML's references resolve.
                        ' Plain text is used only when there is no HTML body.
                        If c.BodyHtmlText <> String.Empty Then
                            c.Parser.WorkingFolder = System.IO.Path.GetTempPath()
                            Dim h As String = c.GetHtmlAndSaveRelatedFiles("", MailBee.Mime.VirtualMappingType.Auto, MessageFolderBehavior.RemoveAll)
                            uxEmail.Load(h, StringStreamType.HTMLFormat)

                        Else
                            uxEmail.Load(c.BodyPlainText, StringStreamType.PlainText)
                        End If


                        Dim lstAtts As New List(Of Attachments)

                        ' Each attachment with an empty SavedAs is written to the settings
                        ' folder's Queue directory, which is created on first use. GetFileName
                        ' strips any path from the attachment name. Resend also keeps the MailBee
                        ' attachment in AttsBee.
                        For Each a As MailBee.Mime.Attachment In c.Attachments
                            If a.SavedAs = String.Empty Then
                                Dim path As String = String.Empty
                                path = dalreZa.Helper.GetSettingsFolder() & "Queue"
                                If Not System.IO.Directory.Exists(path) Then
                                    System.IO.Directory.CreateDirectory(path)
                                End If
                                Dim attFileName As String = System.IO.Path.GetFileName(a.Filename)
                                a.Save(path & "\" & attFileName, True)
                                Dim att As New Attachments
                                att.FileName = path & "\" & attFileName
                                att.Name = a.Filename

                                lstAtts.Add(att)
                                AttsBee.Add(a)
                            End If
                        Next

                        ' Atts is replaced, not appended to, so only attachments from the loaded
                        ' message are shown.
                        Atts = lstAtts

                    Case 2
                        'Reply
                        If c.ReplyTo.AsString <> String.Empty Then
                            Dim s As String = String.Empty

                            For Each item As MailBee.Mime.EmailAddress In c.ReplyTo
                                s = s & item.Email & "; "
                            Next

                            uxToAddress.Text = s
                        Else
                            uxToAddress.Text = c.From.Email & ";"
                        End If

                        ' When Bcc-to-self is on, the branch address is preferred. The company
                        ' address is used only when the branch has none. If both are empty, Bcc
                        ' stays blank. The same rule appears for forwards and new messages.
                        If currentBranch.EmailBlindCopyMe <> 0 Then
                            If currentBranch.EmailAddress <> String.Empty Then
                                uxBccAddress.Text = currentBranch.EmailAddress & ";"
                            Else
                                If companyEmailOptions.EmailAddress <> String.Empty Then
                                    uxBccAddress.Text = companyEmailOptions.EmailAddress & ";"
                                End If
                            End If
                        End If

                        uxSubject.Text = "RE: " & c.Subject

                        If c.BodyHtmlText <> String.Empty Then
                            c.Parser.WorkingFolder = System.IO.Path.GetTempPath()
                            Dim h As String = c.GetHtmlAndSaveRelatedFiles("", MailBee.Mime.VirtualMappingType.Auto, MessageFolderBehavior.RemoveAll)

                            Dim l As New LoadSettings

                            ' Two blank lines are placed before the appended original. Append with
                            ' PreserveAll keeps the original formatting, so the reply text is
                            ' typed above the quoted message.
                            uxEmail.Text = vbCrLf & vbCrLf

                            uxEmail.Append(h, StringStreamType.HTMLFormat, AppendSettings.PreserveAll)
                        Else
                            uxEmail.Text = vbCrLf & vbCrLf
                            uxEmail.Load(c.BodyPlainText, StringStreamType.PlainText)
                        End If

                    Case 3
                        'Forward
                        If currentBranch.EmailBlindCopyMe <> 0 Then
                            If currentBranch.EmailAddress <> String.Empty Then
                                uxBccAddress.Text = currentBranch.EmailAddress & ";"
                            Else
                                If companyEmailOptions.EmailAddress <> String.Empty Then
                                    uxBccAddress.Text = companyEmailOptions.EmailAddress & ";"
                                End If
                            End If
                        End If

                        ' A forward leaves To empty. Only the subject prefix, the optional
                        ' self-Bcc, the body and the attachments are set.
                        uxSubject.Text = "FWD: " & c.Subject

                        If c.BodyHtmlText <> String.Empty Then
                            c.Parser.WorkingFolder = System.IO.Path.GetTempPath()
                            Dim h As String = c.GetHtmlAndSaveRelatedFiles("", MailBee.Mime.VirtualMappingType.Auto, MessageFolderBehavior.RemoveAll)
                            uxEmail.Load(h, StringStreamType.HTMLFormat)
                        Else
                            uxEmail.Load(c.BodyPlainText, StringStreamType.PlainText)
                        End If

                        ' This second pass resets the body to two blank lines and appends the HTML
                        ' after them. That leaves space above the forwarded content, as in a
                        ' reply.
                        If c.BodyHtmlText <> String.Empty Then
                            c.Parser.WorkingFolder = System.IO.Path.GetTempPath()
                            Dim h As String = c.GetHtmlAndSaveRelatedFiles("", MailBee.Mime.VirtualMappingType.Auto, MessageFolderBehavior.RemoveAll)
                            Dim l As New LoadSettings
                            uxEmail.Text = vbCrLf & vbCrLf
                            uxEmail.Append(h, StringStreamType.HTMLFormat, AppendSettings.PreserveAll)
                        Else
                            uxEmail.Text = vbCrLf & vbCrLf
                            uxEmail.Load(c.BodyPlainText, StringStreamType.PlainText)
                        End If

                        Dim lstAtts As New List(Of Attachments)

                        ' Attachments are saved to Queue as in a resend, but AttsBee is not filled
                        ' here.
                        For Each a As MailBee.Mime.Attachment In c.Attachments
                            If a.SavedAs = String.Empty Then
                                Dim path As String = String.Empty
                                path = dalreZa.Helper.GetSettingsFolder() & "Queue"
                                If Not System.IO.Directory.Exists(path) Then
                                    System.IO.Directory.CreateDirectory(path)
                                End If
                                Dim attFileName As String = System.IO.Path.GetFileName(a.Filename)
                                a.Save(path & "\" & attFileName, True)
                                Dim att As New Attachments
                                att.FileName = path & "\" & attFileName
                                att.Name = a.Filename
                                lstAtts.Add(att)
                            End If
                        Next

                        Atts = lstAtts

                End Select


            End If

        End If

        ' EmailType 0 is a new message. The rest of this block sets recipients, body, formatting,
        ' attachments and subject.
        If EmailType = 0 Then
            If ToAddress <> String.Empty Then
                ' A trailing ";" is added when missing, so "a@x" becomes "a@x;" and matches the
                ' format used elsewhere. An empty ToAddress leaves the box untouched.
                If ToAddress(ToAddress.Length - 1) <> ";" Then
                    ToAddress += ";"
                End If
                uxToAddress.Text = ToAddress
            End If

            If currentBranch.EmailBlindCopyMe <> 0 Then
                If currentBranch.EmailAddress <> String.Empty Then
                    uxBccAddress.Text = currentBranch.EmailAddress & ";"
                Else
                    If companyEmailOptions.EmailAddress <> String.Empty Then
                        uxBccAddress.Text = companyEmailOptions.EmailAddress & ";"
                    End If
                End If
            End If

            'Set the Signature
            sig = currentBranch.EmailSignature.Replace("++++", vbCrLf)

            'Set Confidentiality when sending
            confidential = GetConfidentialityStatement()

            'Insert both signature and confidentiality lines
            InsertSignatureConfidential()

            ' The caret returns to the start after the signature and confidentiality lines are
            ' inserted, so the caller's Message lands above them.
            uxEmail.Select(0, 0)
            If Message <> String.Empty Then
                ' Non-RTF messages are inserted as plain text with "<br>" turned into line breaks,
                ' so "Hi<br>Thanks" becomes two lines. RTF is loaded into the selection with links
                ' and images kept.
                If HelperFunctions.IsRTFText(Message) = False Then
                    uxEmail.Selection.Text = Message.Replace("<br>", vbCrLf)
                Else
                    Dim lo As New LoadSettings
                    lo.LoadHypertextLinks = True
                    lo.LoadImages = True
                    uxEmail.Selection.Load(Message, StringStreamType.RichTextFormat, lo)
                End If

            End If

            ' The font drop-down lists every installed font family by name.
            Dim font As New Drawing.Text.InstalledFontCollection

            For Each fontfamily As FontFamily In font.Families
                fontNames.Add(fontfamily.Name)
            Next

            FontNameDropDown.DataSource = fontNames

            ' Sizes 8 to 20 are added with integer Values, so the integer SelectedValue
            ' assignments below can match them.
            For i = 8 To 20
                Dim item As New RadListDataItem
                item.Text = i.ToString
                item.Value = i
                FontSizeDropDown.Items.Add(item)
            Next

            uxEmail.Select(0, 0)

            ' Company font defaults are applied first. The branch's own font name and size then
            ' override them, but only when set. Reversing this order would let company settings
            ' win.
            If companyOptions.FontsMargins IsNot Nothing Then
                FontNameDropDown.SelectedValue = companyOptions.FontsMargins.TextFontName
                FontSizeDropDown.SelectedValue = companyOptions.FontsMargins.TextFontSize
                BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontBold)
                ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontItalic)
                UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontUnderline)
                StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(companyOptions.FontsMargins.TextFontStrikethru)

                ' The stored color is a Win32 COLORREF integer, which FromWin32 converts to a
                ' Color.
                uxEmail.Selection.ForeColor = ColorTranslator.FromWin32(companyOptions.FontsMargins.TextForeColor)
            End If

            If currentBranch.EmailFontName <> String.Empty Then
                FontNameDropDown.SelectedValue = currentBranch.EmailFontName
            End If

            If currentBranch.EmailFontSize <> 0 Then
                FontSizeDropDown.SelectedValue = currentBranch.EmailFontSize
            End If

            ' Caller-supplied file paths are added to Atts, each shown under its bare file name.
            If Me.Attachments IsNot Nothing Then
                For Each item In Me.Attachments.ToList()

                    Dim att As New Attachments
                    att.FileName = item
                    att.Name = System.IO.Path.GetFileName(item)

                    Atts.Add(att)
                Next

            End If

            uxAttachmentsCountLabel.Text = String.Empty

            ' A subject is composed only when the caller gave none. Each part is joined with " -
            ' ". For example, attachments plus file 1234 give "Documents - File No. 1234". Each
            ' enabled option then appends its own part.
            If Subject = String.Empty Then

                If Atts.Count > 0 Then
                    Subject = "Documents"
                    ' The count label is filled only in this branch. When a subject was supplied,
                    ' it stays empty from the reset above.
                    uxAttachmentsCountLabel.Text = Atts.Count
                    uxAttachmentsCountLabel.TextAlignment = ContentAlignment.MiddleLeft
                    uxAttachmentsCountLabel.TextAlignment = ContentAlignment.MiddleRight
                End If

                If args(1).Trim <> String.Empty Then

                    If Subject <> String.Empty Then
                        Subject += " - "
                    End If
                    Subject += "File No. " & args(1).Trim

                End If

                If companyEmailOptions.IncludeDateAndTimeStampInSubject Then
                    If Subject <> String.Empty Then
                        Subject += " - "
                    End If
                    ' The timestamp uses the patterns "MMMM dd, yyyy" and "hh:mm tt", joined by "
                    ' @ ".
                    Subject += Now.ToString("MMMM dd, yyyy") & " @ " & Now.ToString("hh:mm tt")
                End If

                If companyEmailOptions.IncludeBuyerLastNameInSubject Then
                    If args(1).Trim <> String.Empty Then

                        If Subject <> String.Empty Then
                            Subject += " - "
                        End If


                        Dim contacts As BsInfoDAL = New BsInfoDAL(args(2), dbEngine)
                        Dim itx As New List(Of BSINFO)

                        ' Refinance files take names from seller rows ("S"). All other files use
                        ' buyer rows ("B").
                        If (cc.REFINANCE) = True Then
                            itx = contacts.GetRecord(args(1).Trim, "S")
                        Else
                            itx = contacts.GetRecord(args(1).Trim, "B")
                        End If

                        Dim cname As String = String.Empty
                        ' Last names are joined with "/", falling back to BSNAME when the last
                        ' name is blank. The trailing slash is then cut, so names X and Y give
                        ' "X/Y". The separator " - " has already been added before this point.
                        For Each b As BSINFO In itx
                            If b.BSLASTNAME <> String.Empty Then
                                cname += b.BSLASTNAME & "/"
                            Else
                                cname += b.BSNAME & "/"
                            End If
                        Next

                        If Not String.IsNullOrEmpty(cname) Then
                            Subject += cname.Substring(0, cname.Length - 1)
                        End If

                    End If
                End If


                If companyEmailOptions.IncludePropertyInSubject Then
                    If args(1).Trim <> String.Empty Then
                        Dim dalP = New PropertyDAL(args(2), dbEngine)
                        ' Property record 1 of the file supplies the street. The street is
                        ' appended only when it is non-empty.
                        Dim prop As [PROPERTY] = dalP.GetRecord(args(1).Trim, 1)


                        If prop.PROPSTREET <> String.Empty Then

                            If Subject <> String.Empty Then
                                Subject += " - "
                            End If

                            Subject += prop.PROPSTREET
                        End If
                    End If
                End If
            End If

            ' Replies, forwards and resends set uxSubject earlier. Only new messages reach this
            ' assignment.
            uxSubject.Text = Subject

        End If

        uxAttachments.DisplayMember = "Name"
        ' The attachment list binds to Atts and displays each item's Name.
        uxAttachments.DataSource = Atts

        uxAttachmentsCountLabel.AutoSize = True

        uxAttachments.MaximumSize = New Size(uxAttachmentsPanel.Width, 0)

        ' After binding, the list is capped at 125 pixels high once it passes 120, so further rows
        ' scroll. At exactly 125, AutoSize is toggled off and on to re-measure the list before the
        ' check.
        Select Case uxAttachments.Height
            Case Is = 125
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

        ' The spell checker is attached and the whole text is marked en-US. Any exception is
        ' swallowed, so spell-check setup never stops the form from loading.
        Try

            ' Set a default culture for the spell checker
            Dim culture As Globalization.CultureInfo = Globalization.CultureInfo.GetCultureInfo("en-US")
            ' Set spell checker for the text control
            uxEmail.SpellChecker = TxSpellChecker1
            uxEmail.SelectAll()
            uxEmail.Selection.Culture = culture
        Catch ex As Exception

        End Try

        ' The caret is reset because SelectAll above left the entire body selected.
        uxEmail.Select(0, 0)

        'Context Menu for Email RichTextBox
        Dim s2 As New RadMenuItem
        ' The body's context menu gets Open, Select All, Delete and Combine, with separators
        ' between them. Each item is wired to its click handler, and s2 is reused for each new
        ' item.
        s2.Text = "Open"
        s2.Name = "uxOpenMenu"
        AddHandler s2.Click, AddressOf uxOpenMenu_Click
        context.Items.Add(s2)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)
        s2 = Nothing

        s2 = New RadMenuItem
        s2.Text = "Select All"
        s2.Name = "uxSelectAll"
        AddHandler s2.Click, AddressOf uxSelectAllMenu_Click
        context.Items.Add(s2)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)
        s2 = Nothing

        s2 = New RadMenuItem
        s2.Text = "Delete"
        s2.Name = "uxDelete"
        AddHandler s2.Click, AddressOf uxDeleteMenu_Click
        context.Items.Add(s2)
        context.Items.Add(New Telerik.WinControls.UI.RadMenuSeparatorItem)
        s2 = Nothing

        s2 = New RadMenuItem
        s2.Text = "Combine"
        s2.Name = "uxCombine"
        AddHandler s2.Click, AddressOf uxCombine_Click
        context.Items.Add(s2)


        ' isLoading is cleared only after every control is filled and before the toolbar is synced
        ' to the text control's state.
        isLoading = False

        SyncToolbarControlsTextControl()

        ' The secure-email box is hidden and unchecked when no trigger word is configured.
        ' Otherwise it is shown, and its initial state comes from the API's answer for the client
        ' number.
        If String.IsNullOrEmpty(companyEmailOptions.SecureTriggerWord) Then
            ckSecure.Checked = False
            ckSecure.Visible = False
        Else
            ckSecure.Checked = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "client/SecureEmail?clientNo=" & args(0), "")
            ckSecure.Visible = True
        End If

    End Sub

End Class
