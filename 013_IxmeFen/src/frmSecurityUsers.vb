' Lists a client's user accounts and gates what the signed-in person may do with them. Load asks
' the service for the current user's group and stores it in belongsToGroup, then LoadUsers binds
' the grid to the accounts returned for the client id. Every later permission check reads that
' stored group, so Load must run before any click handler. Both edit paths, LoadUserDetails and
' the grid's Edit command, apply the same rule: Administrators may edit anyone, and other groups
' may edit only accounts whose role is "User". Both open frmSecurityUserSettings as a modal dialog
' with the target email and the caller's group. Unlock posts straight to the service and reports
' the result.
Imports Telerik.WinControls.UI
Friend Class frmSecurityUsers
	Inherits System.Windows.Forms.Form
	
	
	Private l_bSuccess As Boolean
	''' <summary>
	''' The signed-in user's group, read in Load. Compared as exact, case-sensitive text in Load,
	''' ItemClick, LoadUserDetails and the Edit command; only "Administrator" shows the security
	''' buttons and allows editing any account.
	''' </summary>
	Private l_bFirstTime As Boolean
	Public nLeft As Single
	Public nTop As Single
	Private belongsToGroup As String = String.Empty
	
	Public ReadOnly Property bSuccess() As Boolean
		Get
			bSuccess = l_bSuccess
		End Get
	End Property
	
	
	
	Public Property bFirstTime() As Boolean
		Get
			bFirstTime = l_bFirstTime
		End Get
		Set(ByVal Value As Boolean)
			l_bFirstTime = Value
		End Set
	End Property
	
	Private Sub Form_Initialize_Renamed()
		l_bSuccess = False
		l_bFirstTime = False
	End Sub
	
	Private Sub frmSecurityUsers_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		'------------------------------------------------------------------------------
		'   Description:     occurs after the Form is initialized but before it's displayed
		'
		'   Parameters:      eventSender
		'                    eventArgs
		'------------------------------------------------------------------------------
		Dim li As System.Windows.Forms.ListViewItem
		' Posts the client id and current user's email as JSON to CCData/GetUserInfo and keeps
		' only UserGroup from the reply. The buttons shown below and every later permission
		' comparison depend on this value.
		belongsToGroup = Newtonsoft.Json.JsonConvert.DeserializeObject(Of UserFeaturesResponse)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/GetUserInfo", Newtonsoft.Json.JsonConvert.SerializeObject(New With {.ClientID = FileInfo.Instance.tblclient.ClientId, .emailAddress = FileInfo.Instance.CurrentUser}))).UserGroup
		If belongsToGroup = "Administrator" Then
			ID_PasswordOptions.Visible = True
			ID_DisableSecurity.Visible = True
		Else
			ID_DisableSecurity.Visible = False
			ID_PasswordOptions.Visible = False
		End If
		
		CenterToParent()
		LoadUsers()
		
	End Sub
	
	Private Sub frmSecurityUsers_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		
	End Sub
	
	Private Sub frmSecurityUsers_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Dispose()
	End Sub
	
	Private Sub lsvUsers_BeforeLabelEdit(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.LabelEditEventArgs)
		Dim Cancel As Boolean = eventArgs.CancelEdit
	End Sub
	
	Private Sub lsvUsers_DoubleClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		'------------------------------------------------------------------------------
		' Description:     EditPermissions the double click actions to simulate the
		'                  mouse click of the EditPermissions button
		'   Parameters:
		'------------------------------------------------------------------------------
		LoadUserDetails(False)
	End Sub
	
	Private Sub lsvUsers_ItemClick(ByVal Item As System.Windows.Forms.ListViewItem)
		'------------------------------------------------------------------------------
		' Description:     sets tool menu state
		'
		'   Parameters:      item - clicked item
		'------------------------------------------------------------------------------
		Dim userLevel As String = Item.SubItems(2).Text
		' A Power User clicking a row whose role reads "Administrator" gets Edit and Delete
		' disabled, while the same click on a "User" row enables both. Any group other than the
		' two named disables both buttons whatever the row.
		Select Case belongsToGroup
			Case "Administrator"
				ssToolBar.Items("ID_EditUser").Enabled = True
				ssToolBar.Items("ID_DeleteUser").Enabled = True
				Exit Sub
			Case "Power User"
				If userLevel = "User" Then
					ssToolBar.Items("ID_EditUser").Enabled = True
					ssToolBar.Items("ID_DeleteUser").Enabled = True
					Exit Sub
				Else
					ssToolBar.Items("ID_EditUser").Enabled = False
					ssToolBar.Items("ID_DeleteUser").Enabled = False
					Exit Sub
				End If
			Case Else
				ssToolBar.Items("ID_EditUser").Enabled = False
				ssToolBar.Items("ID_DeleteUser").Enabled = False
				Exit Sub
		End Select
		
	End Sub
	
	Private Sub LoadUserDetails(bAddMode As Boolean)
		'------------------------------------------------------------------------------
		' Description:     starts the user wizard - either creating or editing an
		'                  existing user record
		'
		'   Parameters:      bAddMode - add mode (false = edit mode)
		'------------------------------------------------------------------------------
		Dim item As System.Windows.Forms.ListViewItem
		Dim sLoginName As String = String.Empty
		Dim sUserLevel As String = String.Empty
		' In add mode no row is read, so sLoginName and sUserLevel stay empty and the dialog
		' receives an empty email address.
		If bAddMode = False Then
			'get the highlighted row - if any:
			If Not uxUsers.SelectedRows Is Nothing Then
				Dim nSelCount As Integer = uxUsers.SelectedRows.Count
			End If
			' Email and role come from the User object bound to the first selected grid row, not
			' from the visible cell text.
			Dim rlDB As User = uxUsers.SelectedRows(0).DataBoundItem
			If rlDB IsNot Nothing Then
				sLoginName = rlDB.emailAddress
				sUserLevel = rlDB.Role
				' A non-Administrator may open only accounts whose role is exactly "User". For
				' example, a Power User selecting another Power User gets the message and no
				' dialog.
				If belongsToGroup <> "Administrator" Then
					If sUserLevel <> "User" Then
						'They cannot edit this user
						MsgBox("You do not have permission to edit an 'Administrator' or 'Power User' account.", MsgBoxStyle.Exclamation, "Permission Error")
						Exit Sub
					End If
				End If
			Else
				'No Row is selected - abort.
				Exit Sub
			End If
		End If
		'pass the user name to the user setup class module
		Using uctNewUser As New frmSecurityUserSettings
			uctNewUser.emailAddress = sLoginName
			uctNewUser.currentUserGroup = belongsToGroup
			uctNewUser.ShowDialog()
		End Using
	End Sub
	
	Private Sub LoadUsers()
        ' Sends a GET with the client id appended as a query string. On success the returned list
        ' becomes the grid's data source, replacing the previous binding. Otherwise the service's
        ' error text is shown and the grid keeps the rows it already had.
        Dim gurResp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of GetUsersResponse)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "Users/Admin/GetUsersByClientID?ClientID=" & FileInfo.Instance.tblclient.ClientId, ""))
        If gurResp.success Then
            uxUsers.DataSource = gurResp.users
        Else
            MsgBox(gurResp.ErrorMessage)
        End If
    End Sub
	
	Private Sub DisableSecurity()
	End Sub
	
	Private Sub DeleteUser()
		LoadUsers()
	End Sub
	
    Private Sub ID_AddUser_Click(sender As Object, e As EventArgs) Handles ID_AddUser.Click
        LoadUserDetails(True)
        ' Reloading happens only after the modal dialog has closed, so an account created there
        ' appears in the grid.
        LoadUsers()
    End Sub

    Private Sub ID_DeleteUser_Click(sender As Object, e As EventArgs)
        DeleteUser()
    End Sub

    Private Sub ID_DisableSecurity_Click(sender As Object, e As EventArgs) Handles ID_DisableSecurity.Click
        DisableSecurity()
    End Sub

    Private Sub ID_EditUser_Click(sender As Object, e As EventArgs)
        LoadUserDetails(False)
    End Sub
	
    Private Sub ID_PasswordOptions_Click(sender As Object, e As EventArgs) Handles ID_PasswordOptions.Click
        ' Opens modally and is disposed on close. Its button is visible only to Administrators, as
        ' set in Load.
        Using form As New frmSecurityPasswordRequirements
            form.ShowDialog()
        End Using
    End Sub

    Private Sub uxUsers_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxUsers.CommandCellClick
        ' The clicked row's bound User supplies the role and email, and the clicked column's Name
        ' selects the action.
        Dim user = CType(e.Row.DataBoundItem, User)
        Select Case e.Column.Name
            Case "Edit"
                ' The same check as LoadUserDetails: non-administrators may edit only accounts whose
                ' role is "User".
                If belongsToGroup <> "Administrator" AndAlso user.Role <> "User" Then
                    MsgBox("You do not have permission to edit an 'Administrator' or 'Power User' account.", MsgBoxStyle.Exclamation, "Permission Error")
                    Exit Sub
                End If
                Using form As New frmSecurityUserSettings
                    form.emailAddress = user.emailAddress
                    form.currentUserGroup = belongsToGroup
                    form.ShowDialog()
                End Using
            Case "Unlock"
                ' The unlock request sends requestType 1 with the account's email. The reply is
                ' read as a plain Response, so only success and ErrorMessage are used, and the
                ' grid is not reloaded afterwards.
                Dim unlockUserParams = New With {.emailAddress = user.emailAddress, .requestType = 1}
                Dim unlockResp = Newtonsoft.Json.JsonConvert.DeserializeObject(Of Response)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "CCData/LockUnlockUser", Newtonsoft.Json.JsonConvert.SerializeObject(unlockUserParams)))
                If unlockResp.success Then
                    MsgBox("User has been unlocked", MsgBoxStyle.Information, "Unlock User")
                Else
                    MsgBox("Error unlocking user: " & unlockResp.ErrorMessage, MsgBoxStyle.Critical, "Unlock User")
                End If
            Case "Disable"
        End Select
    End Sub
End Class
