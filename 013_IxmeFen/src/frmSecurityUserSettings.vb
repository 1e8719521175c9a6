' Lets a user's security settings be created or edited through a web service: it loads the user's
' record, feature flags and user count from GetUserInfo, and posts changes back to AddUpdateUser.
' An empty emailAddress means a new user is being created; a set one means an existing user is
' being edited, which locks the login box and shows the reset button. Load order matters, because
' LoadTreeviewControl fills securityfeatures, and the group list and LoadUserDetails read it
' afterwards. Feature checks are restored from a per-feature character string and collected back
' as a list of feature ids on save. Reset, unlock and enable/disable each send one JSON POST and
' report the service's message.
Option Strict Off
Option Explicit On

Imports Newtonsoft.Json
Imports CALMENO.COM.Model

Public Class frmSecurityUserSettings
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Set by the caller before the form loads; Nothing or empty means a new user. It is also the
    ''' login sent by the reset, unlock and enable/disable requests.
    ''' </summary>
    Public emailAddress As String
    Public currentUser As String
    ''' <summary>
    ''' Defaults to "Administrator". Once the client already has users, this value alone decides
    ''' whether "Power User" and "Administrator" are offered.
    ''' </summary>
    Public currentUserGroup As String = "Administrator"
    ''' <summary>
    ''' Response from GetUserInfo, assigned in LoadTreeviewControl and read by Load, LoadUserDetails
    ''' and the tree-restoring methods. It is refetched after enable/disable.
    ''' </summary>
    Private securityfeatures As UserFeaturesResponse
    Private selectedFeature As List(Of Integer)
    ''' <summary>
    ''' False while Load fills the controls and True once it finishes.
    ''' </summary>
    Private bLoaded As Boolean
    Const iPasswordMinimum As Integer = 8

    Private Sub frmSecurityUserSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bLoaded = False
        If Not String.IsNullOrEmpty(emailAddress) Then
            Text = "Security Settings for " & emailAddress
            btnResetPassword.Visible = True
        Else
            Text = "Security Settings for (New User)"
            btnResetPassword.Visible = False
        End If
        ' Must run first, because it assigns securityfeatures, which the group list below and
        ' LoadUserDetails depend on.
        LoadTreeviewControl()
        LoadBankNames()
        ClearScreen()
        If Not String.IsNullOrEmpty(emailAddress) Then
            txtUserName.Enabled = False
        End If
        With cboGroups
            .Items.Add(New Telerik.WinControls.UI.RadListDataItem("User", "User"))
            ' With NoOfUsers = 0 all three groups are offered, so the first user can be made an
            ' Administrator. Otherwise only an Administrator sees the higher groups; for example,
            ' a "Power User" with 5 existing users is offered only "User".
            If securityfeatures.NoOfUsers = 0 Then
                .Items.Add(New Telerik.WinControls.UI.RadListDataItem("Power User"))
                .Items.Add(New Telerik.WinControls.UI.RadListDataItem("Administrator"))
            Else
                If currentUserGroup = "Administrator" Then
                    .Items.Add(New Telerik.WinControls.UI.RadListDataItem("Power User"))
                    .Items.Add(New Telerik.WinControls.UI.RadListDataItem("Administrator"))
                End If
            End If
        End With

        ' Runs after the combo items are added, so the stored role it writes to cboGroups.Text can
        ' match an item.
        LoadUserDetails()
        bLoaded = True
    End Sub

    Private Sub frmSecurityUserSettings_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim Cancel As Boolean = eventArgs.Cancel

    End Sub

    Private Sub frmSecurityUserSettings_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub cboGroups_ClickEvent(eventSender As System.Object, eventArgs As System.EventArgs)
        ' Maps the chosen group name to its description. Any other text leaves the label as it
        ' was.
        If cboGroups.Text <> String.Empty Then
            Select Case cboGroups.Text
                Case "User"
                    lblGroupDescription.Text = "Cannot modify any security settings."
                Case "Power User"
                    lblGroupDescription.Text = "Allowed to modify users belonging to the 'Users' group."
                Case "Administrator"
                    lblGroupDescription.Text = "Allowed to modify any user."
            End Select
        End If
    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        Me.Close()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
        ' SaveUserSettings returns True only after the service reports success.
        If SaveUserSettings() Then
            Me.Close()
        End If
    End Sub

    Private Sub ClearScreen()
        txtUserName.Text = ""
        cboGroups.Text = String.Empty
        tvwRestrictions.SelectedNode = Nothing
    End Sub

    Private Sub LoadUserDetails()
        ClearScreen()

        txtUserName.Text = emailAddress
        ' For a new user the method stops after clearing the fields, so the name boxes and action
        ' buttons keep their designer state.
        If Not String.IsNullOrEmpty(emailAddress) Then
            If securityfeatures.user IsNot Nothing Then cboGroups.Text = securityfeatures.user.Role
            If securityfeatures.UserDisabled Then
                btnEnableDisableUser.Text = "Enable User"
                ' The Tag is the requestType sent to EnableDisableuser: "0" while the user is
                ' disabled (so the click enables) and "1" while enabled (so the click disables).
                btnEnableDisableUser.Tag = "0"
            Else
                btnEnableDisableUser.Text = "Disable User"
                btnEnableDisableUser.Tag = "1"
            End If

            If securityfeatures.UserLocked Then
                ' Unlock is available only when the service reports the user as locked.
                uxUnlockUser.Enabled = True
            Else
                uxUnlockUser.Enabled = False
            End If

            If securityfeatures.user IsNot Nothing Then
                txtFirstName.Text = securityfeatures.user.FirstName
                txtLastName.Text = securityfeatures.user.LastName
                txtMiddle.Text = securityfeatures.user.MiddleName
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns False when a required field is empty or the service rejects the save, which leaves
    ''' the form open for correction.
    ''' </summary>
    Private Function SaveUserSettings() As Boolean 'Save basic login
        If (String.IsNullOrEmpty(txtUserName.Text)) Then
            MsgBox("You must enter a login.", vbExclamation, "Login Error")
            Return False
        ElseIf String.IsNullOrEmpty(txtFirstName.Text) Then
            MsgBox("Please enter First name ", vbExclamation, "Login Error")
            Return False
        ElseIf String.IsNullOrEmpty(txtLastName.Text) Then
            MsgBox("Please enter Last Name", vbExclamation, "Login Error")
            Return False
        Else
            ' A fresh list on every attempt keeps ids from a failed save from being sent twice.
            selectedFeature = New List(Of Integer)
            GetTreeNodeValue()
            Dim banknames = New List(Of String)
            For Each item As Telerik.WinControls.UI.ListViewDataItem In lvwBankRestrictions.CheckedItems
                ' Each value is a BankCode, because LoadBankNames set ValueMember to BankCode.
                banknames.Add(item.Value)
            Next
            Dim insertuser = New With {
                    .ClientID = FileInfo.Instance.tblclient.ClientId,
                    .selFeature = selectedFeature,
                    .emailAddress = txtUserName.Text,
                    .BelongsToGroup = cboGroups.Text,
                    .NewUser = IIf(String.IsNullOrEmpty(emailAddress), True, False),
                    .FirstName = txtFirstName.Text,
                    .Middle = txtMiddle.Text,
                    .LastName = txtLastName.Text,
                    .currentUserEmail = FileInfo.Instance.CurrentUser,
                    .Banks = banknames}
            ' On success the form closes here and True is returned. On failure the service's
            ' message is shown and the form stays open.
            Dim RespUserResponse = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCdata/AddUpdateUser", JsonConvert.SerializeObject(insertuser)))
            If RespUserResponse.success Then
                Me.Close()
            Else
                MsgBox(RespUserResponse.ErrorMessage)
                Return False
            End If
            Return True
        End If
    End Function

    Private Sub LoadTreeviewControl()
        Dim post = New With {
            .ClientID = FileInfo.Instance.tblclient.ClientId,
            .emailAddress = emailAddress}
        ' For a new user emailAddress is Nothing or empty, and the response still supplies the
        ' feature tree and NoOfUsers.
        securityfeatures = JsonConvert.DeserializeObject(Of UserFeaturesResponse)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/GetUserInfo", JsonConvert.SerializeObject(post)))
        If securityfeatures.success Then
            tvwRestrictions.DataSource = securityfeatures.NodeSecurityFeatures
            tvwRestrictions.DisplayMember = "FeatureName"
            tvwRestrictions.ValueMember = "FeatureID"
            ' ParentMember and ChildMember bind the flat feature list as a hierarchy. A feature
            ' becomes the child of the feature whose FeatureID equals its ParentFeatureID.
            tvwRestrictions.ParentMember = "ParentFeatureID"
            tvwRestrictions.ChildMember = "FeatureID"
            SetTreeNodeValue()
        Else
            MsgBox(securityfeatures.ErrorMessage, vbCritical, Me.Text)
        End If

    End Sub

    Private Sub SetTreeNodeValueRecursive(node As Telerik.WinControls.UI.RadTreeNode)
        ' The flag string is indexed by FeatureID minus 1, so feature 1 reads character 0 and
        ' feature 5 reads character 4. A "1" means granted. This relies on feature ids starting at
        ' 1 and on the string covering every id.
        If securityfeatures.userSecurityFeatureChars(node.Value - 1) = "1" Then
            node.Checked = True
            If node.Parent IsNot Nothing Then
                ' A parent is visited before its children. A checked child therefore overrides the
                ' parent's own flag with Indeterminate; SetTreeNodeValue later raises top-level
                ' parents whose children are all checked.
                node.Parent.CheckState = Telerik.WinControls.Enumerations.ToggleState.Indeterminate
                node.Parent.Expand()
            End If

        Else
            node.Checked = False

        End If
        ' Depth-first, so every descendant is restored, not just direct children.
        For Each chnode As Telerik.WinControls.UI.RadTreeNode In node.Nodes
            SetTreeNodeValueRecursive(chnode)
        Next
    End Sub

    Private Sub SetTreeNodeValue()

        For Each node As Telerik.WinControls.UI.RadTreeNode In tvwRestrictions.Nodes
            SetTreeNodeValueRecursive(node)
            ' A top-level node with children becomes checked when none of its direct children is
            ' unchecked. For example, with 3 of 3 children checked the parent is checked. A node
            ' without children keeps its own stored flag.
            If node.Nodes.Count > 0 AndAlso node.Nodes.Where(Function(i) i.Checked = False).ToList().Count = 0 Then
                node.Checked = True
                node.Expand()
            End If
        Next

    End Sub
    Private Sub GetTreeNodeValueRecursive(node As Telerik.WinControls.UI.RadTreeNode)
        ' Only the node's direct children are read. Ids more than one level below a top-level node
        ' are not added to selectedFeature.
        For Each chnode As Telerik.WinControls.UI.RadTreeNode In node.Nodes
            If chnode.Checked Then
                selectedFeature.Add(chnode.Value)
            End If
        Next
    End Sub

    Private Sub GetTreeNodeValue()
        For Each node As Telerik.WinControls.UI.RadTreeNode In tvwRestrictions.Nodes
            ' Each checked top-level id is added before its checked children. For example, checked
            ' parent 2 with checked children 5 and 6 gives 2, 5, 6.
            If node.Checked Then
                selectedFeature.Add(node.Value)
            End If
            GetTreeNodeValueRecursive(node)
        Next
    End Sub

    Private Sub LoadBankNames()
        ' Bank codes returned by GetBankCodesInactive are excluded from the list offered for
        ' restriction.
        Dim userNames = EscrowDatePeriods.GetBankCodesInactive
        ' The old binding is cleared before DisplayMember and ValueMember are set, then the
        ' filtered list is bound.
        lvwBankRestrictions.DataSource = Nothing
        Dim banks = (New CALMENO.BLL.Escrow_BanksBLL(dataPath.EscrowPath, dbEngine)).GetRecord(True)
        banks = banks.Where(Function(i) Not userNames.Contains((i.BankCode))).ToList()

        lvwBankRestrictions.DisplayMember = "BankName"
        lvwBankRestrictions.ValueMember = "BankCode"
        lvwBankRestrictions.DataSource = banks

    End Sub

    Private Sub btnResetPassword_Click(sender As Object, e As EventArgs) Handles btnResetPassword.Click
        ' Uses the login the form was opened with, not the text box. requestType 1 is sent with
        ' the reset request.
        Dim resetReq = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/ResetPassword", JsonConvert.SerializeObject(New With {
                                                                         .emailAddress = emailAddress,
                                                                         .requestType = 1})))

        If resetReq.success Then
            MsgBox("Password has been reset", vbInformation, "Password Reset")
        Else
            MsgBox("Error resetting password: " & resetReq.ErrorMessage, vbCritical, "Password Reset")
        End If
    End Sub

    Private Sub uxUnlockUser_Click(sender As Object, e As EventArgs) Handles uxUnlockUser.Click
        ' The form is not reloaded after an unlock, so the unlock button keeps its current enabled
        ' state.
        Dim unlockResp = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/LockUnlockUser", JsonConvert.SerializeObject(New With {
                                                                         .emailAddress = emailAddress,
                                                                         .requestType = 1})))

        If unlockResp.success Then
            MsgBox("User has been unlocked", vbInformation, "Unlock User")
        Else
            MsgBox("Error unlocking user: " & unlockResp.ErrorMessage, vbCritical, "Unlock User")
        End If
    End Sub

    Private Sub btnEnableDisableUser_Click(sender As Object, e As EventArgs) Handles btnEnableDisableUser.Click
        Dim disableEnbleResponse = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/EnableDisableuser", JsonConvert.SerializeObject(New With {
                                                                         .emailAddress = emailAddress,
                                                                         .requestType = btnEnableDisableUser.Tag})))

        If disableEnbleResponse.success Then
            ' The Tag is read before the reload below, so it still describes the request just
            ' sent.
            If btnEnableDisableUser.Tag = "0" Then
                MsgBox("User has been enabled", vbInformation, "Enable User")
            Else
                MsgBox("User has been disabled", vbInformation, "Disable User")
            End If
            ' Refetching and redisplaying flips the button text and Tag to match the user's new
            ' state.
            LoadTreeviewControl()
            LoadUserDetails()
        Else
            If btnEnableDisableUser.Tag = "0" Then
                MsgBox("Error enabling User: " & disableEnbleResponse.ErrorMessage, vbInformation, "Enable User")
            Else
                MsgBox("Error disabling User: " & disableEnbleResponse.ErrorMessage, vbInformation, "Disable User")
            End If

        End If
    End Sub

    Private Sub txtUserName_Leave(sender As Object, e As EventArgs) Handles txtUserName.Leave
        ' The box is enabled only for a new user. Save stays disabled until the service says the
        ' login is free; an empty login also leaves it disabled.
        If txtUserName.Enabled Then
            cmdSave.Enabled = False
            If Not String.IsNullOrEmpty(txtUserName.Text) Then
                ' EscapeDataString keeps characters such as "@" or "&" in the login from breaking
                ' the query string.
                Dim userExistsResp = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "/ccdata/UserExists?emailAddress=" & Uri.EscapeDataString(txtUserName.Text), ""))
                If userExistsResp.success Then
                    'This aleady exists
                    If MsgBox("This user already exists. Would you like to associate this user with Client " & FileInfo.Instance.tblclient.ClientNo & "?", vbYesNoCancel, Me.Text) = MsgBoxResult.Yes Then
                        ' The currentuser parameter is sent empty.
                        Dim associateuserResp = JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, String.Format("/ccdata/AssociateUserWithClient?emailAddress={0}&currentuser={1}&ClientID={2}",
                                                                                                                    Uri.EscapeDataString(txtUserName.Text), "", FileInfo.Instance.tblclient.ClientId), ""))
                        If associateuserResp.success Then
                            MsgBox("User has been associated with this client")
                            Me.Close()
                        End If
                    End If
                Else
                    cmdSave.Enabled = True
                End If
            End If
        End If

    End Sub
End Class
