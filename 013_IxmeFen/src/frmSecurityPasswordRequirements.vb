' Lets the user view and edit the current client's password policy. On load it fetches the
' requirements from the web service by client ID and fills the controls, and only then sets a
' loaded flag, so later edits mark the form as changed. OK checks the two numeric fields, then
' saves and closes. Cancel and closing the window offer to save pending changes. Saving posts the
' settings as JSON and clears the changed flag whatever the service returns.
Option Strict Off
Option Explicit On

Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Imports TelerikExport
Imports TXTextControl
Imports Telerik.WinControls
Imports CALMENO.BLL
Imports CALMENO.BLL.AzureOp
Imports CALMENO.BLL.BusinessLogic
Friend Class frmSecurityPasswordRequirements
	Inherits Telerik.WinControls.UI.RadForm
	''' <summary>
	''' Set by the control event handlers once loading is done. It decides whether Cancel and
	''' FormClosing ask to save.
	''' </summary>
	Dim bChanged As Boolean = False
	Dim bFormLoaded As Boolean = False
	Public nLeft As Single
	Public nTop As Single
	
	Private Sub frmSecurityPasswordRequirements_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		' The JSON reply from the GET is mapped onto tblPasswordRequirement, and its fields seed
		' the controls below.
		Dim result As String = Helper.SendBrariZaWebRequest(WebMethods.GETMethod, "Client/PasswordRequirement?ClientID=" & FileInfo.Instance.tblclient.ClientId, "")
           Dim objReq As tblPasswordRequirement = JsonConvert.DeserializeObject(Of tblPasswordRequirement)(result)
           With objReq
               txtMinimumLength.Text = objReq.PasswordMinLength
               ' A missing PriorPasswords value leaves the text box at its designer value rather
               ' than clearing it.
               If .PriorPasswords IsNot Nothing Then txtPriorPasswords.Text = objReq.PriorPasswords.Value
               If .ExpiresEvery IsNot Nothing Then
                   ' Checking the box here raises CheckStateChanged, which enables the days box
                   ' but does not mark a change, because bFormLoaded is still False.
                   chkExpiresIn.Checked = True
                   txtExpiresDays.Text = objReq.ExpiresEvery.Value
               End If
               chkMustContainUpper.Checked = objReq.UpperCase
               chkMustContainLower.Checked = objReq.LowerCase
               chkMustContainNumbers.Checked = objReq.Numbers
               chkMustContainSpecial.Checked = objReq.SpecialChars
           End With
		

		' A zero here means the caller set no position, so windowPosition supplies it.
		' CenterToParent then places the form regardless.
		If nLeft = 0 Then
			nLeft = windowPosition.Left
		End If
		If nTop = 0 Then
			nTop = windowPosition.Top
		End If
		CenterToParent()
		' Set last, so that filling the controls above does not count as a user edit.
		bFormLoaded = True
	End Sub
	
	Private Sub frmSecurityPasswordRequirements_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		Dim Cancel As Boolean = eventArgs.Cancel
		Dim UnloadMode As System.Windows.Forms.CloseReason = eventArgs.CloseReason
		If bChanged = True Then
			If MsgBox("Do you want to save  the changed data?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Data Changed") = MsgBoxResult.Yes Then SaveSettings()
		End If
		' Cancel is written back unchanged, so the window closes even when the user answers No.
		eventArgs.Cancel = Cancel
	End Sub
	
	
	Private Sub chkExpiresIn_CheckStateChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkExpiresIn.CheckStateChanged
		If bFormLoaded Then bChanged = True
		' Days can be typed only while expiry is checked; SaveSettings also ignores them when it
		' is unchecked.
		txtExpiresDays.Enabled = chkExpiresIn.CheckState = CheckState.Checked
	End Sub
	
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
		If bChanged = True Then
			If MsgBox("Do you want to save the changed data?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Data Changed") = MsgBoxResult.Yes Then SaveSettings()
		End If
		' Clearing the flag before Close stops FormClosing from asking the same question again.
		bChanged = False
           Close()
	End Sub
	
	Private Sub cmdOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOk.Click
		Dim num As Integer
		' The same num is reused for both checks. For example, "8" passes, while "-1" or "abc"
		' shows a message and keeps the form open.
		If Integer.TryParse(txtMinimumLength.Text, num) = False OrElse num < 0 Then
			MsgBox("Please enter a valid value for Password Mininum Length")
			Exit Sub
		End If
		If Integer.TryParse(txtPriorPasswords.Text, num) = False OrElse num < 0 Then
			MsgBox("Please enter a valid value for number of Prior Passwords")
			Exit Sub
		End If
		SaveSettings()
           ' SaveSettings has already cleared bChanged, so this Close does not prompt.
           Close()
	End Sub
	
	''' <summary>
	''' One handler covers every other input, so any edit after load marks the form as changed.
	''' </summary>
	Private Sub SetChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkMustContainSpecial.CheckStateChanged, chkMustContainNumbers.CheckStateChanged, chkMustContainLower.CheckStateChanged, chkMustContainUpper.CheckStateChanged, txtExpiresDays.TextChanged, txtMinimumLength.TextChanged, txtPriorPasswords.TextChanged
		If bFormLoaded Then bChanged = True
	End Sub
	
	Private Sub SaveSettings()
		
           ' Property names of this anonymous object become the JSON keys, so renaming one
           ' changes the request. Expiry days are sent only when the box is checked.
           Dim objNewRequirement = New With {.ClientID = FileInfo.Instance.tblclient.ClientId,
                                             .UpperCase = chkMustContainUpper.Checked,
                                             .LowerCase = chkMustContainLower.Checked,
                                             .Numbers = chkMustContainNumbers.Checked,
                                             .SpecialChars = chkMustContainSpecial.Checked,
                                             .PasswordMinLength = txtMinimumLength.Text,
                                             .ExpiresEvery = If(chkExpiresIn.Checked, txtExpiresDays.Text, Nothing),
                                             .priorPasswords = txtPriorPasswords.Text,
                                             .emailAddress = FileInfo.Instance.CurrentUser}

           ' The reply is read as a Boolean, and False shows an error. The flag is still cleared
           ' afterwards, so a failed save is not offered again on close.
           Dim result As String = Helper.SendBrariZaWebRequest(WebMethods.POSTMethod, "Client/UpdatePasswordRequirement", JsonConvert.SerializeObject(objNewRequirement))
           Dim success = JsonConvert.DeserializeObject(Of Boolean)(result)
		If success = False Then
			MsgBox("Error updating Password requirements. Please try again")
           End If
           bChanged = False

		
       End Sub
End Class
