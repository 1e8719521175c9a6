' A WinForms dialog adds or edits one signing participant for an order, with the result left in
' the public selected field. On load it fills the state list and role choices, and when selected
' is already set it copies that participant into the inputs. Choosing BORROWER or SELLER shows a
' popup grid of bsinfo rows filtered by flag, and clicking a row's command cell copies that person
' into the form. Choosing SIGNINGAGENT fetches the file's additional contacts over the API and
' fills the name and email from the remote online notary contact. The Add/Update button validates
' the form, writes it into selected (creating one if needed) and closes.
Imports Telerik.WinControls.UI.Data
Imports Telerik.WinControls.UI
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Public Class NexsysParticipant
    ''' <summary>
    ''' Nothing means add mode; otherwise the form edits this same object in place.
    ''' </summary>
    Public selected As Models.Nexsys.Participant
    Public dbEngine As DbRoutines = Nothing
    Public args() As String
    ''' <summary>
    ''' Must be set before BORROWER or SELLER is picked, since the role handler filters it by
    ''' BSFLAG.
    ''' </summary>
    Public bsinfo As List(Of ccLink.BSINFO)
    Public creds As Models.Credentials.LinkCredentials
    Public ClientID As Integer
    Public orderID As String
    Public ccMasterID As Long
    ''' <summary>
    ''' The popup is hidden first so that any other role choice closes a grid left open by an
    ''' earlier choice.
    ''' </summary>
    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxParticipantType.SelectedIndexChanged
        popUpBuyerSeller.Hide()
        If uxParticipantType.Text = "BORROWER" Then
            uxBuyerseller.DataSource = bsinfo.Where(Function(i) i.BSFLAG = "B").ToList
            popUpBuyerSeller.Show()
        End If
        If uxParticipantType.Text = "SELLER" Then
            uxBuyerseller.DataSource = bsinfo.Where(Function(i) i.BSFLAG = "S").ToList
            popUpBuyerSeller.Show()
        End If

        If uxParticipantType.Text = "SIGNINGAGENT" Then
            ' ccMasterID fills {0} and ClientID fills {1}, so the argument order differs from the
            ' order in the query string.
            Dim sc As GetFileAdditionalContactsResponse = JsonConvert.DeserializeObject(Of GetFileAdditionalContactsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, String.Format("FileAdditionalContact/GetFileAddtlContactByCode?ClientID={1}&ccMasterID={0}", ccMasterID, ClientID), ""))
            If sc.contacts IsNot Nothing Then
                Dim rec As tblFileAdditionalContact
                ' Only the first contact whose ContactType equals the ID of the "Remote Online
                ' Notary" type is used.
                Dim RemoteOnline = sc.contactTypes.Where(Function(i) i.ContactType = "Remote Online Notary").FirstOrDefault()
                If RemoteOnline IsNot Nothing Then
                    rec = sc.contacts.Where(Function(i) i.ContactType = RemoteOnline.ID).FirstOrDefault()
                    If rec IsNot Nothing Then
                        ' For example, "Ann Marie Lee Smith" gives first Ann, middle Marie and
                        ' last Lee, with Smith not copied. "Ann Lee" fills the first and last
                        ' names and leaves the middle name as it was. A single word goes to the
                        ' first name only.
                        Dim names = rec.Name.Split(" "c)
                        If names.Length >= 3 Then
                            txtFirstName.Text = names(0)
                            txtMiddleName.Text = names(1)
                            txtLastName.Text = names(2)
                        ElseIf names.Length = 2 Then
                            txtFirstName.Text = names(0)
                            txtLastName.Text = names(1)
                        Else
                            txtFirstName.Text = rec.Name
                        End If
                        txtSigName.Text = rec.Name
                        txtEmail.Text = rec.email
                    End If
                End If
            End If

        End If

    End Sub

    Private Sub uxBuyerseller_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxBuyerseller.CommandCellClick
        ' The cast holds because the grid's data source is the BSINFO list set in the role
        ' handler.
        Dim info = CType(e.Row.DataBoundItem, ccLink.BSINFO)
        txtFirstName.Text = info.BSFIRST
        txtLastName.Text = info.BSLASTNAME
        txtMiddleName.Text = info.BSMIDDLE
        txtSigName.Text = info.BSNAME
        txtEmail.Text = info.BSEMAIL1

        uxState.SelectedValue = StateRoutinesClass.StateNameToInitials(info.BSSTATE)
        txtStreet1.Text = info.BSSTREET
        txtCity.Text = info.BSCITY
        txtZip.Text = info.BSZIP
        ' Only tax IDs longer than four characters are used. For example, "123456789" puts "6789"
        ' in both PIN and SSN, while a four-character ID leaves both boxes unchanged.
        If info.BSSSNTAXID IsNot Nothing AndAlso info.BSSSNTAXID.Length > 4 Then
            txtPin.Text = info.BSSSNTAXID.Substring(info.BSSSNTAXID.Length - 4, 4)
            txtSSN.Text = txtPin.Text
        End If

        popUpBuyerSeller.Hide()
    End Sub

    Private Sub NexsysParticipant_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        popUpBuyerSeller.Hide()
        Me.Text = "Add/Update Participants OrderID " + orderID
        uxState.DisplayMember = "name"
        uxState.ValueMember = "abbreviation"
        uxState.DataSource = StateRoutinesClass.LoadStates(True)
        uxParticipantType.Items.Add("BORROWER")
        uxParticipantType.Items.Add("SELLER")
        uxParticipantType.Items.Add("SIGNINGAGENT")
        uxParticipantType.Items.Add("NBTH")
        uxParticipantType.Items.Add("WITNESS")
        btnAdd.Text = "Add"
        If selected IsNot Nothing Then
            btnAdd.Text = "Update"
            With selected
                ' The stored role text selects the matching item among the five added above.
                uxParticipantType.Text = .role
                txtFirstName.Text = .firstName
                txtMiddleName.Text = .middleName
                txtLastName.Text = .lastName
                txtSigName.Text = .signatureName
                txtEmail.Text = .email
                If .participantAddress IsNot Nothing Then
                    txtCity.Text = .participantAddress.city
                    uxState.SelectedValue = .participantAddress.stateCode
                    txtStreet1.Text = .participantAddress.streetAddress1
                    txtStreet2.Text = .participantAddress.streetAddress2
                    txtZip.Text = .participantAddress.zipCode
                End If
                txtPin.Text = .pin
                txtSSN.Text = .ssn
            End With
        End If
    End Sub

    Private Function IsValidated() As Boolean
        Dim msg As String = String.Empty
        If String.IsNullOrEmpty(txtSigName.Text) Then
            msg &= Environment.NewLine & "   - Signature Name"
        End If
        ' A PIN needs at least four characters, and longer values pass.
        If String.IsNullOrEmpty(txtPin.Text) OrElse txtPin.Text.Length < 4 Then
            msg &= Environment.NewLine & "   - PIN (should be 4 characters)"
        End If
        If String.IsNullOrEmpty(txtEmail.Text) Then
            msg &= Environment.NewLine & "   - E-mail  "
        End If

        ' All missing fields are gathered into one message before the single return.
        If Not String.IsNullOrEmpty(msg) Then
            MsgBox("Below fields are required " & Environment.NewLine & msg, vbOKOnly + vbCritical, "Add/Update Participant")
            Return False
        End If
        Return True
    End Function

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If IsValidated() Then
            If selected Is Nothing Then
                selected = New Models.Nexsys.Participant()
            End If

            With selected
                .role = uxParticipantType.Text
                .firstName = txtFirstName.Text
                .middleName = txtMiddleName.Text
                .lastName = txtLastName.Text
                .signatureName = txtSigName.Text
                .email = txtEmail.Text
                ' A fresh address object is created on every save, so any earlier address on
                ' selected is replaced rather than merged.
                .participantAddress = New Models.Nexsys.PropertyAddress()
                .participantAddress.city = txtCity.Text
                ' This yields the state abbreviation because ValueMember was set to "abbreviation"
                ' at load.
                .participantAddress.stateCode = CStr(uxState.SelectedValue)
                .participantAddress.streetAddress1 = txtStreet1.Text
                .participantAddress.streetAddress2 = txtStreet2.Text
                .participantAddress.zipCode = txtZip.Text
                .pin = txtPin.Text
                .ssn = txtSSN.Text
                .signatureName = txtSigName.Text
            End With
            Me.Close()
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.popUpBuyerSeller.Hide()
    End Sub

    Private Sub txtZip_Click(ByVal sender As Object, ByVal e As EventArgs) Handles txtZip.Click
        ' Mask underscores are stripped only for the length check. The lookup takes the first five
        ' characters of the raw text, so "12345-____" leads to a lookup of "12345".
        Dim zip As String = txtZip.Text.Replace("_", "")
        If zip.Length >= 5 Then
            ' args must hold at least three entries, since its third entry is passed to the zip
            ' lookup.
            Dim zo As New ZipCodeDAL(args(2), dbEngine)
            Dim zipcode As List(Of ZIPCODE) = zo.GetRecordByZip(txtZip.Text.Substring(0, 5))
            If zipcode.Count > 0 Then
                ' Only the first matching zip record sets the state and city.
                uxState.SelectedValue = HelperFunctions.StateNameToInitials(zipcode(0).STATE)
                txtCity.Text = zipcode(0).CITY
            End If
        End If

    End Sub

    Private Sub MyTextBox_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles txtCity.Enter _
        , txtStreet2.Enter _
        , txtStreet1.Enter _
        , txtFirstName.Enter _
        , txtMiddleName.Enter _
        , txtLastName.Enter _
        , txtEmail.Enter _
        , txtSigName.Enter _
        , txtZip.Enter

        ' BeginInvoke runs SelectAll after the Enter event has finished, and sender is called
        ' late-bound since it is typed as Object.
        BeginInvoke(New Action(Sub()
                                   sender.SelectAll()
                               End Sub))
    End Sub
End Class
