''' <summary>
''' Allows users to set collaboration partner credentials through a popup form
''' </summary>
Public Class SetCollaborationCredentials

    ''' <summary>
    ''' Credentials provided by login partner. 
    ''' </summary>
    Public creds As Models.Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Stored credential shown by the form. Load reads its Credential, so it and its Credential
    ''' must be set before the form is first shown. Save replaces this field with a new object built
    ''' from the text boxes, so callers must read it back from the form after it hides.
    ''' </summary>
    Public credsCollab As Models.Credentials.StoredCredentialResponse = Nothing

    ''' <summary>
    ''' Boolean whether form was cancelled or not
    ''' </summary>
    Public cancel As Boolean = True

    ''' <summary>
    ''' Hold Partner Name
    ''' </summary>
    Public partner As String = String.Empty

    ''' <summary>
    ''' Sets up the fields and labels for the selected partner
    ''' </summary>
    Private Sub SetCredentials_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Resets the shared controls before the partner switch, because every partner case reuses
        ' the same generic boxes. The member-number pair and the investor panel stay hidden unless
        ' a case below turns them back on. Closing only hides the form, and Load runs once per
        ' form instance, so partner and credsCollab must be set before the first Show.
        Me.pnlInvestorTitle.Visible = False
        Me.LinkLabel3.Visible = False
        Me.txtMemberNumber.Visible = False
        Me.lblMemberNumber.Visible = False
        ' User name and password come straight from the stored credential for every partner. Cases
        ' that keep other data in the key fill the extra boxes from APIKey instead.
        Me.uxUserNameTextBox.Text = Me.credsCollab.Credential.CollabUserName
        Me.uxPasswordTextBox.Text = Me.credsCollab.Credential.CollabPassword
        ' Email and agent boxes start blank, so cases that never fill them show nothing. Cases
        ' that fill them from the stored key override this.
        Me.uxEmailTextBox.Text = String.Empty
        Me.uxAgentNumberTextBox.Text = String.Empty

        ' The partner string picks the labels, visibility and key layout. The save handler must
        ' split the key in the same way as the load case, or a saved credential reloads into the
        ' wrong boxes. Unmatched partners fall to the default case, which only sets the
        ' description.
        Select Case partner
            Case "PDR"
                Me.uxDescriptionLabel.Text = "Please set your RealRes Credentials"
                Me.uxEmailLabel.Text = "Company Id:"
                ' A single-value key goes into the email box, which is relabelled. Save writes the
                ' trimmed email text back as the whole key.
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "Elite Property Research"
                Me.uxDescriptionLabel.Text = "Please set your Elite Property Research Credentials"
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxEmailLabel.Text = "Company Id:"
                Me.uxEmailLabel.Visible = True
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "PropLogix", "ProLienSearch"
                Me.uxDescriptionLabel.Text = "Please set your PropLogix Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "Skyline Lien Search"
                ' This case hides the user name and password boxes, so only the key box is
                ' entered. Save still stores the loaded user name and password text, because it
                ' reads the boxes whether or not they are visible.
                Me.uxPasswordCheckBox.Visible = False
                Me.uxPasswordTextBox.Visible = False
                Me.uxPasswordLabel.Visible = False
                Me.uxUserNameLabel.Visible = False
                Me.uxUserNameTextBox.Visible = False
                Me.uxDescriptionLabel.Text = "Please set your Skyline Credentials"
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailLabel.Visible = True
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxEmailLabel.Text = "Key"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxSkyLienDisclaimer.Visible = True
                ' The disclaimer label is made visible only in this case. Nothing else in the load
                ' handler hides it, so its default state comes from the designer.
                Me.uxSkyLienDisclaimer.Text = "The Skyline Lien user API key is required. Please visit SkylineLien.com, navigate to My Account, and copy the key that is displayed at the bottom of the page." & Environment.NewLine &
                "If you need help setting up this integration, please contact Skyline Lien at 1-888-553-4627 or visit https://skylinelien.com/contact"
            Case "WestcorTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your Westcor Credentials"
                ' The helper splits the stored key into an email and an agent number. Save
                ' rebuilds the key as email, a comma, then agent number, so the two sides must
                ' agree on that layout.
                Dim oCreds As WCCreds
                oCreds = HelperFunctions.SplitWestorCredentials(Me.credsCollab.Credential.APIKey)
                Me.uxEmailTextBox.Text = oCreds.EmailAddress
                Me.uxAgentNumberTextBox.Text = oCreds.AgentNumber
            Case "TheFund"
                Me.uxDescriptionLabel.Text = "Please set your Credentials for The Fund"
                Me.uxEmailLabel.Text = "Member Id:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "TheFundCPLJacket"
                Dim userName As String = String.Empty
                Dim password As String = String.Empty
                Dim sKey As String()

                Me.uxDescriptionLabel.Text = "Please set your Credentials for The Fund"
                ckSameCreds.Visible = True

                ' Stored key layout is "cplUser;cplPassword;memberId". For example "u1;p1;M9"
                ' splits into three parts: user u1, password p1, member box M9. The value "u1;p1"
                ' fills only the first two and leaves the member box blank from the reset above. A
                ' null or empty key skips splitting and ticks the same-credentials box.
                If Not String.IsNullOrEmpty(Me.credsCollab.Credential.APIKey) Then
                    sKey = Me.credsCollab.Credential.APIKey.Split(";"c)
                    If sKey.Length >= 2 Then
                        userName = sKey(0)
                        password = sKey(1)
                    End If
                    If sKey.Length = 3 Then Me.uxEmailTextBox.Text = sKey(2)
                    ' An empty first part means no separate CPL login was saved, so the checkbox
                    ' is ticked. A saved ";;M9" (the form saved with the box ticked) reloads
                    ' ticked with member M9.
                    If String.IsNullOrEmpty(userName) Then
                        ckSameCreds.Checked = True
                    Else
                        ckSameCreds.Checked = False
                    End If
                Else
                    ckSameCreds.Checked = True
                End If
                ' The toggle handler is called directly so the CPL fields are shown or hidden to
                ' match the checkbox. This runs even when setting Checked left its state unchanged
                ' and so raised no change event.
                ckSameCreds_ToggleStateChanged(ckSameCreds, Nothing)

                Me.uxEmailLabel.Text = "Member ID:"
                Me.uxAgentNumberLabel.Text = "CPL UserName"
                ' When the checkbox is ticked, userName is empty, so this leaves the hidden CPL
                ' box blank. When unticked, it restores the value the handler may already have
                ' written.
                Me.uxAgentNumberTextBox.Text = userName
                Me.lblMemberNumber.Text = "CPL Password"
                Me.txtMemberNumber.Text = password
                Me.uxEmailLabel.Visible = True
                Me.uxEmailTextBox.Visible = True

            Case "TitleWave"
                Me.uxDescriptionLabel.Text = "Please set your TitleWave Credentials"
                Me.uxEmailLabel.Text = "Member Id:"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
            Case "Integrity Lien Search", "ILS"
                Me.uxDescriptionLabel.Text = "Please set your Integrity Lien Search Credentials"
                Me.uxEmailLabel.Text = "Customer Id:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False

            Case "EntrustPropertyResearch"
                Me.uxDescriptionLabel.Text = "Please set your Entrust Property Research Credentials"
                Me.uxEmailLabel.Text = "Customer Id:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False

            Case "AbramowitzPropertyResearch"
                Me.uxDescriptionLabel.Text = "Please set your Abramowitz Credentials"
                Me.uxEmailLabel.Text = "Customer Id:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "EntrustPropertyResearchTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your Entrust Property Research Credentials"
                ' This case hides the password box but first fills it with fixed text. Save trims
                ' and stores that text as the password, because it reads the box regardless of
                ' visibility.
                Me.uxPasswordTextBox.Text = "password"
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False

            Case "TargetLien"
                Me.uxDescriptionLabel.Text = "Please set your Target Lien Search Credentials"
                Me.uxEmailLabel.Text = "Customer Id:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "TargetSurvey"
                Me.uxDescriptionLabel.Text = "Please set your Target Survey Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "OldRepublicTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your Old Republic Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "OldRepublicCPLJacket"
                Me.uxDescriptionLabel.Text = "Please set your Old Republic CPL/Jacket Credentials"
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailLabel.Visible = True
                Me.uxEmailLabel.Text = "Agent Number"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "FirstNationalTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your First National Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "IndependenceTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your Independence Title Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "JALROVIO"
                Me.uxDescriptionLabel.Text = "Please set your JalsaLor Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxPasswordCheckBox.Visible = False
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
                Me.uxUserNameLabel.Text = "User Key"
            Case "EPN"
                Me.uxDescriptionLabel.Text = "Please set your eRecording Partners Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "RedVisionTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your RedVision Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "NotaryLoop"
                Me.uxDescriptionLabel.Text = "Please set your Notary Loop Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "reQuire"
                Me.uxDescriptionLabel.Text = "Please set your reQuire Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "CSC"
                Me.uxDescriptionLabel.Text = "Please set your CSC Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "WFGTitleSearch"
                Me.uxDescriptionLabel.Text = "Please set your WFG Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "Exacta Lien Search"
                Me.uxDescriptionLabel.Text = "Please set your Exacta Lien Search Credentials"
                Me.uxPasswordCheckBox.Visible = False
                ' The password box is cleared and hidden here, so saving stores an empty password
                ' for this partner even if one was loaded.
                Me.uxPasswordTextBox.Text = String.Empty
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "Sytato", "SytatoCPLJacket"
                Me.uxDescriptionLabel.Text = "Please set your Sytato Credentials"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "FirstNational"
                Me.uxDescriptionLabel.Text = "Please set your First National Credentials"
                Me.uxUserNameLabel.Text = "User ID:"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "GarbeTix"
                Me.uxDescriptionLabel.Text = "Please set your GarbeTix Credentials"
                Me.uxUserNameLabel.Text = "Contact Email:"
                Me.uxPasswordLabel.Text = "Contact Password:"
                Me.uxEmailLabel.Text = "Company Name"
                Me.uxEmailLabel.Visible = False
                Me.uxEmailTextBox.Text = String.Empty
                Me.uxEmailTextBox.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                ' The password is shown as plain text and its reveal toggle is hidden, so the user
                ' cannot mask it on this form.
                Me.uxPasswordTextBox.UseSystemPasswordChar = False
                Me.uxPasswordTextBox.PasswordChar = String.Empty
                Me.uxPasswordCheckBox.Visible = False

            Case "CATIC"
                Me.uxDescriptionLabel.Text = "Please set your CATIC Credentials"
                Me.uxUserNameLabel.Text = "User ID:"
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False


            Case "FedEx"
                Me.uxDescriptionLabel.Text = "Please set your FedEx Credentials"
                Me.uxUserNameLabel.Text = "Account No.:"
                Me.uxPasswordLabel.Text = "Meter No.:"
                ' Turning the reveal toggle On before hiding it makes the password change handler
                ' clear the mask. The box then shows its text in plain form with no way for the
                ' user to switch it back.
                Me.uxPasswordCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailLabel.Text = "User Key:"
                Me.uxFedExPassword.Visible = True
                ' The agent box is reused as a second password and masked. The separate reveal
                ' toggle made visible above controls it through its own change handler.
                Me.uxAgentNumberTextBox.UseSystemPasswordChar = True
                Me.uxAgentNumberTextBox.PasswordChar = "*"
                Me.uxAgentNumberLabel.Text = "Password:"
                Dim userNameList As New List(Of String)
                ' Stored key layout is "userKey~password", so "K1~P1" fills the email box with K1
                ' and the agent box with P1. VB string comparison treats Nothing as equal to an
                ' empty string, so a null key skips the split. A key with no tilde fills only the
                ' email box.
                If Me.credsCollab.Credential.APIKey <> String.Empty Then
                    userNameList = Split(Me.credsCollab.Credential.APIKey, "~").ToList()
                    If userNameList.Count > 0 Then
                        Me.uxEmailTextBox.Text = userNameList(0)
                    End If
                    If userNameList.Count > 1 Then
                        Me.uxAgentNumberTextBox.Text = userNameList(1)
                    End If
                End If

            Case "UPS"
                Me.uxDescriptionLabel.Text = "Please set your UPS Credentials"
                Me.uxUserNameLabel.Text = "User ID:"
                Me.uxPasswordLabel.Text = "Password:"
                Me.uxPasswordCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailLabel.Text = "Shipper ID:"
                Me.uxFedExPassword.Visible = False
                ' Stored key layout is "shipperId,accessKey". Splitting an empty key yields one
                ' empty element, so the email box gets an empty string. A key with more than one
                ' comma keeps only the first two parts.
                Dim keys As String() = Me.credsCollab.Credential.APIKey.Split(","c)
                If keys.Length > 0 Then
                    Me.uxEmailTextBox.Text = keys(0)
                End If
                If keys.Length > 1 Then
                    Me.uxAgentNumberTextBox.Text = keys(1)
                End If
                Me.uxAgentNumberTextBox.Visible = True
                Me.uxAgentNumberLabel.Visible = True
                Me.uxAgentNumberLabel.Text = "Access Key:"
            Case "SafeEscrow"
                Me.uxDescriptionLabel.Text = "Please set your SafeEscrow Credentials"
                Me.uxUserNameLabel.Text = "User ID:"
                Me.uxPasswordLabel.Text = "Password:"
                ' In this case and the next two, the reveal toggle is forced On and then hidden,
                ' so the password box shows plain text.
                Me.uxPasswordCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailLabel.Text = "Agency EIN:"
                Me.uxFedExPassword.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
            Case "NextDeal"
                Me.uxDescriptionLabel.Text = "Please set your NextDeal Credentials"
                Me.uxUserNameLabel.Text = "User ID:"
                Me.uxPasswordLabel.Text = "Password:"
                Me.uxPasswordCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailLabel.Text = "API Key:"
                Me.uxFedExPassword.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
            Case "Nexsys"
                Me.uxDescriptionLabel.Text = "Please set your Nexsys Credentials"
                Me.uxUserNameLabel.Text = "Client ID:"
                Me.uxPasswordLabel.Text = "Client Secret:"
                Me.uxPasswordCheckBox.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On
                Me.uxPasswordCheckBox.Visible = False
                Me.uxFedExPassword.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                ' The client number shown here must parse as an Integer when saving, or save
                ' refuses to close the form.
                Me.uxEmailLabel.Text = "Client Number:"
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailLabel.Visible = True
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey

            Case "PRIBETOR"
                Me.uxDescriptionLabel.Text = "Please set your PRIBETOR Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False

            Case "Investors", "SearchConnect"
                ' This case shows the password-reset link and the title panel. It grows the form
                ' and moves the save button to make room for the panel, which is brought in front
                ' of the other controls.
                Me.LinkLabel3.Visible = True
                Me.uxDescriptionLabel.Text = "Please sign on with your ClientCONNECT Username and Password"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.pnlInvestorTitle.Visible = True
                Me.pnlInvestorTitle.BringToFront()
                Me.Size = New System.Drawing.Size(452, 385)
                Me.uxSaveCredentialsButton.Focus()
                Me.uxSaveCredentialsButton.Location = New System.Drawing.Point(170, 325)
            Case "WireSafe", "PreDocs"
                ' The description text is built from the partner string itself rather than a fixed
                ' label.
                Me.uxDescriptionLabel.Text = "Please set your " & partner & " Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False

            Case "ME Land"
                Me.uxDescriptionLabel.Text = "Please set your ME Land Credentials"
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
                Me.uxPasswordCheckBox.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
            Case "AlliantNational"
                Me.uxDescriptionLabel.Text = "Please set your Alliant Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False

            Case "DocuSign"
                Me.uxDescriptionLabel.Text = "Please set your DocuSign Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailLabel.Visible = True
                Me.uxEmailLabel.Text = "API Key:"
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
            Case "TRGCCPLJacket"
                Me.uxDescriptionLabel.Text = "Please set your Title Resources Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
            Case "Amtrust"
                Me.uxDescriptionLabel.Text = "Please set your Amtrust Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                Me.uxEmailTextBox.Visible = False
                Me.uxEmailLabel.Visible = False
            Case "Beacon"
                Me.uxDescriptionLabel.Text = "Please set your Beacon Credentials"
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberLabel.Visible = False
                ' Only the key box stays visible here. The user name and password boxes are hidden
                ' but still read and stored by save.
                Me.uxEmailTextBox.Text = Me.credsCollab.Credential.APIKey
                Me.uxEmailTextBox.Visible = True
                Me.uxEmailLabel.Visible = True
                Me.uxEmailLabel.Text = "API Key:"
                Me.uxUserNameLabel.Visible = False
                Me.uxUserNameTextBox.Visible = False
                Me.uxPasswordCheckBox.Visible = False
                Me.uxPasswordLabel.Visible = False
                Me.uxPasswordTextBox.Visible = False
            Case Else
                ' Unmatched partners keep the default control visibility and get only a generated
                ' description.
                Me.uxDescriptionLabel.Text = "Please set your " & partner & " Credentials"
        End Select
    End Sub

    ''' <summary>
    ''' Save Credentials
    ''' </summary>
    Private Sub uxSaveCredentialsButton_Click(sender As Object, e As EventArgs) Handles uxSaveCredentialsButton.Click


        ' Each validation branch starts two identical header strings, appends the name of each
        ' blank field (after trimming) to one of them, and shows that one only if it changed. For
        ' example, blank user name and member ID shows the header followed by " UserName " and "
        ' TheFund Member ID ". Any failed check exits before the stored credential is replaced, so
        ' cancel stays True.
        If partner = "TheFund" Then
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage1 = errorMessage1 + " UserName " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage1 = errorMessage1 + " Password" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage1 = errorMessage1 + " TheFund Member ID " & vbCrLf
            End If
            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage1)
                Exit Sub
            End If
        ElseIf partner = "TheFundCPLJacket" Then
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " UserName " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Password" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Member ID" & vbCrLf
            End If
            ' The CPL user name and password are required only when the same-credentials box is
            ' unticked. When it is ticked, the toggle handler has already cleared and hidden those
            ' boxes.
            If Not ckSameCreds.Checked Then
                If uxAgentNumberTextBox.Text.Trim = String.Empty Then
                    errorMessage2 = errorMessage2 + " CPL Username" & vbCrLf
                End If
                If txtMemberNumber.Text.Trim = String.Empty Then
                    errorMessage2 = errorMessage2 + " CPL Password " & vbCrLf
                End If
            End If

            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage2)
                Exit Sub
            End If
        ElseIf partner = "OldRepublicCPLJacket" Then
            ' Only the partners with a branch here are checked for blank fields. Every other
            ' partner can save empty values.
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " UserName " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Password" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Agent Number" & vbCrLf
            End If
            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage2)
                Exit Sub
            End If
        ElseIf partner = "UPS" Then
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " UserName " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Password" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Shipper Number" & vbCrLf
            End If
            If uxAgentNumberTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Access Key" & vbCrLf
            End If
            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage2)
                Exit Sub
            End If
        ElseIf partner = "DocuSign" Then
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " UserName " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Password" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " API Key" & vbCrLf
            End If
            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage2)
                Exit Sub
            End If
        ElseIf partner = "Nexsys" Then
            Dim errorMessage1 As String = "Please enter below fields" & vbCrLf
            Dim errorMessage2 As String = "Please enter below fields" & vbCrLf
            If uxUserNameTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Client ID " & vbCrLf
            End If
            If uxPasswordTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Client Secret" & vbCrLf
            End If
            If uxEmailTextBox.Text.Trim = String.Empty Then
                errorMessage2 = errorMessage2 + " Client Number" & vbCrLf
            End If
            If errorMessage1 <> errorMessage2 Then
                MessageBox.Show(errorMessage2)
                Exit Sub
            End If

            ' Runs only after the blank checks pass. A client number must parse as a 32-bit
            ' Integer, so "12a" and "99999999999" (overflow) are both rejected with a message and
            ' the form stays open.
            Dim intValue = 0
            If Not Integer.TryParse(Me.uxEmailTextBox.Text, intValue) Then
                MessageBox.Show("Invalid Client Number. Please verify")
                Return
            End If
        End If

        ' A fresh response object replaces the one passed in. The object the caller assigned
        ' before showing the form is left untouched. Only the user name, password and key are set,
        ' and the first two are trimmed.
        Me.credsCollab = New Models.Credentials.StoredCredentialResponse
        Me.credsCollab.Credential = New welteTix.ccLink.tblCollaborationUserCredential
        Me.credsCollab.Credential.CollabUserName = Me.uxUserNameTextBox.Text.Trim()
        Me.credsCollab.Credential.CollabPassword = Me.uxPasswordTextBox.Text.Trim()
        ' The key defaults to empty, so any partner not matched below saves an empty key. That
        ' includes partners whose load case showed a key from storage.
        Me.credsCollab.Credential.APIKey = String.Empty

        Select Case partner
            Case "WestcorTitleSearch"
                ' The comma join mirrors the helper split used at load. Neither part is trimmed.
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text & "," & Me.uxAgentNumberTextBox.Text
            Case "FedEx"
                ' The tilde join mirrors the load split. Empty boxes still produce "~", which
                ' reloads as two empty parts.
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text & "~" & Me.uxAgentNumberTextBox.Text
            Case "TheFund", "ILS", "Integrity Lien Search", "EntrustPropertyResearch", "TargetLien",
                "AbramowitzPropertyResearch", "GarbeTix",
                "SafeEscrow", "PDR", "NextDeal", "OldRepublicCPLJacket", "DocuSign", "Nexsys"
                ' These single-value partners store the trimmed email box text as the whole key.
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text.Trim
            Case "TheFundCPLJacket"
                ' ChrW(59) is the semicolon, so this writes "cplUser;cplPassword;memberId", the
                ' layout that load and the toggle handler split. With the same-credentials box
                ' ticked, both CPL boxes were cleared, giving ";;memberId".
                Me.credsCollab.Credential.APIKey = Me.uxAgentNumberTextBox.Text + ChrW(59) + txtMemberNumber.Text + ";" + uxEmailTextBox.Text
            Case "UPS"
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text & "," & Me.uxAgentNumberTextBox.Text
            Case "Elite Property Research"
                ' This case and the next two store the email box text untrimmed, unlike the
                ' grouped case above.
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text
            Case "Beacon"
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text
            Case "Skyline Lien Search"
                Me.credsCollab.Credential.APIKey = Me.uxEmailTextBox.Text
        End Select
        ' Clearing cancel marks a successful save. Hiding rather than closing ends the dialog but
        ' keeps the instance alive, so the caller can read credsCollab and cancel.
        Me.cancel = False
        Me.Hide()
    End Sub

    Private Sub SetCredentials_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' Only a user close (title-bar button or keyboard) is turned into a hide, leaving cancel
        ' True as a cancellation. Closes for other reasons, such as application exit, are allowed
        ' to proceed.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' For one partner only, hints at the expected member value by setting a balloon tooltip with
    ''' no initial delay that shows even when the form is inactive.
    ''' </summary>
    Private Sub uxEmailTextBox_Enter(sender As Object, e As EventArgs)
        If partner = "TheFund" Then
            ToolTip1.IsBalloon = True
            ToolTip1.InitialDelay = 0
            ToolTip1.ShowAlways = True
            ToolTip1.SetToolTip(uxEmailTextBox, "Please enter Member ID followed by Branch Code")
        End If
    End Sub

    Private Sub uxPasswordCheckBox_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxPasswordCheckBox.ToggleStateChanged
        ' Off masks the password with the system character. On removes both the system mask and
        ' any custom mask character so the text shows plainly.
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            uxPasswordTextBox.UseSystemPasswordChar = True
        Else
            uxPasswordTextBox.UseSystemPasswordChar = False
            uxPasswordTextBox.PasswordChar = String.Empty
        End If
    End Sub
    ''' <summary>
    ''' Same masking logic as the password toggle, applied to the agent box that one partner reuses
    ''' as a second password.
    ''' </summary>
    Private Sub uxFedExPassword_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles uxFedExPassword.ToggleStateChanged
        If args.ToggleState = Telerik.WinControls.Enumerations.ToggleState.Off Then
            uxAgentNumberTextBox.UseSystemPasswordChar = True
        Else
            uxAgentNumberTextBox.UseSystemPasswordChar = False
            uxAgentNumberTextBox.PasswordChar = String.Empty
        End If
    End Sub
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked, LinkLabel1.LinkClicked
        Try
            ' Opens whatever text the clicked link label shows by handing it to the shell. Any
            ' launch failure is swallowed so the form stays usable.
            System.Diagnostics.Process.Start(CType(sender, LinkLabel).Text)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        Try
            ' Opens the fixed password-reset page shown for the panel partners. Launch errors are
            ' ignored the same way.
            System.Diagnostics.Process.Start("https://portal.invtitle.com/requestresetpassword")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs from the checkbox event and from the direct call in Load, and does nothing for any
    ''' other partner. Ticking hides and clears both CPL boxes, so save writes empty CPL parts.
    ''' Unticking shows the boxes and refills them from the stored key's first two semicolon parts:
    ''' "u1;p1;M9" gives u1 and p1. This reads credsCollab, so it must be set before the box
    ''' changes.
    ''' </summary>
    Private Sub ckSameCreds_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckSameCreds.ToggleStateChanged
        If partner = "TheFundCPLJacket" Then
            If ckSameCreds.Checked Then
                Me.uxAgentNumberLabel.Visible = False
                Me.uxAgentNumberTextBox.Visible = False
                Me.uxAgentNumberTextBox.Text = String.Empty

                Me.lblMemberNumber.Visible = False
                Me.txtMemberNumber.Visible = False
                Me.txtMemberNumber.Text = String.Empty
            Else
                Me.lblMemberNumber.Visible = True
                Me.txtMemberNumber.Visible = True
                Me.uxAgentNumberLabel.Visible = True
                Me.uxAgentNumberTextBox.Visible = True
                ' A stored key with fewer than two parts leaves whatever text the boxes already
                ' hold, which is empty after a previous tick.
                If Not String.IsNullOrEmpty(Me.credsCollab.Credential.APIKey) Then
                    Dim sKey As String() = Me.credsCollab.Credential.APIKey.Split(";"c)
                    If sKey.Length >= 2 Then
                        Me.uxAgentNumberTextBox.Text = sKey(0)
                        Me.txtMemberNumber.Text = sKey(1)
                    End If
                End If

            End If
        End If
    End Sub
End Class
