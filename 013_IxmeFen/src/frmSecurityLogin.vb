' Runs the login screen: it posts the typed credentials to the web service's User/Login method and
' records the outcome in a LoginSecurity object before closing. If the service reports
' PasswordExpired or Changepassword, it fetches the client's password rules and swaps the login
' panel for a change-password panel. Save checks the new password against those rules, posts it to
' User/ChangePassword, and returns to the login panel on success so the user signs in again.
' Typing in the new or confirm box re-runs the match check that enables Save, and holding the
' mouse down on any password box shows its text unmasked.
Option Strict Off
Option Explicit On

Imports CALMENO.COM.Model
Imports Newtonsoft.Json
Imports ValidationResult = welteTix.Result

Friend Class frmSecurityLogin
    Inherits Telerik.WinControls.UI.RadForm

	Dim bLoaded As Boolean
    Dim iAttempts As Short
    Dim bCloseDB As Boolean
    Dim sPasswordOriginal As String
    Dim sLastUpdatedOriginal As String
    Dim sLastLoginOriginal As String
    Dim iMustChangeOriginal As Short
    Public validLogin As Boolean = False
    ''' <summary>
    ''' Stays Nothing until a login attempt returns PasswordExpired or Changepassword;
    ''' VerifyPasswordComplexity reads its length and character-class flags, and the change panel is
    ''' only made visible on that same path.
    ''' </summary>
    Dim passwordRequirements As tblPasswordRequirement = Nothing
    ''' <summary>
    ''' Recreated on every Load with LoginSuccessful False; only a successful User/Login response
    ''' sets it True, and both cancel buttons set it False again before closing.
    ''' </summary>
    Public security As LoginSecurity

    Private Sub frmSecurityLogin_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        iAttempts = 0

        ' A new object on each Load means a reopened form never carries over an earlier success.
        security = New LoginSecurity
        security.LoginSuccessful = False

        fraLogin.visible = True
        fraChangePassword.visible = False

        txtPassword.PasswordChar = "*"
        txtPasswordNew.PasswordChar = "*"
        txtPasswordConfirm.PasswordChar = "*"
        uxOldPassword.PasswordChar = "*"

        txtUserName.text = ""
        txtPassword.text = ""
        txtPasswordNew.text = ""
        txtPasswordConfirm.text = ""

        txtUserName.Focus()

    End Sub

    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        security.LoginSuccessful = False
        Me.Close()

    End Sub

    Private Sub cmdCancelChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancelChange.Click
        security.LoginSuccessful = False
        Me.Close()
    End Sub

    Private Sub cmdLogin_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdLogin.Click
        Dim validateLoginRequest = New With {
            .EmailID = txtUserName.Text,
            .Password = txtPassword.Text,
            .ClientID = FileInfo.Instance.tblclient.ClientId}
        ' The anonymous request is serialized to JSON and the service reply is deserialized
        ' straight into UserValidationResponse; the same client id is sent with both the login and
        ' change-password requests.
        Dim response As UserValidationResponse = JsonConvert.DeserializeObject(Of UserValidationResponse)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "User/Login", JsonConvert.SerializeObject(validateLoginRequest)))
        If response.Result = ValidationResult.Success Then
            security.LoginSuccessful = True
            ' When the reply has no securityFeatures, the login still succeeds but sGroup and
            ' sSecurityRestrictions keep whatever LoginSecurity starts with.
            If (response.securityFeatures IsNot Nothing) Then
                security.sGroup = response.securityFeatures.user.Role
                security.sSecurityRestrictions = response.securityFeatures.userSecurityFeature
            End If
            security.sSecurityLogin = txtUserName.Text
            ' The typed user name is also stored as the application-wide current user before the
            ' form closes.
            FileInfo.Instance.CurrentUser = txtUserName.Text
            Me.Close()
            Exit Sub
        End If
        ' Reached on every non-success reply; only these two error codes switch panels, while any
        ' other failure just leaves the login panel showing.
        If response.errors = ValidationError.PasswordExpired OrElse
            response.errors = ValidationError.Changepassword Then
            passwordRequirements = JsonConvert.DeserializeObject(Of tblPasswordRequirement)(Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "Client/PasswordRequirement?ClientID=" & FileInfo.Instance.tblclient.ClientId, ""))
            ' The form is resized to fit the change-password panel, which is shown before the
            ' login panel is hidden.
            Me.Size = New Size(428, 328)
            uxOldPassword.Text = ""
            fraChangePassword.Visible = True
            uxOldPassword.Focus()
            fraLogin.Visible = False
        End If
        ' Shown for every failed login, including the expired-password case, so the user sees the
        ' service's reason above the newly visible change panel.
        MsgBox(response.ErrorDescription, vbInformation, Text)
    End Sub

    Private Sub cmdSaveChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSaveChange.Click
        ' VerifyPasswordComplexity shows its own message for the first rule that fails, so nothing
        ' more is shown here when it returns False.
        If (VerifyPasswordComplexity()) Then
            ' The user name still comes from the login panel's box, and the current password is
            ' the one typed into the change panel rather than the login box.
            Dim changePasswordRequest = New With {.EmailID = txtUserName.Text,
                                                  .NewPassword = txtPasswordNew.Text,
                                                  .Password = uxOldPassword.Text,
                                                  .ClientID = FileInfo.Instance.tblclient.ClientId}
            Dim response As UserValidationResponse = JsonConvert.DeserializeObject(Of UserValidationResponse)(Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "User/ChangePassword", JsonConvert.SerializeObject(changePasswordRequest)))
            If response.Result = ValidationResult.Success Then
                MsgBox("Password changed successfully", MsgBoxStyle.Information, Me.Text)
                ' After a successful change, the user is sent back to the login panel to sign in,
                ' now with the new password.
                fraChangePassword.Visible = False
                fraLogin.Visible = True
                txtUserName.Focus()
            Else
                MsgBox(response.ErrorDescription, MsgBoxStyle.Information, Me.Text)
            End If
        End If
    End Sub

    Private Sub txtPasswordConfirm_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPasswordConfirm.TextChanged
        VerifyPasswordsMatch()
    End Sub

    Private Sub txtPasswordNew_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtPasswordNew.TextChanged
        VerifyPasswordsMatch()
    End Sub

    Private Function VerifyPasswordComplexity() As Boolean
        ' Any runtime error skips to the next statement; the function only returns True if
        ' execution reaches the final assignment.
        On Error Resume Next

        VerifyPasswordComplexity = False

        Dim sTemp As String
        Dim iCounter As Short

        Dim bUpperFound As Boolean
        Dim bLowerFound As Boolean
        Dim bNumberFound As Boolean
        Dim bSpecCharFound As Boolean

        Dim iAscii As Short

        ' Leading and trailing spaces are trimmed for these checks, although the request sends the
        ' box's untrimmed text.
        sTemp = Trim(txtPasswordNew.Text)

        If sTemp = "" Then
            MsgBox("Password cannot be blank.", MsgBoxStyle.Exclamation, "Password Blank")
            Exit Function
        End If

        If Len(sTemp) < passwordRequirements.PasswordMinLength Then
            MsgBox("Password must be at least " & passwordRequirements.PasswordMinLength & " characters.", MsgBoxStyle.Exclamation, "Password Too Short")
            Exit Function
        End If

        ' Each character is classed by its code: 65–90 upper case, 97–122 lower case, 48–57
        ' digits, and anything else, including an inner space, counts as special. For example
        ' "Ab1!" sets all four flags, while "abcd" sets only the lower-case one.
        For iCounter = 1 To Len(sTemp)
            iAscii = Asc(Mid(sTemp, iCounter, 1))
            If iAscii > 64 And iAscii < 91 Then
                bUpperFound = True
            ElseIf iAscii > 96 And iAscii < 123 Then
                bLowerFound = True
            ElseIf iAscii > 47 And iAscii < 58 Then
                bNumberFound = True
            Else
                bSpecCharFound = True
            End If
        Next

        ' Rules are checked in a fixed order (upper, lower, number, special), and only the first
        ' missing class is reported before the function exits.
        If passwordRequirements.UpperCase Then
            If Not bUpperFound Then
                MsgBox("Password must contain at least one UPPER case letter (A - Z).", MsgBoxStyle.Exclamation, "Password Complexity Failed")
                Exit Function
            End If
        End If

        If passwordRequirements.LowerCase Then
            If Not bLowerFound Then
                MsgBox("Password must contain at least one lower case letter (a - z).", MsgBoxStyle.Exclamation, "Password Complexity Failed")
                Exit Function
            End If
        End If

        If passwordRequirements.Numbers Then
            If Not bNumberFound Then
                MsgBox("Password must contain at least one number (0 - 9).", MsgBoxStyle.Exclamation, "Password Complexity Failed")
                Exit Function
            End If
        End If

        If passwordRequirements.SpecialChars Then
            If Not bSpecCharFound Then
                MsgBox("Password must contain at least one special character." & vbCrLf & """(` ~ ! @ # $ % ^ & * ( ) _ - + = { } [ ] \ | : ; ' < > , . ? /)""",
                    MsgBoxStyle.Exclamation, "Password Complexity Failed")
                Exit Function
            End If
        End If

        VerifyPasswordComplexity = True

    End Function
    ''' <summary>
    ''' Keeps Save enabled only when the trimmed new and confirm texts are equal and not both blank.
    ''' For example "abc" and "ab" disable Save and show the fail icon; "abc " and "abc" match after
    ''' trimming; two blank boxes disable Save and hide both icons.
    ''' </summary>
    Private Sub VerifyPasswordsMatch()
        On Error Resume Next

        Dim sNew As String
        Dim sConfirm As String

        sNew = Trim(txtPasswordNew.Text)
        sConfirm = Trim(txtPasswordConfirm.Text)

        cmdSaveChange.Enabled = True

        If sNew = "" And sConfirm = "" Then
            cmdSaveChange.Enabled = False
            picPasswordFail.Visible = False
            picPasswordGood.Visible = False
        ElseIf sNew = sConfirm Then
            picPasswordGood.Visible = True
            picPasswordFail.Visible = False
        Else
            cmdSaveChange.Enabled = False
            picPasswordGood.Visible = False
            picPasswordFail.Visible = True
        End If

    End Sub
    ''' <summary>
    ''' Holding the mouse down unmasks the box and swaps its button image; MouseUp restores the
    ''' asterisk mask, so the text is visible only while the button is held.
    ''' </summary>
    Private Sub txtPassword_MouseDown(sender As Object, e As MouseEventArgs) Handles txtPassword.MouseDown
        RadButtonElement1.Image = My.Resources.eyeHidden1
        txtPassword.PasswordChar = ""
    End Sub

    Private Sub txtPassword_MouseUp(sender As Object, e As MouseEventArgs) Handles txtPassword.MouseUp
        RadButtonElement1.Image = My.Resources.icons8_eye_24
        txtPassword.PasswordChar = "*"
    End Sub
    ''' <summary>
    ''' The old, new and confirm password boxes repeat the same press-to-reveal pattern, each with
    ''' its own button image.
    ''' </summary>
    Private Sub uxOldPassword_MouseDown(sender As Object, e As MouseEventArgs) Handles uxOldPassword.MouseDown
        radbuttonelementoldPass.Image = My.Resources.eyeHidden1
        uxOldPassword.PasswordChar = ""
    End Sub

    Private Sub uxOldPassword_MouseUp(sender As Object, e As MouseEventArgs) Handles uxOldPassword.MouseUp
        radbuttonelementoldPass.Image = My.Resources.icons8_eye_24
        uxOldPassword.PasswordChar = "*"
    End Sub

    Private Sub txtPasswordConfirm_MouseDown(sender As Object, e As MouseEventArgs) Handles txtPasswordConfirm.MouseDown
        radbuttonelementnewPassConfirm.Image = My.Resources.eyeHidden1
        txtPasswordConfirm.PasswordChar = ""
    End Sub

    Private Sub txtPasswordConfirm_MouseUp(sender As Object, e As MouseEventArgs) Handles txtPasswordConfirm.MouseUp
        radbuttonelementnewPassConfirm.Image = My.Resources.icons8_eye_24
        txtPasswordConfirm.PasswordChar = "*"
    End Sub

    Private Sub txtPasswordNew_MouseDown(sender As Object, e As MouseEventArgs) Handles txtPasswordNew.MouseDown
        radbuttonelementnewPass.Image = My.Resources.eyeHidden1
        txtPasswordNew.PasswordChar = ""
    End Sub

    Private Sub txtPasswordNew_MouseUp(sender As Object, e As MouseEventArgs) Handles txtPasswordNew.MouseUp
        radbuttonelementnewPass.Image = My.Resources.icons8_eye_24
        txtPasswordNew.PasswordChar = "*"
    End Sub
End Class
