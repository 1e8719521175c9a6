' Drives the CPL and Jackets screen for two title partners, and the partner field picks which one.
' On load it sets up the toolbar and credential controls, reads the CcMasterDAL and property
' records, and shows the panels for that partner. It then starts three background workers: one for
' initialization, one for orders and one for documents. The initialization worker fetches tokens
' and agent lists for Fidelity, or jacket types and CPL branches for Old Republic, and its
' completion handler binds the results to the dropdowns. Choosing a CPL agent resets the dependent
' selections and loads the CPL types. GetFormFields asks for the fields of the chosen CPL type,
' and CreateDynamicForm collects their values in a dialog and then calls GetCPL.
Imports welteTix.ccLink
Imports EASendMail
Imports dalreZa
Imports Telerik.WinControls.UI
Imports Newtonsoft.Json
Imports welteTix.Models.Credentials
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Web.Script.Serialization
Imports System.Web.UI.WebControls
Imports Spire.Pdf
Imports welteTix.Repeat_Orders_and_Delivery_Information.WithTitlePeopleInfo
Imports welteTix.Repeat_Orders_and_Delivery_Information.WithoutTitlePeopleInfo
Imports SKCLNET
Imports welteTix.SSRS
Imports welteTix.ccLink.CPL_Quote_Request
Imports welteTix.EvfReports
Imports welteTix.OldRepublic

Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' bLoaded stays False until a property record is available. If the property lookup fails, the
    ''' handler exits before any background worker starts, so nothing is loaded in the background.
    ''' </summary>
    Private Sub FidelityCPLJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bLoaded = False
        PictureBox1.SizeMode = PictureBoxSizeMode.Normal

        ' args(1) is the record key used, trimmed, for both lookups below, and args(2) together
        ' with dbEngine is passed to each DAL constructor.
        Me.Text = "Services Gateway - CPLs & Jackets" & " - " & Me.args(1).Trim()

        ' DBA Credentials Button
        btnCredentials.Visible = (credsCollab IsNot Nothing)
        Me.ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

        Me.uxUser.Text = Me.creds.userName
        Me.uxUserLabel.Text = "Closers' Link User:"

        Me.uxDocsInCloud.Text = docsInCloud.ToString()

        s.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        ' Hide the credentials button for Fidelity
        If partner = "Fidelity" Then
            btnCredentials.Visible = False
        End If

        ' The partner login is only shown when the credentials button is visible
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            Me.uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' The CPL radio button is checked before the initialization worker starts because DoWork
        ' branches on the radio buttons. On first load, Fidelity therefore fetches CPL agents and
        ' Old Republic fetches CPL branches.
        uxCplRadioButton.CheckState = CheckState.Checked

        ' The CcMasterDAL record is reloaded on every load, while prop is looked up only when it
        ' was not already supplied.
        ccm = (New CcMasterDAL(Me.args(2), Me.dbEngine)).GetRecord(Me.args(1))

        If Me.prop Is Nothing Then
            Me.prop = (New PropertyDAL(Me.args(2), Me.dbEngine)).GetRecord(Me.args(1).Trim, 1)
            ' An empty PROPSTATE counts as a missing record because the state is sent with every
            ' agent, branch and jacket-type request.
            If prop Is Nothing OrElse prop.PROPSTATE = String.Empty Then
                MsgBox("Unable to find property record.")
                Exit Sub
            End If
        End If

        bLoaded = True

        ' Multithread initialization.
        If _cplJacketInitialize.IsBusy = False Then
            _cplJacketInitialize.RunWorkerAsync()
        End If

        btnDeliveryOptions.PopupEditorElement.ClosePopup()

        Select Case partner
            Case "Fidelity"
                rgCPL.Visible = True
                rgJacket.Visible = False

                uxOrdersGridView.Columns("Remit").IsVisible = False

                pnlFidelityAttyAgent.Enabled = True
                rgCPL.Visible = True
                pnlFidelityAttyAgent.Visible = True
                rgOldRepublicCPL.Visible = False
                rgORApprovedAttorney.Visible = False
                rgORJackets.Visible = False

                PictureBox1.Image = My.Resources.fidelity_logo_250

                ' The toggle handler is called directly with this partner's checkbox so the
                ' address fields match the checkbox's current state without waiting for a user
                ' click.
                UseCPLAddress_ToggleStateChanged(ckUseCPLAddress, Nothing)

            Case "OldRepublicCPLJacket"
                rgOldRepublicCPL.Visible = True
                rgORJackets.Visible = False
                rgORApprovedAttorney.Enabled = True

                PictureBox1.Image = My.Resources.old_republic_logo_250

                rgCPL.Visible = False
                rgJacket.Visible = False
                rgOldRepublicCPL.Visible = True
                rgORApprovedAttorney.Visible = True
                rgORApprovedAttorney.BringToFront()
                pnlFidelityAttyAgent.Visible = False

                ' Each Items.Add appends, so the list grows again if Load runs more than once.
                ' Index 0 is a placeholder whose value is an empty string.
                uxORPolicyType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("---Select Type---", ""))
                uxORPolicyType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Loan", "Loan"))
                uxORPolicyType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Owners", "Owners"))
                uxORPolicyType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Simultaneous", "Simultaneous"))
                uxORPolicyType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Miscellaneous", "Miscellaneous"))
                uxORPolicyType.SelectedIndex = 0

                ckIncludeBranchOfficeOnThisLetter.Checked = True
                UseCPLAddress_ToggleStateChanged(ckORUseCPLAddress, Nothing)
        End Select

        If _cplJacketsOrdersThread.IsBusy = False Then
            uxOrdersWaitingBar.Visible = True
            uxOrdersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If


        If _cplJacketDocumentsThread.IsBusy = False Then
            uxDocsWaitingBar.Visible = True
            uxDocsWaitingBar.StartWaiting()
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' This runs on a worker thread, yet it reads the radio buttons and writes shared fields. For
    ''' Fidelity, jwtToken, userInfo and the two agent lists are each fetched only while empty, so
    ''' later runs reuse what was cached. For Old Republic, jacket types go into a field, but CPL
    ''' branches are passed back through e.Result.
    ''' </summary>
    Private Sub _cplJacketInitialize_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketInitialize.DoWork
        Try
            Select Case partner
                Case "Fidelity"
                    If String.IsNullOrEmpty(jwtToken) = True Then
                        Dim jwtTokenEncoded As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Fidelity/GetVendorToken", "")
                        jwtToken = JsonConvert.DeserializeObject(Of String)(jwtTokenEncoded)
                    End If

                    If userInfo Is Nothing Then
                        ' Get Token
                        Dim tokenRequest = New With {.jwtToken = jwtToken, .emailAddress = creds.userName}
                        Dim userInfoResponse As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetToken", JsonConvert.SerializeObject(tokenRequest))
                        userInfo = JsonConvert.DeserializeObject(Of FidelityUserInfo)(userInfoResponse)
                    End If
                    ' If the token request was not successful, no agent list is requested, and the
                    ' completion handler reports the error.
                    If userInfo.success = True Then
                        ' Check if CPL settlement agent or Jacket Agent list has been loaded or not
                        If uxCplRadioButton.IsChecked = True AndAlso cplAgents Is Nothing Then
                            Dim request = New With {.TokenType = userInfo.token_type, .TokenStr = userInfo.user_token, .PropertyState = prop.PROPSTATE, .emailAddress = creds.userName}
                            Dim cplAgentsResponse As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/getFidelityCPLAgentList", JsonConvert.SerializeObject(request))
                            cplAgents = JsonConvert.DeserializeObject(Of List(Of FidelityAgentInfo))(cplAgentsResponse)
                        End If
                        If uxJacketsRadioButton.IsChecked = True AndAlso jacketAgents Is Nothing Then
                            Dim jacketRequest = New With {.userToken = userInfo.user_token, .PropertyState = prop.PROPSTATE, .emailAddress = creds.userName}
                            Dim jacketAgentsResponse As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetJacketAgents", JsonConvert.SerializeObject(jacketRequest))
                            jacketAgents = JsonConvert.DeserializeObject(Of GetJacketAgentsResponse)(jacketAgentsResponse)
                        End If
                    End If
                Case "OldRepublicCPLJacket"
                    If uxJacketsRadioButton.IsChecked = True Then
                        ' get the policy string from the Endpoint.
                        Dim jacketTypesJson As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/CPLJacket/OldRepublic/OldRepublicJacketInitalize?emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & clientId & "&state=" & prop.PROPSTATE, String.Empty)
                        ORJacketsPolicies = JsonConvert.DeserializeObject(Of OldRepublicGetJacketTypesResponse)(jacketTypesJson)
                    Else
                        Dim cplQueryString As String = String.Format("Client/CPLJacket/OldRepublic/OldRepublicGetCPLBranches?emailAddress={0}&ClientID={1}&stateAbbr={2}", Uri.EscapeDataString(creds.userName), clientId, HelperFunctions.StateNameToInitials(prop.PROPSTATE))
                        Dim cplBranches As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, cplQueryString, String.Empty)
                        Dim cplBranchesResponse As OldRepublicGetCPLBranchesResponse = JsonConvert.DeserializeObject(Of OldRepublicGetCPLBranchesResponse)(cplBranches)
                        e.Result = cplBranchesResponse
                    End If
            End Select
        Catch ex As Exception
            ' When any call or deserialization throws, the error is shown from the worker thread
            ' and e.Result stays Nothing. For Old Republic CPL, the completion handler then
            ' reports a null response.
            MsgBox("Error : " & ex.Message + ex.StackTrace.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' This runs on the UI thread after DoWork has finished and binds whatever DoWork cached or
    ''' returned.
    ''' </summary>
    Private Sub _cplJacketInitialize_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketInitialize.RunWorkerCompleted
        uxAgentsWaitingBar.StopWaiting()
        uxAgentsWaitingBar.Visible = False

        Select Case partner
            Case "Fidelity"
                ' userInfo is still Nothing when the token call threw before assignment. In that
                ' case, or when the token call reported failure, the CPL and jacket buttons are
                ' disabled.
                If userInfo Is Nothing OrElse userInfo.success = False Then
                    MsgBox("Error Getting User Token :" & If(userInfo Is Nothing, String.Empty, userInfo.ErrorMessage), MsgBoxStyle.Critical, Me.Text)
                    btnGetCPL.Enabled = False
                    btnLenderJacket.Enabled = False
                    btnOwnerJacket.Enabled = False
                    Exit Sub
                End If

                ' check if CPL or Jacket Agent list is successful
                If uxCplRadioButton.IsChecked = True Then ' CPL Agent
                    uxAgent.DisplayMember = "Display"
                    uxAgent.ValueMember = "agentNumber"
                    uxAgent.DataSource = cplAgents
                Else
                    If jacketAgents.success = False Then ' Jacket Agent
                        MsgBox(jacketAgents.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                    uxJacketAgent.DisplayMember = "Display"
                    uxJacketAgent.ValueMember = "customerId"
                    uxJacketAgent.DataSource = jacketAgents.agents
                End If
            Case "OldRepublicCPLJacket"
                If uxCplRadioButton.IsChecked = True Then ' CPL Branches
                    ' e.Result is an Object and is converted to the response type on assignment.
                    Dim cplBranchesResponse As OldRepublicGetCPLBranchesResponse = e.Result
                    If cplBranchesResponse Is Nothing Then
                        MsgBox("Error : Null response from Old Republic")
                        Exit Sub
                    End If
                    If cplBranchesResponse.success Then
                        uxORBranch.DisplayMember = "Name"
                        uxORBranch.ValueMember = "ID"
                        uxORBranch.DataSource = cplBranchesResponse.cplBranchesList
                        ' The list is bound before the empty check. An empty or missing list
                        ' disables the branch dropdown, and otherwise the first branch is
                        ' selected.
                        If cplBranchesResponse.cplBranchesList Is Nothing OrElse cplBranchesResponse.cplBranchesList.Count = 0 Then
                            uxORBranch.Enabled = False
                        Else
                            uxORBranch.SelectedIndex = 0
                        End If
                        rgORApprovedAttorney.DataSource = cplBranchesResponse.closingAttorneysList
                        uxORCPLPolicyType.DisplayMember = "Name"
                        uxORCPLPolicyType.ValueMember = "Value"
                        uxORCPLPolicyType.DataSource = cplBranchesResponse.letterTypes
                    Else
                        MsgBox(cplBranchesResponse.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                Else
                    ' For the jacket path nothing is bound here, and the jacket types remain in
                    ' ORJacketsPolicies.
                    Exit Sub
                End If
        End Select
    End Sub

    Private Sub EnableJacketCPL(cpl As Boolean, enable As Boolean)
    End Sub

    ''' <summary>
    ''' The handler ignores the placeholder row. In VB a Nothing SelectedValue compares equal to
    ''' String.Empty, so an empty selection also exits.
    ''' </summary>
    Private Sub uxAgent_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxAgent.SelectedIndexChanged
        If uxAgent.Text.Contains("Please Select") OrElse uxAgent.SelectedValue = String.Empty Then Exit Sub

        ' The approved attorney and secondary agent depend on the chosen agent, so they are
        ' cleared and repopulated before the new agent's data is used.
        fidelityApprovedAttorney = Nothing
        RepopulateApprovedAtty()

        selectedSettlmentAgent = Nothing
        RepopulateSecAgent()

        Dim firstCustomer As FidelityAgentInfo = uxAgent.SelectedItem.DataBoundItem
        uxNameforDocument.Items.Clear()
        ' A DBA agent offers three names, and index 0, the business name, is selected. For
        ' example, the business name "A Title" with the DBA "B Closing" also yields the combined
        ' entry "A Title B Closing".
        If firstCustomer.isDbaName Then
            uxNameforDocument.Items.Add(New RadListDataItem(firstCustomer.customerBusinessName, firstCustomer.customerBusinessName))
            uxNameforDocument.Items.Add(New RadListDataItem(firstCustomer.dbaName, firstCustomer.dbaName))
            uxNameforDocument.Items.Add(New RadListDataItem(firstCustomer.customerBusinessName + " " + firstCustomer.dbaName, firstCustomer.customerBusinessName + " " + firstCustomer.dbaName))
        Else
            uxNameforDocument.Items.Add(New RadListDataItem(firstCustomer.customerBusinessName, firstCustomer.customerBusinessName))
        End If
        uxNameforDocument.SelectedIndex = 0

        ' GetCPLTypes is called only after the name list has been rebuilt for the new agent.
        GetCPLTypes(True)
    End Sub

    ''' <summary>
    ''' The dialog is disposed by the Using block, so its values are read inside the block, right
    ''' after ShowDialog returns.
    ''' </summary>
    Public Sub CreateDynamicForm(formFields As CPLFormFieldsResponse, recipientTypes As String)
        Using frm As New JALROVIOSecondParty
            With frm
                .FidelityFormFields = openFields

                .ddlFidelityFormFieldsLendClause.DisplayMember = "Name"
                .ddlFidelityFormFieldsLendClause.ValueMember = "Value"

                ' A "None" entry is inserted at index 0 so it becomes the default selection. The
                ' insert changes formFields.lenderClauses itself.
                If formFields.lenderClauses IsNot Nothing Then
                    Dim newEntry As New NameValue
                    newEntry.Name = "None"
                    newEntry.Value = "None"
                    formFields.lenderClauses.Insert(0, newEntry)
                End If

                .ddlFidelityFormFieldsLendClause.DataSource = formFields.lenderClauses
                .ddlFidelityFormFieldsLendClause.SelectedIndex = 0

                .form = formName.FidelityFormFields

                .ShowDialog()

                ' Values are added only when the dialog was not cancelled and returned values.
                ' inputFields is appended to rather than cleared, so it accumulates across calls.
                If Not .FidelityCancelClicked AndAlso .FidelityFormFieldValues IsNot Nothing Then
                    If .FidelityFormFieldValues IsNot Nothing Then
                        inputFields.AddRange(.FidelityFormFieldValues)
                    End If

                    ' "None" falls back to LENDATTMNT from the CcMasterDAL record that was read
                    ' during Load.
                    If .ddlFidelityFormFieldsLendClause.Text = "None" Then
                        inputFields.Add(New NameValue("[Lender Clause]", ccm.LENDATTMNT))
                    Else
                        inputFields.Add(New NameValue("[Lender Clause]", .ddlFidelityFormFieldsLendClause.Text))
                    End If

                    ' GetCPL runs only after inputFields holds the dialog values and the lender
                    ' clause.
                    GetCPL()
                End If
            End With
        End Using
    End Sub

    ''' <summary>
    ''' The bound CPL type item supplies the recipient type, and the display text supplies the CPL
    ''' type name.
    ''' </summary>
    Private Sub GetFormFields()
        Dim agent As NVPair = uxCPLTypes.SelectedItem.DataBoundItem
        Dim cplTypeString As String = uxCPLTypes.Text
        ' The CPL type name is the text before "(Available". For example, "Standard (Available:
        ' 3)" gives index 9, so the name is "Standard " with its trailing space. The marker must
        ' be present, because IndexOf returns -1 otherwise and Substring(0, -1) throws.
        Dim objPOS As Integer = cplTypeString.IndexOf("(Available")

        ' DBAsIndicator is always sent as an empty string, and the cached jwtToken from
        ' initialization is reused.
        Dim getFormFieldsRequest = New With {.cplType = cplTypeString.Substring(0, objPOS), .RecipientTypes = agent.Type, .propState = prop.PROPSTATE, .emailAddress = creds.userName, .DBAsIndicator = String.Empty, .jwtToken = jwtToken}

        Dim formFieldsResponse As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetCPLFormFields", JsonConvert.SerializeObject(getFormFieldsRequest))
        Dim formFields As CPLFormFieldsResponse = JsonConvert.DeserializeObject(Of CPLFormFieldsResponse)(formFieldsResponse)
        If formFields.success = False Then
            MsgBox(formFields.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' The comparison ignores case through ToLower. A single Type value adds at most one
        ' recipient, and any other type leaves the list empty.
        Dim recipientTypes As New List(Of RecipientType)
        If agent.Type.ToLower.Equals("buyer") Then
            recipientTypes.Add(RecipientType.Buyer)
        End If
        If agent.Type.ToLower.Equals("seller") Then
            recipientTypes.Add(RecipientType.Seller)
        End If
        If agent.Type.ToLower.Equals("lender") Then
            recipientTypes.Add(RecipientType.Lender)
        End If

        ' Prefill from Form Fields from before...
        If formFields.success Then
            GetFormFieldValues(formFields.formFields, recipientTypes)
            CreateDynamicForm(formFields, agent.Type)
        Else
            MsgBox(formFields.ErrorMessage)
            Exit Sub
        End If
    End Sub

End Class
