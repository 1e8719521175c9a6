' Sets up the email configuration form and runs the formatting toolbar for the signature editor
' txt1. On Load, the form reads the branch settings and picks the branch whose name matches
' BranchName. It then loads company options and company email options, fills the font, size and
' encryption lists, and copies the SMTP, OAuth and authentication values into the controls. The
' signature reaches txt1 through the signature radio button's handler. Toolbar buttons write
' formatting to txt1's selection, and SyncToolbarControlsTextControl copies the selection's
' formatting back to the buttons whenever the caret moves.
Imports System.Drawing.Text
Imports System.Text
Imports dalreZa
Imports Telerik.WinControls.UI


Partial Public Class EmailConfiguration
    Inherits Telerik.WinControls.UI.RadForm

    ' One 10 pt font per family name, shared by the font name drop-down entries.
    Private ReadOnly fontNameItemFonts As New Dictionary(Of String, Font)()

    ''' <summary>
    ''' Order matters here: currentBranch must be found before the company options can be loaded
    ''' from its Path, and every list must be filled before a SelectedValue is assigned to it. If
    ''' either options load returns Nothing, the form shows a message and closes before any control
    ''' is filled.
    ''' </summary>
    Private Sub EmailConfiguration_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' bLoading stays True from here until the last line of Load. The two early Close and Exit
        ' Sub paths leave it True.
        Me.bLoading = True
        ' Both fonts use the family and point size of the personal password box. Only the style
        ' differs: regular is used while a password is revealed, and italic once it is masked
        ' again.
        Me.fontNormal = New Font(uxAuthenticationPasswordPersonalTextBox.Font.FontFamily, uxAuthenticationPasswordPersonalTextBox.Font.SizeInPoints, FontStyle.Regular)
        Me.fontItalics = New Font(uxAuthenticationPasswordPersonalTextBox.Font.FontFamily, uxAuthenticationPasswordPersonalTextBox.Font.SizeInPoints, FontStyle.Italic)

        ' ----------------------------------------------------
        '   Password text set up for show/hide button.
        ' ----------------------------------------------------
        Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.Image = My.Resources.eye_closed
        ' The handlers are wired here rather than with Handles. Pressing the eye button reveals
        ' the password, and releasing it masks the password again, so the text shows only while
        ' the button is held.
        AddHandler Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.MouseDown, AddressOf uxAuthenticationPasswordPersonalTextBoxButtonElement_MouseDown
        AddHandler Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.MouseUp, AddressOf uxAuthenticationPasswordPersonalTextBoxButtonElement_MouseUp

        Me.uxAuthenticationPasswordPersonalTextBox.PasswordChar = "*"c
        Me.uxAuthenticationPasswordPersonalTextBox.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.uxAuthenticationPasswordPersonalTextBoxButtonElement})


        '     2. Company
        Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.DisplayStyle = Telerik.WinControls.DisplayStyle.Image
        Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.Image = My.Resources.eye_closed
        AddHandler Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.MouseDown, AddressOf uxAuthenticationPasswordCompanyTextBoxButtonElement_MouseDown
        AddHandler Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.MouseUp, AddressOf uxAuthenticationPasswordCompanyTextBoxButtonElement_MouseUp

        Me.uxAuthenticationPasswordCompanyTextBox.PasswordChar = "*"c
        Me.uxAuthenticationPasswordCompanyTextBox.RightButtonItems.AddRange(New Telerik.WinControls.RadItem() {Me.uxAuthenticationPasswordCompanyTextBoxButtonElement})

        '  ----------------------
        '   Load branch settings
        '  ----------------------
        Me.branches = dalreZa.Branches.GetSettings()
        ' The match ignores case, so a BranchName of "main" matches a branch named "Main". The
        ' loop stops at the first match. Later steps read currentBranch.Path, so BranchName must
        ' match one of the branches.
        For Each branch As dalreZa.Branches.Branch In Me.branches.Branches.ToList()
            If String.Compare(Me.BranchName, branch.name, True) = 0 Then
                Me.currentBranch = branch
                Me.Refresh()
                Exit For
            End If
        Next

        ' Setting ClientID for OAuth
        Using commandClient As New ccLink.TelteNexClient
            ' The client is disposed when the Using block ends. ClientID is read again at the end
            ' of Load to build the API query string.
            ClientID = commandClient.GetClientIDByClientNo(ClientNo)
        End Using

        ' Load company options
        Me.companyOptions = dalreZa.CompanyOptions.GetSettings(Me.currentBranch.Path)
        If Me.companyOptions Is Nothing Then
            MessageBox.Show("Could not load Company Options.")
            Me.Close()
            Exit Sub
        End If
        Me.companyEmailOptions = CompanyOptionsEmail.GetSettings(Me.currentBranch.Path)
        If Me.companyEmailOptions Is Nothing Then
            MessageBox.Show("Could not load Company Options.")
            Me.Close()
            Exit Sub
        End If

        ' This is the only entry in the OAuth provider list. The OAuth section below selects value
        ' 0 when the stored provider is -1.
        Me.uxModAuthType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Office 365", 0))

        '  -----------------
        '   Display options
        '  -----------------
        Dim installedFonts As New InstalledFontCollection()
        ' Each installed family name goes into two separate lists. The body font dropdown and the
        ' toolbar font dropdown each get their own data source.
        For Each family As FontFamily In installedFonts.Families
            Me.fontNames.Add(family.Name)

            Me.fontNamesBody.Add(family.Name)
        Next

        Me.FontNameDropDown.DataSource = Me.fontNames
        Me.uxFontNames.DataSource = Me.fontNamesBody

        ' populate font sizes
        For Each i As Integer In Enumerable.Range(8, 13)
            Dim fs As New Telerik.WinControls.UI.RadListDataItem()
            fs.Text = i.ToString()
            fs.Value = i

            Me.FontSizeDropDown.Items.Add(fs)
            Me.uxFontSizes.Items.Add(fs)
        Next

        ' check if font settings already exist
        If Me.companyOptions.FontsMargins IsNot Nothing Then
            ' The company-wide font settings are applied first. The branch's own email font name
            ' and size then override only the body dropdowns uxFontNames and uxFontSizes.
            Me.FontNameDropDown.SelectedValue = Me.companyOptions.FontsMargins.TextFontName
            Me.uxFontNames.SelectedValue = Me.companyOptions.FontsMargins.TextFontName
            Me.FontSizeDropDown.SelectedValue = Me.companyOptions.FontsMargins.TextFontSize
            Me.uxFontSizes.SelectedValue = Me.companyOptions.FontsMargins.TextFontSize
            Me.BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.companyOptions.FontsMargins.TextFontBold)
            Me.ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.companyOptions.FontsMargins.TextFontItalic)
            Me.UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.companyOptions.FontsMargins.TextFontUnderline)
            Me.StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.companyOptions.FontsMargins.TextFontStrikethru)
            ' FromWin32 reads the stored integer as a Win32 COLORREF, whose bytes are ordered red,
            ' green, blue from the low byte up.
            Me.txt1.Selection.ForeColor = System.Drawing.ColorTranslator.FromWin32(CInt(Me.companyOptions.FontsMargins.TextForeColor))
        End If
        ' An empty name or a zero size means the branch has no font of its own, so the company or
        ' default choice stays.
        If Me.currentBranch.EmailFontName <> String.Empty Then
            Me.uxFontNames.SelectedValue = Me.currentBranch.EmailFontName
        End If
        If Me.currentBranch.EmailFontSize <> 0 Then
            Me.uxFontSizes.SelectedValue = Me.currentBranch.EmailFontSize
        End If
        ' With no company and no branch size, the first entry is selected. That entry is 8, from
        ' the range above.
        If Me.uxFontSizes.SelectedValue Is Nothing Then
            Me.uxFontSizes.SelectedIndex = 0
        End If

        '  -------------------
        '   Encryption method
        '  -------------------
        Dim data As Telerik.WinControls.UI.RadListDataItem

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "Auto"
        data.Value = 0
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "SSL 2"
        data.Value = 12
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "SSL 3"
        data.Value = 48
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "TLS 1.0"
        data.Value = 192
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "TLS 1.1"
        data.Value = 768
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "TLS 1.2"
        data.Value = 3072
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "TLS Auto"
        ' The value 4032 equals 192 + 768 + 3072, the sum of the three TLS entries listed above
        ' it.
        data.Value = 4032
        Me.uxEncryptionDropDown.Items.Add(data)

        data = New Telerik.WinControls.UI.RadListDataItem()
        data.Text = "None"
        ' None uses -1, which keeps it apart from Auto at 0.
        data.Value = -1
        Me.uxEncryptionDropDown.Items.Add(data)

        '  -------------
        '   Load emails
        '  -------------
        ' load SMTP options
        Me.uxSmtpServerTextBox.Text = Me.companyEmailOptions.SMTPServer
        Me.uxSmtpPortTextBox.Text = Me.companyEmailOptions.SMTPPort
        ' This assignment works only because all the encryption items were added above. A stored
        ' mode that matches no item's Value leaves the dropdown without that selection.
        Me.uxEncryptionDropDown.SelectedValue = Me.companyEmailOptions.EncryptionMode

        ' check if we should tick checkboxes at all
        If Me.companyEmailOptions.IncludePropertyInSubject Then
            Me.uxIncludePropertyInSubject.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        End If
        If Me.companyEmailOptions.IncludeBuyerLastNameInSubject Then
            Me.uxIncludeBuyerLastNameInSubject.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        End If
        If Me.companyEmailOptions.IncludeDateAndTimeStampInSubject Then
            Me.uxIncludeDateAndTimeStampInSubject.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
        End If

        '   Friendly Name
        Me.uxFriendlyNameTextBox.Text = Me.currentBranch.EmailFriendlyName

        '   Email
        Me.uxEmailPersonalTextBox.Text = Me.currentBranch.EmailAddress

        Dim emailTextDetail = New StringBuilder()
        ' OAuth mode turns on uxModernAuth and fills the OAuth controls. Any other mode goes
        ' through the SMTP branch, where the personal login fields are filled only when
        ' authentication is not Disabled.
        If Me.currentBranch.EmailAuthenticationMode = dalreZa.Branches.AuthenticationMode.OAuth Then
            Me.uxModernAuth.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
            ' The toggle's handler is called directly, with the toggle as sender and Nothing for
            ' the event arguments, so that handler must accept a Nothing argument.
            uxModernAuth_ToggleStateChanged(uxModernAuth, Nothing)

            'Check Token Expiry
            If currentBranch.OAuthExpires.HasValue Then
                ' The expiry is written as month/day/year and then a 12-hour time with AM or PM.
                lblOAuthExpiry.Text = "Token expires on " + currentBranch.OAuthExpires.Value.ToString("MM/dd/yyyy") + " at " + currentBranch.OAuthExpires.Value.ToString("hh:mm:ss tt")
                btnOAuthAuthorize.Text = "Clear Token"
                ' The Tag records which action the button currently offers: "2" goes with Clear
                ' Token, and "1" goes with Authorize.
                btnOAuthAuthorize.Tag = "2"
            Else
                btnOAuthAuthorize.Text = "Authorize"
                btnOAuthAuthorize.Tag = "1"
            End If

            ' A stored value of -1 means no provider or port has been saved. It falls back to
            ' provider 0 (Office 365) and port 587.
            If Me.currentBranch.OAuthProvider = -1 Then
                Me.uxModAuthType.SelectedValue = 0
            Else
                Me.uxModAuthType.SelectedValue = Me.currentBranch.OAuthProvider
            End If
            If Me.currentBranch.OAuthPort = -1 Then
                ' The integer 587 is converted implicitly to the text "587".
                Me.uxModAuthPort.Text = 587
            Else
                Me.uxModAuthPort.Text = Me.currentBranch.OAuthPort
            End If
            Me.uxAuthenticationUserPersonalTextBox.Text = Me.currentBranch.EmailAuthenticationLogin
            ' The stored password is decrypted with the branch's BrariZaUser as the second
            ' argument, the same as in the SMTP branch below.
            Me.uxAuthenticationPasswordPersonalTextBox.Text = Me.ccData.Decrypt(Me.currentBranch.EmailAuthenticationPassword, Me.currentBranch.BrariZaUser)

            Me.uxEmailCompanyTextBox.Text = Me.companyEmailOptions.EmailAddress
            If Me.companyEmailOptions.AuthenticationMode <> dalreZa.Branches.AuthenticationMode.Disabled Then
                Me.uxAuthenticationCompanyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxAuthenticationUserCompanyTextBox.Text = Me.companyEmailOptions.AuthenticationLogin
                ' The company password is decrypted with an empty second argument. The personal
                ' password is decrypted with the branch's BrariZaUser. Saving must encrypt each
                ' with the same value.
                Me.uxAuthenticationPasswordCompanyTextBox.Text = Me.ccData.Decrypt(Me.companyEmailOptions.AuthenticationPassword, String.Empty)
            End If
        Else
            ' uxUseSMTP is marked checked in every non-OAuth case. Its ToggleState is set On only
            ' when personal authentication is enabled.
            Me.uxUseSMTP.IsChecked = True
            If Me.currentBranch.EmailAuthenticationMode <> dalreZa.Branches.AuthenticationMode.Disabled Then
                Me.uxUseSMTP.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxAuthenticationPersonalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxAuthenticationUserPersonalTextBox.Text = Me.currentBranch.EmailAuthenticationLogin
                Me.uxAuthenticationPasswordPersonalTextBox.Text = Me.ccData.Decrypt(Me.currentBranch.EmailAuthenticationPassword, Me.currentBranch.BrariZaUser)
            Else
                Me.uxAuthenticationPersonalCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
            End If

            ' company section
            Me.uxEmailCompanyTextBox.Text = Me.companyEmailOptions.EmailAddress
            If Me.companyEmailOptions.AuthenticationMode <> dalreZa.Branches.AuthenticationMode.Disabled Then
                Me.uxAuthenticationCompanyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxAuthenticationUserCompanyTextBox.Text = Me.companyEmailOptions.AuthenticationLogin
                Me.uxAuthenticationPasswordCompanyTextBox.Text = Me.ccData.Decrypt(Me.companyEmailOptions.AuthenticationPassword, String.Empty)
            Else
                Me.uxAuthenticationCompanyCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off
            End If
        End If
        Me.uxAutoBccCheckBox.ToggleState = Me.currentBranch.EmailBlindCopyMe
        Me.uxReturnReceiptCheckBox.ToggleState = Me.currentBranch.EmailReturnReceipt
        Me.uxAutoSaveEmails.ToggleState = HelperFunctions.BooleanToInteger(Me.companyOptions.ArchiveEmails)

        ' A stored timeout below 20 is replaced with 30. For example, 0 or 19 shows 30, while 20
        ' shows 20.
        If Me.companyEmailOptions.TimeoutInterval < 20 Then
            Me.uxTimeoutSpinButton.Value = 30
        Else
            Me.uxTimeoutSpinButton.Value = Me.companyEmailOptions.TimeoutInterval
        End If

        '   -----------   -----------     -----------   -----------     -----------   -----------
        '       NEW SIGNATURES VALUES
        '       Denotes which Email we want to edit.
        '   -----------   -----------     -----------   -----------     -----------   -----------


        Me.signatureText = Me.currentBranch.EmailSignature
        Me.confidentialityText = String.Empty
        ' The file name is appended directly to Path, so Path must already end with a directory
        ' separator. Surrounding whitespace is trimmed from the confidentiality text.
        If IO.File.Exists(Me.currentBranch.Path & "Confidentiality.txt") Then
            Me.confidentialityText = IO.File.ReadAllText(Me.currentBranch.Path & "Confidentiality.txt").Trim()
        End If

        If String.IsNullOrEmpty(Me.companyEmailOptions.SecureTriggerWord) Then
            ' The default is written into companyEmailOptions itself, not only into the textbox,
            ' so the options object now holds "Secure: ".
            Me.companyEmailOptions.SecureTriggerWord = "Secure: "
        End If

        Me.txtSecureTriggerWord.Text = Me.companyEmailOptions.SecureTriggerWord

        ' Turning the signature radio button On raises its ToggleStateChanged handler, which loads
        ' signatureText into txt1. So signatureText must be set before this line.
        Me.uxSignatureRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On

        ' This runs after the signature is loaded, so text typed at the caret uses the family
        ' currently shown in the toolbar font dropdown.
        txt1.InputFormat.FontFamily = Me.FontNameDropDown.Text
        ' The query string needs the ClientID fetched through the client earlier in Load.
        uxAutoEmailsCreds.Checked = CallBrariZaAPI(WebMethods.GETMethod, "client/DoesClientWantToUseOwnEmailCredentials?ClientID=" & ClientID, "")

        Me.bLoading = False
    End Sub

    ''' <summary>
    ''' The font switches to regular while the password is visible. The italic font is applied only
    ''' on release, so the box keeps its designer font until the first press.
    ''' </summary>
    Private Sub uxAuthenticationPasswordPersonalTextBoxButtonElement_MouseDown(sender As Object, e As MouseEventArgs)
        Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.Image = My.Resources.eye_open
        Me.uxAuthenticationPasswordPersonalTextBox.Font = Me.fontNormal
        Me.uxAuthenticationPasswordPersonalTextBox.PasswordChar = String.Empty
    End Sub

    Private Sub uxAuthenticationPasswordPersonalTextBoxButtonElement_MouseUp(sender As Object, e As MouseEventArgs)
        Me.uxAuthenticationPasswordPersonalTextBoxButtonElement.Image = My.Resources.eye_closed
        Me.uxAuthenticationPasswordPersonalTextBox.Font = Me.fontItalics
        Me.uxAuthenticationPasswordPersonalTextBox.PasswordChar = "*"c
    End Sub

    ''' <summary>
    ''' The company password box uses the same reveal-while-held behavior, sharing the same two
    ''' fonts.
    ''' </summary>
    Private Sub uxAuthenticationPasswordCompanyTextBoxButtonElement_MouseDown(sender As Object, e As MouseEventArgs)
        Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.Image = My.Resources.eye_open
        Me.uxAuthenticationPasswordCompanyTextBox.Font = Me.fontNormal
        Me.uxAuthenticationPasswordCompanyTextBox.PasswordChar = String.Empty
    End Sub

    Private Sub uxAuthenticationPasswordCompanyTextBoxButtonElement_MouseUp(sender As Object, e As MouseEventArgs)
        Me.uxAuthenticationPasswordCompanyTextBoxButtonElement.Image = My.Resources.eye_closed
        Me.uxAuthenticationPasswordCompanyTextBox.Font = Me.fontItalics
        Me.uxAuthenticationPasswordCompanyTextBox.PasswordChar = "*"c
    End Sub

    '   Handles event for changing font names.
    Private Sub FontNameDropDown_TextChanged(sender As Object, e As EventArgs) Handles FontNameDropDown.TextChanged
        ' Every non-empty text except the "Font Names" placeholder is applied both to the
        ' selection and to the input format. The input format makes newly typed text use the font
        ' too.
        If Me.FontNameDropDown.Text IsNot Nothing Then
            Select Case Me.FontNameDropDown.Text
                Case Else
                    Dim name = Me.FontNameDropDown.Text
                    If name.Length > 0 And name <> "Font Names" Then
                        Me.txt1.Selection.FontName = name
                        Me.txt1.InputFormat.FontFamily = name
                    End If
            End Select
            Me.txt1.Focus()
        End If
    End Sub

    '   Handles event for changing font size 
    Private Sub FontSizeDropDown_TextChanged(sender As Object, e As EventArgs) Handles FontSizeDropDown.TextChanged
        If Me.FontSizeDropDown.Text.Trim() <> String.Empty Then
            ' The point size is multiplied by 20 before it is given to Selection.FontSize, so
            ' choosing 12 sets 240. Focus returns to txt1 so typing can continue.
            Dim px = CInt(Me.FontSizeDropDown.Text.Trim()) * 20
            Me.txt1.Selection.FontSize = px
            Me.txt1.Focus()
        End If
    End Sub

    '   Handles alignment of text buttons.
    Private Sub Alignment_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles AlignCenterToggleButton.ToggleStateChanged,
        AlignJustifyToggleButton.ToggleStateChanged, AlignLeftToggleButton.ToggleStateChanged, AlignRightToggleButton.ToggleStateChanged
        Dim alignToggleButton As CommandBarToggleButton = CType(sender, CommandBarToggleButton)
        If alignToggleButton IsNot Nothing Then
            ' The handler acts only when a button turns On, and turning a button Off changes
            ' nothing. Resetting the four buttons below raises this handler again for the three
            ' that go Off, which then do nothing.
            If alignToggleButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                Select Case alignToggleButton.Name
                    Case "AlignLeftToggleButton"
                        Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left

                    Case "AlignRightToggleButton"
                        Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right

                    Case "AlignCenterToggleButton"
                        Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center

                    Case "AlignJustifyToggleButton"
                        Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify
                End Select

                ' -1 = Checked
                ' 0 = Unchecked
                '   Bug before was that ToggleState enum on Checked = 1 not -1. This will synchronize all button states.
                Me.AlignLeftToggleButton.ToggleState = Math.Abs(Convert.ToInt32(txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left))
                Me.AlignRightToggleButton.ToggleState = Math.Abs(Convert.ToInt32(txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right))
                Me.AlignCenterToggleButton.ToggleState = Math.Abs(Convert.ToInt32(txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center))
                Me.AlignJustifyToggleButton.ToggleState = Math.Abs(Convert.ToInt32(txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify))
            End If
            Me.txt1.Focus()
        End If
    End Sub

    '   Synchronizes text control's toolbar values.
    Public Sub SyncToolbarControlsTextControl()
        ' Setting each toggle raises its own ToggleStateChanged handler, which writes the same
        ' value back to the selection. Font size is not synced here.
        Me.BoldToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.Bold)
        Me.ItalicToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.Italic)
        Me.UnderlineToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.Underline <> TXTextControl.FontUnderlineStyle.None)
        Me.StrikeThruToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.Strikeout)
        '  align buttons
        Me.AlignLeftToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Left)
        Me.AlignRightToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Right)
        Me.AlignCenterToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Center)
        Me.AlignJustifyToggleButton.ToggleState = HelperFunctions.BooleanToInteger(Me.txt1.Selection.ParagraphFormat.Alignment = TXTextControl.HorizontalAlignment.Justify)
        '  font name and size
        If Me.txt1.Selection.FontName <> String.Empty Then
            Me.FontNameDropDown.SelectedValue = Me.txt1.Selection.FontName
        End If

        ' Each color button shows its color through its ForeColor, which mirrors the selection's
        ' text color or background color.
        Me.FontColorDialogButton.ForeColor = Me.txt1.Selection.ForeColor
        Me.FontBackColorDialogButton.ForeColor = Me.txt1.Selection.TextBackColor
    End Sub

    '   Handles font name dropdown
    Private Sub FontNameDropDown_VisualItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles FontNameDropDown.VisualItemFormatting
        Dim itemFont As Font = Nothing
        ' The cache is keyed by item text, so each family gets one 10 pt Font, created the first
        ' time its item is drawn. Scrolling reuses that Font instead of creating a new one.
        If Not Me.fontNameItemFonts.TryGetValue(args.VisualItem.Text, itemFont) Then
            itemFont = New Font(args.VisualItem.Text, 10.0F)
            Me.fontNameItemFonts.Add(args.VisualItem.Text, itemFont)
        End If
        args.VisualItem.Font = itemFont
    End Sub

    Private Sub EmailConfiguration_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' All cached fonts are disposed when the form closes, and the dictionary is emptied.
        For Each itemFont As Font In Me.fontNameItemFonts.Values
            itemFont.Dispose()
        Next
        Me.fontNameItemFonts.Clear()
    End Sub

    ' Handles event of click (control or caret position) in text control
    Private Sub txt1_InputPositionChanged(sender As Object, e As EventArgs) Handles txt1.InputPositionChanged
        ' Each caret move or click refreshes the toolbar from the formatting at the new position.
        Me.SyncToolbarControlsTextControl()
    End Sub

    '   Handle event of changing styles
    Private Sub BoldToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles BoldToggleButton.ToggleStateChanged
        ' CBool turns Off (0) into False and any other state into True.
        Me.txt1.Selection.Bold = CBool(args.ToggleState)
    End Sub
    Private Sub ItalicToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles ItalicToggleButton.ToggleStateChanged
        Me.txt1.Selection.Italic = CBool(args.ToggleState)
    End Sub
    Private Sub UnderlineToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles UnderlineToggleButton.ToggleStateChanged
        ' Any state other than On, including Indeterminate, removes the underline.
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
            Me.txt1.Selection.Underline = TXTextControl.FontUnderlineStyle.Single
        Else
            Me.txt1.Selection.Underline = TXTextControl.FontUnderlineStyle.None
        End If
    End Sub
    Private Sub StrikeThruToggleButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles StrikeThruToggleButton.ToggleStateChanged
        Me.txt1.Selection.Strikeout = CBool(args.ToggleState)
    End Sub

    '   Font color
    Private Sub FontColorDialogButton_Click(sender As Object, e As EventArgs) Handles FontColorDialogButton.Click
        Using colorDialog = New System.Windows.Forms.ColorDialog()
            ' With AllowFullOpen off, the user cannot define custom colors. The dialog opens at
            ' the selection's current color. Cancelling changes nothing, but focus still returns
            ' to txt1.
            colorDialog.AllowFullOpen = False
            colorDialog.AnyColor = True
            colorDialog.Color = txt1.Selection.ForeColor
            colorDialog.FullOpen = False
            If colorDialog.ShowDialog(Me) = DialogResult.OK Then
                Me.txt1.Selection.ForeColor = colorDialog.Color
                Me.FontColorDialogButton.ForeColor = colorDialog.Color
            End If
            Me.txt1.Focus()
        End Using
    End Sub

    '   Font background color
    Private Sub FontBackColorDialogButton_Click(sender As Object, e As EventArgs) Handles FontBackColorDialogButton.Click
        ' The same dialog setup applies to the background color, reading from and writing to
        ' TextBackColor.
        Using colorDialog = New System.Windows.Forms.ColorDialog()
            colorDialog.AllowFullOpen = False
            colorDialog.AnyColor = True
            colorDialog.Color = txt1.Selection.TextBackColor
            colorDialog.FullOpen = False
            If colorDialog.ShowDialog(Me) = DialogResult.OK Then
                Me.txt1.Selection.TextBackColor = colorDialog.Color
                Me.FontBackColorDialogButton.ForeColor = colorDialog.Color
            End If
            Me.txt1.Focus()
        End Using
    End Sub

    ''' <summary>
    ''' This runs on every state change, including turning Off, and always reloads the signature
    ''' into txt1.
    ''' </summary>
    Private Sub uxSignatureRadioButton_ToggleStateChanged(sender As Object, args As StateChangedEventArgs) Handles uxSignatureRadioButton.ToggleStateChanged

        ' Stored signatures mark line breaks with "++++". The replacement is saved back into
        ' signatureText, so later reloads find the line breaks already in place.
        If signatureText.Contains("++++") Then
            signatureText = signatureText.Replace("++++", vbNewLine)
        End If

        ' Text that IsRTFText does not recognize as RTF is set as plain text. Otherwise it is
        ' loaded as rich text so its formatting is kept.
        If Not HelperFunctions.IsRTFText(signatureText) Then
            Me.txt1.Text = signatureText
        Else
            Me.txt1.Load(signatureText, TXTextControl.StringStreamType.RichTextFormat)
        End If

        ' After the new content is loaded, the toolbar is refreshed to match the formatting at the
        ' caret.
        Me.SyncToolbarControlsTextControl()

    End Sub

End Class
