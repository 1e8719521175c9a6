' A Windows form that lists the users registered under one client and company name, fetched from a
' web API, and lets the operator view, add or delete them. The caller must set ClientId,
' UserCompanyName, the company address fields and Creds before the form loads, because Load uses
' them to fetch the list and Add User and Save read them later. Detail fields stay read-only
' except between Add User and Save or Cancel. Choosing a user in the list copies that user's data
' from the cached companyUsers list into the read-only fields. Save posts a JSON request whose
' endpoint depends on the chosen user type. Save and Delete then reset the fields and bind a
' freshly fetched list.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Web
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports Telerik.WinControls
Imports Telerik.WinControls.UI


Public Class Users

    Public Args() As String
    ''' <summary>
    ''' UserCompanyName is shown in uxCompany, filters the user fetch and is sent as companyName;
    ''' the street, city, state, zip and phone fields only prefill the address boxes when Add User
    ''' is clicked.
    ''' </summary>
    Public UserCompanyName As String = String.Empty
    Public UserCompanyStreet As String = String.Empty
    Public UserCompanyCity As String = String.Empty
    Public UserCompanyState As String = String.Empty
    Public UserCompanyZip As String = String.Empty
    Public UserCompanyPhone As String = String.Empty
    ''' <summary>
    ''' Its userName is sent as currentUserID when adding; if Creds is still Nothing, AddUser raises
    ''' a null reference inside its Try and shows it in the error box.
    ''' </summary>
    Public Creds As LinkCredentials = Nothing
    ''' <summary>
    ''' Sent as the clientID query parameter and converted with CInt into FileClientID, so a value
    ''' outside the Integer range makes AddUser fail with an overflow shown in the error box.
    ''' </summary>
    Public ClientId As Long = 0
    ''' <summary>
    ''' The same list instance is bound to uxUsers, and the selection handler indexes into it by
    ''' position, so it must be reassigned whenever the DataSource is rebound.
    ''' </summary>
    Private companyUsers As New List(Of AspNetUser)
    ''' <summary>
    ''' Zero means the popup has not yet been resized; while ResizeDropDownWindow keeps returning
    ''' zero, the resize runs again on every popup opening.
    ''' </summary>
    Private widestType As Integer = 0
    Private widestSoftware As Integer = 0
    ''' <summary>
    ''' Starts every detail control disabled, fills the type and software choices, then fetches and
    ''' binds the user list synchronously on the UI thread, so a slow API can hold the form for up
    ''' to the 60-second timeout.
    ''' </summary>
    Private Sub Users_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Text = "Services Gateway - Company Users"

        uxCompany.Text = UserCompanyName
        uxCompany.Enabled = False
        uxEmail.Enabled = False
        uxFirstName.Enabled = False
        uxLastName.Enabled = False
        uxStreet.Enabled = False
        uxCity.Enabled = False
        uxState.Enabled = False
        uxZip.Enabled = False
        uxPhone.Enabled = False
        uxUserType.Enabled = False
        uxSoftware.Enabled = False
        uxTitleAgent.Enabled = False

        ' The order of these items matters: AddUser picks the endpoint from SelectedIndex, not
        ' Value, so index 0 to 4 must stay Customer, Investor, Lender, Listing Broker, Selling
        ' Broker to match its cases.
        Dim item As New Telerik.WinControls.UI.RadListDataItem() With {
                .Text = "Customer",
                .Value = 0
            }
        uxUserType.Items.Add(item)
        item = New Telerik.WinControls.UI.RadListDataItem() With {
                .Text = "Investor",
                .Value = 1
            }
        uxUserType.Items.Add(item)
        item = New Telerik.WinControls.UI.RadListDataItem() With {
                .Text = "Lender",
                .Value = 2
            }
        uxUserType.Items.Add(item)
        item = New Telerik.WinControls.UI.RadListDataItem() With {
                .Text = "Listing Broker",
                .Value = 3
            }
        uxUserType.Items.Add(item)
        item = New Telerik.WinControls.UI.RadListDataItem() With {
                .Text = "Selling Broker",
                .Value = 4
            }
        uxUserType.Items.Add(item)

        Dim supportedSoftware As List(Of tlkpClosingSoftware) = APIFunctions.GetSupportedSoftwareCompanies()
        ' Display and value members are set before the DataSource so the binding uses them; value
        ' 1 is the default that every reset path restores.
        uxSoftware.DisplayMember = "ClosingSoftwareName"
        uxSoftware.ValueMember = "ClosingSoftwareValue"
        uxSoftware.DataSource = supportedSoftware
        uxSoftware.SelectedValue = 1

        companyUsers = GetUsersByCompany()
        uxUsers.DisplayMember = "Email"
        uxUsers.ValueMember = "Email"
        uxUsers.DataSource = companyUsers

    End Sub

    ''' <summary>
    ''' Builds a GET query from ClientId and the URL-encoded company name, so "Smith &amp; Sons"
    ''' travels as "Smith+%26+Sons" and the ampersand cannot split the query. Any exception leaves
    ''' the new empty list in place, so a failed call shows an empty user list.
    ''' </summary>
    Private Function GetUsersByCompany() As List(Of AspNetUser)
        Dim retVal As New List(Of AspNetUser)

        Try
            Dim request As WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("client/getDistinctUsersByClientIDAndAncillaryUserCompanyName") & "?clientID=" & ClientId & "&ancillaryUserCompanyName=" & HttpUtility.UrlEncode(UserCompanyName))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' The length limit is raised to Integer.MaxValue because the serializer's default
            ' limit would throw on a large user list.
            Dim serializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim resultText As String = reader.ReadToEnd()
                retVal = serializer.Deserialize(Of List(Of AspNetUser))(resultText)
            End Using
        Catch ex As Exception

        End Try

        Return retVal
    End Function

    ''' <summary>
    ''' Sends the new user to the API and reports a server or transport error in a message box; it
    ''' returns without a request when no type is chosen.
    ''' </summary>
    Private Sub AddUser()
        Dim request As WebRequest = Nothing
        If uxUserType.SelectedItem Is Nothing Then
            Return
        End If
        Try
            ' An index outside 0 to 4 leaves request as Nothing, so setting Method throws and the
            ' Catch shows the error.
            Select Case uxUserType.SelectedIndex
                Case 0
                    request = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/sponsorCustomerForOrderExpress"))
                    Exit Select
                Case 1
                    request = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/sponsorInvestorBrokerForOrderExpress"))
                    Exit Select
                Case 2
                    request = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/sponsorLenderForOrderExpress"))
                    Exit Select
                Case 3
                    request = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/sponsorSellerRealEstateAgentForOrderExpress"))
                    Exit Select
                Case 4
                    request = Net.WebRequest.Create(APIFunctions.MakeRequestPath("User/sponsorBuyerRealEstateAgentForOrderExpress"))
                    Exit Select
            End Select

            request.Method = "POST"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim user As New OrderExpressWithOrWithoutInformantRequest
            With user
                .currentUserID = Creds.userName
                .FileClientID = CInt(ClientId)
                .agentEmailAddress = uxEmail.Text.Trim
                ' Name and contact both get "First Last" from the trimmed boxes, e.g. "Ann" and
                ' "Lee" give "Ann Lee"; an empty first name gives " Lee".
                .agentName = uxFirstName.Text.Trim & " " & uxLastName.Text.Trim
                .agentContact = uxFirstName.Text.Trim & " " & uxLastName.Text.Trim
                .agentStreet = uxStreet.Text.Trim
                .agentCity = uxCity.Text.Trim
                .agentState = uxState.Text.Trim
                .agentZip = uxZip.Text.Trim
                .agentPhone = uxPhone.Text.Trim
                .companyName = UserCompanyName
                ' Only the On state maps to True; Off and Indeterminate both send False.
                If uxTitleAgent.ToggleState = Enumerations.ToggleState.On Then
                    .ExternalTitleAgent = True
                Else
                    .ExternalTitleAgent = False
                End If
                ' CInt converts whatever ValueMember supplies, so the software list must keep
                ' numeric values.
                .ClosingSoftware = CInt(uxSoftware.SelectedValue)
            End With

            Dim serializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim data As String = serializer.Serialize(user)

            ' ContentLength must be the UTF-8 byte count, not the character count: "é" is one
            ' character but two bytes.
            Dim dataStream() As Byte = System.Text.Encoding.UTF8.GetBytes(data)

            request.ContentLength = dataStream.Length

            ' The body has to be written and the stream closed before GetResponse, or the request
            ' is not complete.
            Using requestStream As Stream = request.GetRequestStream()
                requestStream.Write(dataStream, 0, dataStream.Length)
            End Using

            Dim result As OrderExpressWithOrWithoutInformantResponse = Nothing
            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                Dim resultText As String = reader.ReadToEnd()
                result = serializer.Deserialize(Of OrderExpressWithOrWithoutInformantResponse)(resultText)
            End Using

            ' The server signals success with the literal "None"; any other value, including
            ' Nothing, which VB compares as an empty string, is shown as an error.
            If result.errors <> "None" Then
                MessageBox.Show(result.errors, "Error Adding User")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Error Adding User")
        End Try

        GetUsersByCompany()

    End Sub

    ''' <summary>
    ''' Clears the identity fields, prefills the address with the company's own, and leaves only
    ''' Save and Cancel active so a second add cannot start mid-edit.
    ''' </summary>
    Private Sub uxAddUser_Click(sender As Object, e As EventArgs) Handles uxAddUser.Click

        uxEmail.Text = String.Empty
        uxEmail.Enabled = True
        uxFirstName.Text = String.Empty
        uxFirstName.Enabled = True
        uxLastName.Text = String.Empty
        uxLastName.Enabled = True
        uxStreet.Text = UserCompanyStreet
        uxStreet.Enabled = True
        uxCity.Text = UserCompanyCity
        uxCity.Enabled = True
        uxState.Text = UserCompanyState
        uxState.Enabled = True
        uxZip.Text = UserCompanyZip
        uxZip.Enabled = True
        uxPhone.Text = UserCompanyPhone
        uxPhone.Enabled = True
        uxUserType.Enabled = True
        uxSoftware.Enabled = True
        uxTitleAgent.Enabled = True
        uxSave.Enabled = True
        uxCancel.Enabled = True
        uxAddUser.Enabled = False
        uxDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Returns the form to its load-time read-only state, with type index 0, software value 1 and
    ''' the toggle Off.
    ''' </summary>
    Private Sub uxCancel_Click(sender As Object, e As EventArgs) Handles uxCancel.Click

        uxEmail.Text = String.Empty
        uxEmail.Enabled = False
        uxFirstName.Text = String.Empty
        uxFirstName.Enabled = False
        uxLastName.Text = String.Empty
        uxLastName.Enabled = False
        uxStreet.Text = String.Empty
        uxStreet.Enabled = False
        uxCity.Text = String.Empty
        uxCity.Enabled = False
        uxState.Text = String.Empty
        uxState.Enabled = False
        uxZip.Text = String.Empty
        uxZip.Enabled = False
        uxPhone.Text = String.Empty
        uxPhone.Enabled = False
        uxUserType.SelectedIndex = 0
        uxUserType.Enabled = False
        uxSoftware.SelectedValue = 1
        uxSoftware.Enabled = False
        uxTitleAgent.ToggleState = Enumerations.ToggleState.Off
        uxTitleAgent.Enabled = False
        uxSave.Enabled = False
        uxCancel.Enabled = False
        uxAddUser.Enabled = True
        uxDelete.Enabled = True

    End Sub

    ''' <summary>
    ''' Checks the displayed type text, then adds the user and resets the form whether or not
    ''' AddUser reported an error, so a failed add must be retyped. Finally it refetches the list
    ''' and rebinds it, which refreshes the selection handler's data.
    ''' </summary>
    Private Sub cmdSave_Click(sender As Object, e As EventArgs) Handles uxSave.Click
        If uxUserType.Text = String.Empty Then
            MessageBox.Show("You must select the type of user.", "User Type Not Selected")
            Exit Sub
        End If
        AddUser()
        Try
            uxEmail.Text = String.Empty
            uxEmail.Enabled = False
            uxFirstName.Text = String.Empty
            uxFirstName.Enabled = False
            uxLastName.Text = String.Empty
            uxLastName.Enabled = False
            uxStreet.Text = String.Empty
            uxStreet.Enabled = False
            uxCity.Text = String.Empty
            uxCity.Enabled = False
            uxState.Text = String.Empty
            uxState.Enabled = False
            uxZip.Text = String.Empty
            uxZip.Enabled = False
            uxPhone.Text = String.Empty
            uxPhone.Enabled = False
            uxUserType.SelectedIndex = 0
            uxUserType.Enabled = False
            uxSoftware.SelectedValue = 1
            uxSoftware.Enabled = False
            uxTitleAgent.ToggleState = Enumerations.ToggleState.Off
            uxTitleAgent.Enabled = False
            uxSave.Enabled = False
            uxCancel.Enabled = False
            uxDelete.Enabled = True
            uxAddUser.Enabled = True
        Catch ex As Exception

        End Try
        companyUsers = GetUsersByCompany()
        uxUsers.DisplayMember = "Email"
        uxUsers.ValueMember = "Email"
        uxUsers.DataSource = companyUsers

    End Sub

    ''' <summary>
    ''' Deletes the user whose email is currently in uxEmail, which the selection handler fills; an
    ''' empty box sends an empty emailaddress parameter.
    ''' </summary>
    Private Sub uxDelete_Click(sender As Object, e As EventArgs) Handles uxDelete.Click

        ' Only WebException is caught here; on it the message is shown and the form is left as it
        ' was, with no refetch.
        Try
            Dim request As WebRequest = Net.WebRequest.Create(APIFunctions.MakeRequestPath("user/deleteuser") & "?emailaddress=" & HttpUtility.UrlEncode(uxEmail.Text.Trim))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Integer.MaxValue}
            Dim result As String
            Using reader = New StreamReader(request.GetResponse().GetResponseStream())
                result = reader.ReadToEnd()
            End Using
        Catch ex As WebException
            MessageBox.Show(ex.Message, "Error Deleting User")
            Exit Sub
        End Try

        ' After a successful call the fields are cleared and the list rebound; the Save, Cancel,
        ' Add and Delete buttons keep their current states.
        uxEmail.Text = String.Empty
        uxEmail.Enabled = False
        uxFirstName.Text = String.Empty
        uxFirstName.Enabled = False
        uxLastName.Text = String.Empty
        uxLastName.Enabled = False
        uxStreet.Text = String.Empty
        uxStreet.Enabled = False
        uxCity.Text = String.Empty
        uxCity.Enabled = False
        uxState.Text = String.Empty
        uxState.Enabled = False
        uxZip.Text = String.Empty
        uxZip.Enabled = False
        uxPhone.Text = String.Empty
        uxPhone.Enabled = False
        uxUserType.SelectedIndex = 0
        uxUserType.Enabled = False
        uxSoftware.SelectedValue = 1
        uxSoftware.Enabled = False
        uxTitleAgent.ToggleState = Enumerations.ToggleState.Off
        uxTitleAgent.Enabled = False
        companyUsers = GetUsersByCompany()
        uxUsers.DisplayMember = "Email"
        uxUsers.ValueMember = "Email"
        uxUsers.DataSource = companyUsers

    End Sub

    ''' <summary>
    ''' Clears the fields, then, if a row is selected, copies that user into them; the fields stay
    ''' disabled, so this is viewing only. Exceptions are written to the console and the cleared
    ''' fields remain.
    ''' </summary>
    Private Sub uxUsers_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxUsers.SelectedIndexChanged
        Try

            uxEmail.Text = String.Empty
            uxEmail.Enabled = False
            uxFirstName.Text = String.Empty
            uxFirstName.Enabled = False
            uxLastName.Text = String.Empty
            uxLastName.Enabled = False
            uxStreet.Text = String.Empty
            uxStreet.Enabled = False
            uxCity.Text = String.Empty
            uxCity.Enabled = False
            uxState.Text = String.Empty
            uxState.Enabled = False
            uxZip.Text = String.Empty
            uxZip.Enabled = False
            uxPhone.Text = String.Empty
            uxPhone.Enabled = False
            uxUserType.SelectedIndex = 0
            uxUserType.Enabled = False
            uxSoftware.SelectedValue = 1
            uxSoftware.Enabled = False
            uxTitleAgent.ToggleState = Enumerations.ToggleState.Off
            uxTitleAgent.Enabled = False

            If uxUsers.SelectedItem Is Nothing Then
                Exit Sub
            End If

            ' Relies on the list showing companyUsers in its own order, so e.Position is also the
            ' index into the cached list.
            Dim selectedUser As AspNetUser = companyUsers.Item(e.Position)
            uxEmail.Text = selectedUser.Email
            uxFirstName.Text = selectedUser.FirsName
            ' A middle initial is appended to the first name box, e.g. "Ann" and "M" give "Ann M";
            ' Nothing compares as empty in VB and is skipped.
            If selectedUser.MiddleInitial <> String.Empty Then
                uxFirstName.Text = uxFirstName.Text & " " & selectedUser.MiddleInitial
            End If
            uxLastName.Text = selectedUser.LastName
            uxStreet.Text = selectedUser.StreetAddress
            uxCity.Text = selectedUser.City
            uxState.Text = selectedUser.State
            uxZip.Text = selectedUser.PostalCode
            uxPhone.Text = selectedUser.PhoneNumber
            ' Both values are nullable; when missing, the defaults set above remain: software 1
            ' and toggle Off.
            If selectedUser.ClosingSoftware.HasValue Then
                uxSoftware.SelectedValue = selectedUser.ClosingSoftware
            End If
            If selectedUser.ExternalTitleAgent.HasValue Then
                If selectedUser.ExternalTitleAgent Then
                    uxTitleAgent.ToggleState = Enumerations.ToggleState.On
                End If
            End If

        Catch ex As Exception
            Console.WriteLine(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Widens the type popup the first time it opens; the stored width stops later calls.
    ''' </summary>
    Private Sub uxUserType_PopupOpened(sender As Object, e As EventArgs) Handles uxUserType.PopupOpened
        If widestType = 0 Then
            widestType = HelperFunctions.ResizeDropDownWindow(uxUserType)
        End If
    End Sub

    ''' <summary>
    ''' Same one-time popup resize as the type list, kept in its own field.
    ''' </summary>
    Private Sub uxSoftware_PopupOpened(sender As Object, e As EventArgs) Handles uxSoftware.PopupOpened
        If widestSoftware = 0 Then
            widestSoftware = HelperFunctions.ResizeDropDownWindow(uxSoftware)
        End If
    End Sub

    ''' <summary>
    ''' Gives popup items the control's own font so the list matches the closed box.
    ''' </summary>
    Private Sub uxUserType_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxUserType.VisualListItemFormatting
        args.VisualItem.Font = uxUserType.Font
    End Sub

    ''' <summary>
    ''' Same font matching for the software popup items.
    ''' </summary>
    Private Sub uxSoftware_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxSoftware.VisualListItemFormatting
        args.VisualItem.Font = uxSoftware.Font
    End Sub

    Private Sub uxUserType_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxUserType.SelectedIndexChanged

    End Sub
End Class
