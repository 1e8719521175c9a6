' Runs one dialog in six modes chosen by the form field, each showing one of five panels:
' second-party office search, approved-attorney search, closing-attorney contact entry or edit, a
' filterable agent list loaded from a web API, and a grid of form fields to fill in. The caller
' sets the public fields before the form loads and reads results back from selectedParty, party,
' FidelityAttorneySelected, FidelityFormFieldValues and FidelityCancelClicked after it closes.
' Searches post JSON through APIFunctions.CallBrariZaAPI and bind the deserialized rows to Telerik
' grids. In those grids a checkbox in column 0 is kept to one checked row by the ValueChanged
' handlers. Contact entry builds a MISMO 3.2 PARTY from the text boxes and puts the previous party
' back when validation fails.
Imports AgentNetInterfaceHelper.v2
Imports Newtonsoft.Json
Imports services.rennomex.com.entity.agentnet.v2._0
Imports Telerik.WinControls.UI
Imports welteTix.Models.Credentials

Public Class JALROVIOSecondParty
    ''' <summary>
    ''' Its Credential.CollabUserName and CollabPassword go into every search and state request
    ''' body. The handlers read them directly, so this must be assigned before the role list or a
    ''' search button is used.
    ''' </summary>
    Public credsCollab As StoredCredentialResponse = Nothing
    Public OfficeID As String
    ''' <summary>
    ''' Sent with every search and state lookup. In AddContact mode the value "SC" disables the
    ''' address and contact-point groups and the legal-entity option.
    ''' </summary>
    Public propState As String
    ''' <summary>
    ''' Chooses the panel Load shows. It also decides which grid btnClose_Click and the Closing
    ''' handler read a selection from.
    ''' </summary>
    Public form As formName

    Public emailAddress As String
    ''' <summary>
    ''' "MyClosingAttorney" makes btnAddContact_Click give the new party the CPLMyClosingAttorney
    ''' role description; any other value gives CPLClosingAttorney. "ClosingAttorney" also locks the
    ''' legal-entity option when an existing party is loaded.
    ''' </summary>
    Public m_ClosingAttorney As String
    ''' <summary>
    ''' Output for the SecondParty and AttorneyName modes. It keeps its previous value if no row is
    ''' checked when btnClose is clicked.
    ''' </summary>
    Public selectedParty As secondPartyList
    ''' <summary>
    ''' Input and output for AddContact mode. A non-Nothing value prefills the fields and turns the
    ''' button into Update. After the dialog it holds the rebuilt party, or Nothing if the user
    ''' cancelled.
    ''' </summary>
    Public party As www.mismo.org.residential._2009.schemas.v32.PARTY
    ''' <summary>
    ''' Raw JSON body posted unchanged to the agent-list endpoints when the form loads in either
    ''' agent mode.
    ''' </summary>
    Public FidelityRequeststr As String
    ''' <summary>
    ''' Set by the Closing handler from the checked agent row, however the form is closed.
    ''' </summary>
    Public FidelityAttorneySelected As FidelityAgentInfo
    ''' <summary>
    ''' Bound directly to rgFidelityFormFields. The submit handler reads DefaultValue back from
    ''' these same items.
    ''' </summary>
    Public FidelityFormFields As List(Of FormField)
    ''' <summary>
    ''' Nothing after cancel. After submit it holds MergeFieldName/DefaultValue pairs in grid row
    ''' order.
    ''' </summary>
    Public FidelityFormFieldValues As List(Of NameValue)
    ''' <summary>
    ''' Lets the caller tell an explicit cancel from a submit, because FidelityFormFieldValues alone
    ''' can be Nothing in both the untouched and cancelled cases.
    ''' </summary>
    Public FidelityCancelClicked As Boolean = False
    Private Sub JALROVIOSecondParty_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If form = formName.SecondParty Then
            Me.Text = "Second Party"
            pnlAttorney.Visible = False
            pnlSecondParty.Visible = True
            pnlClosingAttorney.Visible = False
            pnlFidelityAttorney.Visible = False
            pnlFidelityFormFields.Visible = False
            ' Index 0 is a placeholder. uxRole_SelectedIndexChanged skips the state lookup while
            ' it is selected, so no states are fetched until a real role is picked.
            uxRole.Items.Add("-- Please Select --")
            uxRole.Items.Add("Escrow")
            uxRole.Items.Add("Title")
            uxRole.Items(0).Selected = True
            ' The office-state list is only filled by uxRole_SelectedIndexChanged, so it may be
            ' empty here. The count check avoids setting an index on an empty list.
            If uxOffState.Items.Count > 0 Then uxOffState.SelectedIndex = 0
        ElseIf form = formName.AttorneyName Then
            Me.Text = "Attorney Search"
            pnlAttorney.Visible = True
            pnlSecondParty.Visible = False
            pnlClosingAttorney.Visible = False
            pnlFidelityAttorney.Visible = False
            pnlFidelityFormFields.Visible = False
            Dim lStates As List(Of StateItem) = StateRoutinesClass.LoadStates(True)
            ' Display and value both use abbreviation, so the combo's Text is the abbreviation
            ' that btnAttySearch_Click sends as OffState.
            uxAttyState.DisplayMember = "abbreviation"
            uxAttyState.ValueMember = "abbreviation"
            uxAttyState.DataSource = lStates
        ElseIf form = formName.AddContact Then
            pnlAttorney.Visible = False
            pnlSecondParty.Visible = False
            pnlClosingAttorney.Visible = True
            pnlFidelityAttorney.Visible = False
            pnlFidelityFormFields.Visible = False
            Me.Size = New System.Drawing.Size(576, 394)
            rdState.DisplayMember = "abbreviation"
            rdState.ValueMember = "abbreviation"
            rdState.DataSource = StateRoutinesClass.LoadStates(True)
            rdState.SelectedIndex = 0
            rbIndividual.IsChecked = True

            ' For "SC" only the name fields stay usable. Address and contact-point entry are
            ' switched off, and so is the choice of a legal entity.
            If propState = "SC" Then
                rgAddressInfo.Enabled = False
                rgContactPoint.Enabled = False
                rbLegalEntity.Enabled = False
            End If
            If Not party Is Nothing Then
                btnAddContact.Text = "Update"
                ' A legal entity is checked before an individual, so a party carrying both is
                ' shown as a legal entity.
                If Not party.LEGAL_ENTITY Is Nothing Then
                    rbLegalEntity.IsChecked = True
                    ' The name boxes are cleared before txtPartyName is set. Each clear fires
                    ' txtFirstName_TextChanged, which would otherwise overwrite the party name.
                    txtFirstName.Text = String.Empty
                    txtLastName.Text = String.Empty
                    txtMiddleName.Text = String.Empty
                    txtPartyName.Text = party.LEGAL_ENTITY.LEGAL_ENTITY_DETAIL.FullName
                ElseIf Not party.INDIVIDUAL Is Nothing Then
                    rbIndividual.IsChecked = True
                    ' FullName is written last for the same reason. Setting the three name boxes
                    ' rebuilds txtPartyName, and the stored full name then replaces it.
                    txtFirstName.Text = party.INDIVIDUAL.NAME.FirstName
                    txtMiddleName.Text = party.INDIVIDUAL.NAME.MiddleName
                    txtLastName.Text = party.INDIVIDUAL.NAME.LastName
                    txtPartyName.Text = party.INDIVIDUAL.NAME.FullName
                End If
                ' Reads ROLES.ROLE(0) with no check, so an incoming party must carry at least one
                ' role. Closing-attorney roles keep the individual fields editable and make the
                ' party name read-only, since it is derived from them. Any other role locks the
                ' individual fields.
                If party.ROLES.ROLE(0).ROLE_DETAIL.PartyRoleType = "Other" AndAlso
                    (party.ROLES.ROLE(0).ROLE_DETAIL.PartyRoleTypeOtherDescription = "CPLMyClosingAttorney" OrElse
                    party.ROLES.ROLE(0).ROLE_DETAIL.PartyRoleTypeOtherDescription = "CPLClosingAttorney") Then
                    rbLegalEntity.Enabled = False
                    txtPartyName.ReadOnly = True
                    rbIndividual.Enabled = True
                    txtLastName.Enabled = True
                    txtFirstName.Enabled = True
                    txtMiddleName.Enabled = True
                    txtPartyName.Enabled = True
                Else
                    rbIndividual.Enabled = False
                    txtLastName.Enabled = False
                    txtFirstName.Enabled = False
                    txtMiddleName.Enabled = False
                    txtPartyName.Enabled = False
                End If

                ' Only the first address is shown. Later addresses are not displayed, and
                ' btnAddContact_Click rebuilds the party with at most one address.
                If Not party.ADDRESSES Is Nothing AndAlso Not party.ADDRESSES.ADDRESS Is Nothing AndAlso party.ADDRESSES.ADDRESS.Length > 0 Then
                    txtAdd1.Text = party.ADDRESSES.ADDRESS(0).AddressLineText
                    txtAdd2.Text = party.ADDRESSES.ADDRESS(0).AddressAdditionalLineText
                    txtCity.Text = party.ADDRESSES.ADDRESS(0).CityName
                    txtZip.Text = party.ADDRESSES.ADDRESS(0).PostalCode
                    rdState.Text = party.ADDRESSES.ADDRESS(0).StateCode
                End If

                ' Contact points come from the individual or from the legal entity's first
                ' contact. Individual is checked first, matching the radio choice above.
                Dim lContactPoints As New List(Of www.mismo.org.residential._2009.schemas.v32.CONTACT_POINT)
                If Not party.INDIVIDUAL Is Nothing Then
                    If Not party.INDIVIDUAL.CONTACT_POINTS Is Nothing AndAlso Not party.INDIVIDUAL.CONTACT_POINTS.CONTACT_POINT Is Nothing Then
                        lContactPoints.AddRange(party.INDIVIDUAL.CONTACT_POINTS.CONTACT_POINT)
                    End If
                ElseIf Not party.LEGAL_ENTITY Is Nothing Then
                    If Not party.LEGAL_ENTITY.CONTACTS Is Nothing AndAlso
                         Not party.LEGAL_ENTITY.CONTACTS.CONTACT Is Nothing AndAlso
                         party.LEGAL_ENTITY.CONTACTS.CONTACT.Length > 0 Then
                        If Not party.LEGAL_ENTITY.CONTACTS.CONTACT(0).CONTACT_POINTS Is Nothing AndAlso
                          Not party.LEGAL_ENTITY.CONTACTS.CONTACT(0).CONTACT_POINTS.CONTACT_POINT Is Nothing Then
                            lContactPoints.AddRange(party.LEGAL_ENTITY.CONTACTS.CONTACT(0).CONTACT_POINTS.CONTACT_POINT)
                        End If
                    End If
                End If

                'Fax Phone Email
                For Each contact As www.mismo.org.residential._2009.schemas.v32.CONTACT_POINT In lContactPoints
                    ' Each contact point fills at most one box, checked in email, fax, phone
                    ' order. A later point of the same kind overwrites an earlier one. The Length
                    ' checks need the helper's values to be non-Nothing strings.
                    Dim oContact As New ContactPointhelper(contact)
                    If oContact.ContactPointEmailValue.Length > 0 Then
                        txtEmail.Text = oContact.ContactPointEmailValue
                    ElseIf oContact.ContactPointFaxValue.Length > 0 Then
                        txtFax.Text = oContact.ContactPointFaxValue
                    ElseIf oContact.ContactPointTelephoneValue.Length > 0 Then
                        txtPhone.Text = oContact.ContactPointTelephoneValue
                    End If
                Next


                ' A party opened as a closing attorney is kept an individual by locking the
                ' legal-entity option.
                If m_ClosingAttorney = "ClosingAttorney" Then
                    rbLegalEntity.Enabled = False
                    Return
                End If

            End If
        ElseIf form = formName.FidelityApprovedAttorney Then
            pnlAttorney.Visible = False
            pnlSecondParty.Visible = False
            pnlClosingAttorney.Visible = False
            pnlFidelityAttorney.Visible = True
            pnlFidelityFormFields.Visible = False
            Me.Text = "Approved Attorney"
            uxFidelityState.DisplayMember = "abbreviation"
            uxFidelityState.ValueMember = "abbreviation"
            uxFidelityState.DataSource = StateRoutinesClass.LoadStates(True)
            uxFidelityState.SelectedIndex = 0
            ' FidelityRequeststr is posted as-is and the JSON reply is bound whole to the grid.
            ' The search button then only filters these rows on the client; it does not call the
            ' API again.
            Dim lReq As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/getFidelityCPLApprovedAttorneyList", FidelityRequeststr)
            uxFidelityApprovedAttorney.DataSource = JsonConvert.DeserializeObject(Of List(Of FidelityAgentInfo))(lReq)
        ElseIf form = formName.FidelitysettlementAgent Then
            pnlAttorney.Visible = False
            pnlSecondParty.Visible = False
            pnlClosingAttorney.Visible = False
            pnlFidelityAttorney.Visible = True
            pnlFidelityFormFields.Visible = False
            Me.Text = "Settlement Agents"
            uxFidelityState.DisplayMember = "abbreviation"
            uxFidelityState.ValueMember = "abbreviation"
            uxFidelityState.DataSource = StateRoutinesClass.LoadStates(True)
            uxFidelityState.SelectedIndex = 0
            ' Same grid and panel as the approved-attorney mode; only the endpoint and title
            ' differ.
            Dim lReq As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/getFidelityCPLSettlementAgentList", FidelityRequeststr)
            uxFidelityApprovedAttorney.DataSource = JsonConvert.DeserializeObject(Of List(Of FidelityAgentInfo))(lReq)

        ElseIf form = formName.FidelityFormFields Then
            ' Setting CancelButton makes Esc run btnFidelityFormFieldsCancel_Click, so
            ' FidelityCancelClicked is set as for a click. btnClose is hidden so this panel ends
            ' through its own Submit and Cancel buttons.
            Me.CancelButton = btnFidelityFormFieldsCancel
            pnlAttorney.Visible = False
            pnlSecondParty.Visible = False
            pnlClosingAttorney.Visible = False
            pnlFidelityAttorney.Visible = False
            pnlFidelityFormFields.Visible = True
            Me.Text = "Fidelity CPL"
            rgFidelityFormFields.DataSource = FidelityFormFields
            btnClose.Visible = False
        End If

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Dim strState As String
        Dim strLicState As String

        ' Any entry containing "--" is the placeholder, so "--Please Select--" is sent as an empty
        ' string, meaning no state filter.
        If uxOffState.Text.Contains("--") Then strState = String.Empty Else strState = uxOffState.Text
        If uxLicensestate.Text.Contains("--") Then strLicState = String.Empty Else strLicState = uxLicensestate.Text

        ' Json.NET serializes the anonymous type's property names as the JSON keys, so renaming a
        ' property changes the request the endpoint receives.
        Dim lReq = New With {.partyType = "SecondParty", .role = uxRole.Text, .OfficeID = OfficeID, .propState = propState, .OffName = uxOffName.Text, .OffCity = uxOffCity.Text, .OffCounty = uxOffCounty.Text, .OffZip = uxOffzip.Text, .licenseState = strLicState, .OffState = strState, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = emailAddress}
        Dim lResp As JALROVIOSecondPartyResponse = JsonConvert.DeserializeObject(Of JALROVIOSecondPartyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOSecondParty", JsonConvert.SerializeObject(lReq)))

        Dim lsecondPartyList As New List(Of secondPartyList)
        ' Each AGENTNET_PARTY is copied into a secondPartyList row for the grid. Name-value pairs
        ' named LicenseState and SecondPartyRoleId are also copied; all other pairs are ignored.
        If lResp.success Then
            If Not lResp.parties Is Nothing AndAlso lResp.parties.Count > 0 Then
                For Each lparty As AGENTNET_PARTY In lResp.parties
                    Dim lSecondParty As New secondPartyList
                    lSecondParty.PartyName = lparty.PartyName
                    lSecondParty.AddressLineText = lparty.AddressLineText
                    lSecondParty.CountyName = lparty.CountyName
                    lSecondParty.CityName = lparty.CityName
                    lSecondParty.StateCode = lparty.StateCode
                    lSecondParty.PartyId = lparty.PartyId
                    lSecondParty.PostalCode = lparty.PostalCode
                    ' AGENTNET_NAME_VALUES is read without a check, so every returned party must
                    ' carry it. A repeated name leaves its last value.
                    For Each lNV As AGENTNET_NAME_VALUE In lparty.AGENTNET_NAME_VALUES.AGENTNET_NAME_VALUE
                        If lNV.Name = "LicenseState" Then
                            lSecondParty.LicenseState = lNV.Value
                        ElseIf lNV.Name = "SecondPartyRoleId" Then
                            lSecondParty.SecondPartyRoleId = lNV.Value
                        End If
                    Next
                    lsecondPartyList.Add(lSecondParty)
                Next
                ' The grid is rebound only when rows came back. On an empty result or an error the
                ' earlier rows stay on screen.
                uxSecondPartyOffice.DataSource = lsecondPartyList
            Else
                MsgBox("No  matching office found", vbCritical, "Party Search")
            End If
        Else
            MsgBox(lResp.ErrorMessage)
        End If
    End Sub

    ''' <summary>
    ''' Takes the checked row from the grid that belongs to the current mode. If several rows were
    ''' checked the last one wins; if none, selectedParty keeps its prior value. Other modes just
    ''' close.
    ''' </summary>
    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        If form = formName.SecondParty Then
            For Each lRow As GridViewDataRowInfo In uxSecondPartyOffice.Rows
                If lRow.Cells(0).Value = True Then
                    selectedParty = lRow.DataBoundItem
                End If
            Next
        ElseIf form = formName.AttorneyName Then
            For Each lRow As GridViewDataRowInfo In uxAttorneys.Rows
                If lRow.Cells(0).Value = True Then
                    selectedParty = lRow.DataBoundItem
                End If
            Next
        End If

        Me.Close()
    End Sub

    Private Sub uxSecondPartyOffice_ValueChanged(sender As Object, e As EventArgs) Handles uxSecondPartyOffice.ValueChanged
        ' The grid raises ValueChanged with the active editor as sender. Only a checkbox editor
        ' turning on matters; unchecking leaves the other rows alone.
        Dim checkEditor As RadCheckBoxEditor = TryCast(sender, RadCheckBoxEditor)
        uxSecondPartyOffice.BeginUpdate()
        If checkEditor IsNot Nothing AndAlso CBool(checkEditor.Value) Then
            ' Unchecks every row except the current one, so the checkbox column acts like a radio
            ' group. BeginUpdate and EndUpdate batch the repaint.
            For Each curRow As GridViewDataRowInfo In uxSecondPartyOffice.Rows
                If curRow IsNot uxSecondPartyOffice.CurrentRow Then
                    curRow.Cells(0).Value = False
                End If
            Next
        End If
        uxSecondPartyOffice.EndUpdate()
    End Sub

    ''' <summary>
    ''' Runs on every close, including the window's close box, so FidelityAttorneySelected reflects
    ''' whichever row is checked at that moment.
    ''' </summary>
    Private Sub JALROVIOSecondParty_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Select Case form
            Case formName.FidelityApprovedAttorney, formName.FidelitysettlementAgent
                For Each lRow As GridViewDataRowInfo In uxFidelityApprovedAttorney.Rows
                    If lRow.Cells(0).Value = True Then
                        FidelityAttorneySelected = lRow.DataBoundItem
                    End If
                Next
        End Select
    End Sub

    ''' <summary>
    ''' Same single-check behaviour as uxSecondPartyOffice_ValueChanged, applied to the agent grid.
    ''' </summary>
    Private Sub uxFidelityApprovedAttorney_ValueChanged(sender As Object, e As EventArgs) Handles uxFidelityApprovedAttorney.ValueChanged
        Dim checkEditor As RadCheckBoxEditor = TryCast(sender, RadCheckBoxEditor)
        uxFidelityApprovedAttorney.BeginUpdate()
        If checkEditor IsNot Nothing AndAlso CBool(checkEditor.Value) Then
            For Each curRow As GridViewDataRowInfo In uxFidelityApprovedAttorney.Rows
                If curRow IsNot uxFidelityApprovedAttorney.CurrentRow Then
                    curRow.Cells(0).Value = False
                End If
            Next
        End If
        uxFidelityApprovedAttorney.EndUpdate()
    End Sub

    Private Sub btnAttySearch_Click(sender As Object, e As EventArgs) Handles btnAttySearch.Click
        Dim strState As String

        ' Uses the same "--" placeholder rule as btnSearch_Click.
        If uxAttyState.Text.Contains("--") Then strState = String.Empty Else strState = uxAttyState.Text
        ' Posts to the same endpoint as the office search, but with partyType "ApprovedAttorney"
        ' and the attorney name, city and state in the office fields.
        Dim lReq = New With {.partyType = "ApprovedAttorney", .role = uxRole.Text, .OfficeID = OfficeID, .propState = propState, .OffName = uxAttyName.Text, .OffCity = uxAttyCity.Text, .OffState = strState, .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .emailAddress = emailAddress}
        Dim lsecondPartyList As New List(Of secondPartyList)
        Dim lResp As JALROVIOSecondPartyResponse = JsonConvert.DeserializeObject(Of JALROVIOSecondPartyResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOSecondParty", JsonConvert.SerializeObject(lReq)))
        If lResp.success Then
            If Not lResp.parties Is Nothing AndAlso lResp.parties.Count > 0 Then
                ' Unlike the office search, no name-value pairs are read, so LicenseState and
                ' SecondPartyRoleId stay unset on these rows.
                For Each lparty As AGENTNET_PARTY In lResp.parties
                    Dim lSecondParty As New secondPartyList
                    lSecondParty.PartyName = lparty.PartyName
                    lSecondParty.AddressLineText = lparty.AddressLineText
                    lSecondParty.CountyName = lparty.CountyName
                    lSecondParty.CityName = lparty.CityName
                    lSecondParty.StateCode = lparty.StateCode
                    lSecondParty.PartyId = lparty.PartyId
                    lSecondParty.PostalCode = lparty.PostalCode
                    lsecondPartyList.Add(lSecondParty)
                Next
                uxAttorneys.DataSource = lsecondPartyList
            Else
                MsgBox("No  matching Approved attorneys found", vbCritical, "Party Search")
            End If
        Else
            MsgBox(lResp.ErrorMessage)
        End If

    End Sub

    ''' <summary>
    ''' Same single-check behaviour as uxSecondPartyOffice_ValueChanged, applied to the attorney
    ''' grid.
    ''' </summary>
    Private Sub uxAttorneys_ValueChanged(sender As Object, e As EventArgs) Handles uxAttorneys.ValueChanged
        Dim checkEditor As RadCheckBoxEditor = TryCast(sender, RadCheckBoxEditor)
        uxAttorneys.BeginUpdate()
        If checkEditor IsNot Nothing AndAlso CBool(checkEditor.Value) Then
            For Each curRow As GridViewDataRowInfo In uxAttorneys.Rows
                If curRow IsNot uxAttorneys.CurrentRow Then
                    curRow.Cells(0).Value = False
                End If
            Next
        End If
        uxAttorneys.EndUpdate()
    End Sub

    Private Sub btnAddContact_Click(sender As Object, e As EventArgs) Handles btnAddContact.Click
        ' Kept so every validation failure below can put party back. The field then still holds
        ' the caller's party while the form stays open.
        Dim lOriginalParty As www.mismo.org.residential._2009.schemas.v32.PARTY = party
        ' Is MyClosingAttorney has to create
        If m_ClosingAttorney = "MyClosingAttorney" Then
            party = (New AgentNetInterfaceHelper.v2.DEALRequest).CreateParty(txtFirstName.Text, txtMiddleName.Text, txtLastName.Text, "", True, "CPLMyClosingAttorney", Nothing, Nothing)
        Else
            party = (New AgentNetInterfaceHelper.v2.DEALRequest).CreateParty(txtFirstName.Text, txtMiddleName.Text, txtLastName.Text, "", True, "CPLClosingAttorney", Nothing, Nothing)
        End If
        ' The party returned by CreateParty gets its role identifier set through MISMOHelper
        ' before any other fields are filled.
        AgentNetInterfaceHelper.v2.MISMOHelper.SetPartyRoleIdentifier(party, "-1")

        ' Address
        If Not rdState.Text = String.Empty Then
            Dim lAdd As New www.mismo.org.residential._2009.schemas.v32.ADDRESS
            Dim lAdds As New List(Of www.mismo.org.residential._2009.schemas.v32.ADDRESS)
            lAdd.AddressLineText = txtAdd1.Text
            lAdd.AddressAdditionalLineText = txtAdd2.Text
            lAdd.CityName = txtCity.Text
            lAdd.PostalCode = txtZip.Text
            lAdd.StateCode = rdState.Text
            lAdds.Add(lAdd)
            party.ADDRESSES = New www.mismo.org.residential._2009.schemas.v32.ADDRESSES
            party.ADDRESSES.ADDRESS = lAdds.ToArray
        ElseIf String.IsNullOrEmpty(txtAdd1.Text) AndAlso String.IsNullOrEmpty(txtZip.Text) AndAlso String.IsNullOrEmpty(txtCity.Text) AndAlso rdState.Text = String.Empty Then
        Else
            MsgBox("Please select state")
            party = lOriginalParty
            Return
        End If

        ' Contact Point: Phone/Fax/Email
        Dim lContactPoints As New List(Of www.mismo.org.residential._2009.schemas.v32.CONTACT_POINT)
        If Not String.IsNullOrEmpty(txtPhone.Text) Then
            lContactPoints.Add(AgentNetInterfaceHelper.v2.DEALRequest.CreateContactPoint(txtPhone.Text, "P"))
        End If
        If Not String.IsNullOrEmpty(txtFax.Text) Then
            lContactPoints.Add(AgentNetInterfaceHelper.v2.DEALRequest.CreateContactPoint(txtFax.Text, "F"))
        End If
        If Not String.IsNullOrEmpty(txtEmail.Text) Then
            lContactPoints.Add(AgentNetInterfaceHelper.v2.DEALRequest.CreateContactPoint(txtEmail.Text, "E"))
        End If

        If rbIndividual.IsChecked Then
            ' An individual needs both first and last name; the middle name is optional. FullName
            ' comes from txtPartyName, which the TextChanged handler keeps in step with the three
            ' name boxes.
            If String.IsNullOrEmpty(txtFirstName.Text) OrElse String.IsNullOrEmpty(txtLastName.Text) Then
                MsgBox("Please enter First Name and Last Name")
                party = lOriginalParty
                Return
            End If
            party.INDIVIDUAL = New www.mismo.org.residential._2009.schemas.v32.INDIVIDUAL()
            party.INDIVIDUAL.NAME = New www.mismo.org.residential._2009.schemas.v32.NAME()
            party.INDIVIDUAL.NAME.FirstName = txtFirstName.Text
            party.INDIVIDUAL.NAME.LastName = txtLastName.Text
            party.INDIVIDUAL.NAME.MiddleName = txtMiddleName.Text
            party.INDIVIDUAL.NAME.FullName = txtPartyName.Text
            If lContactPoints.Count > 0 Then
                party.INDIVIDUAL.CONTACT_POINTS = New www.mismo.org.residential._2009.schemas.v32.CONTACT_POINTS()
                party.INDIVIDUAL.CONTACT_POINTS.CONTACT_POINT = lContactPoints.ToArray
            End If
        Else
            ' A legal entity needs only the party name.
            If String.IsNullOrEmpty(txtPartyName.Text) Then
                MsgBox("Please enter Party Name")
                party = lOriginalParty
                Return
            End If
            party.LEGAL_ENTITY = New www.mismo.org.residential._2009.schemas.v32.LEGAL_ENTITY()
            party.LEGAL_ENTITY.LEGAL_ENTITY_DETAIL = New www.mismo.org.residential._2009.schemas.v32.LEGAL_ENTITY_DETAIL()
            party.LEGAL_ENTITY.LEGAL_ENTITY_DETAIL.FullName = txtPartyName.Text
            ' For a legal entity the points are wrapped in a single CONTACT. Load reads them back
            ' from that first contact.
            If lContactPoints.Count > 0 Then
                Dim lContact As New www.mismo.org.residential._2009.schemas.v32.CONTACT()
                lContact.CONTACT_POINTS = New www.mismo.org.residential._2009.schemas.v32.CONTACT_POINTS()
                lContact.CONTACT_POINTS.CONTACT_POINT = lContactPoints.ToArray
                party.LEGAL_ENTITY.CONTACTS = New www.mismo.org.residential._2009.schemas.v32.CONTACTS()
                party.LEGAL_ENTITY.CONTACTS.CONTACT = {lContact}
            End If
        End If
        ' The form closes only after the whole party is built. Each validation failure returns
        ' earlier and leaves the dialog open for correction.
        Me.Close()
    End Sub

    Private Sub btnCancelAddContact_Click(sender As Object, e As EventArgs) Handles btnCancelAddContact.Click
        ' Nothing tells the caller the entry was abandoned. In Update mode the caller's party is
        ' dropped too.
        party = Nothing
        Me.Close()
    End Sub

    Private Sub txtFirstName_TextChanged(sender As Object, e As EventArgs) Handles txtFirstName.TextChanged, txtMiddleName.TextChanged, txtLastName.TextChanged
        ' Joins the three boxes with single spaces whether or not they are empty. Example: "Ann",
        ' "", "Lee" gives "Ann  Lee" with two spaces.
        txtPartyName.Text = txtFirstName.Text & " " & txtMiddleName.Text & " " & txtLastName.Text
    End Sub
    Private Sub uxRole_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxRole.SelectedIndexChanged
        ' Both state lists are emptied first, so choosing the placeholder leaves them empty
        ' instead of showing states for the previous role.
        uxLicensestate.Items.Clear()
        uxOffState.Items.Clear()
        If uxRole.Text.Contains("Please Select") Then Return
        ' Fetches the states valid for this role and property state.
        Dim lReq = New With {.username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword, .propState = propState, .SecondPartyRole = uxRole.Text}
        Dim lResp As JALROVIOSecondPartyStateResponse = JsonConvert.DeserializeObject(Of JALROVIOSecondPartyStateResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/CPLJacket/JALROVIOSecondPartyState", JsonConvert.SerializeObject(lReq)))
        If lResp.success Then
            ' Each returned state adds its TypeId to the office-state list and its TypeCode to the
            ' license-state list, each only if that list doesn't already contain it.
            For Each lState As AGENTNET_TYPE_DATA In lResp.states
                If Not uxOffState.Items.Contains(lState.TypeId) Then
                    uxOffState.Items.Add(lState.TypeId)
                End If
                If Not uxLicensestate.Items.Contains(lState.TypeCode) Then
                    uxLicensestate.Items.Add(lState.TypeCode)
                End If
            Next
            ' The placeholders go in after the loop at index 0. Sorting is then turned off so the
            ' lists keep insertion order with the placeholder first.
            uxOffState.Items.Insert(0, New RadListDataItem("--Please Select--"))
            uxLicensestate.Items.Insert(0, New RadListDataItem("--Please Select--"))
            uxLicensestate.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
            uxOffState.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        Else
            MsgBox("Error getting States - " & lResp.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If

    End Sub

    Private Sub btnFidelityAttySearch_Click(sender As Object, e As EventArgs) Handles btnFidelityAttySearch.Click
        ' Filters only the rows already bound at load time. Each filled box adds one Contains
        ' descriptor on a FidelityAgentInfo property, so these field-name strings must match that
        ' class's property names. Clearing first drops filters left by an earlier search.
        uxFidelityApprovedAttorney.FilterDescriptors.Clear()
        If Not String.IsNullOrEmpty(txtFidelityName.Text) Then uxFidelityApprovedAttorney.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("customerBusinessName", Telerik.WinControls.Data.FilterOperator.Contains, txtFidelityName.Text))
        If Not String.IsNullOrEmpty(txtFidelityDBA.Text) Then uxFidelityApprovedAttorney.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("dbaName", Telerik.WinControls.Data.FilterOperator.Contains, txtFidelityDBA.Text))
        If Not String.IsNullOrEmpty(txtFidelityCity.Text) Then uxFidelityApprovedAttorney.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("locationCity", Telerik.WinControls.Data.FilterOperator.Contains, txtFidelityCity.Text))
        If Not String.IsNullOrEmpty(txtFidelityUWCode.Text) Then uxFidelityApprovedAttorney.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("underwriterCode", Telerik.WinControls.Data.FilterOperator.Contains, txtFidelityUWCode.Text))
        ' Trimming means a blank state selection adds no state filter.
        If Not String.IsNullOrEmpty(uxFidelityState.Text.Trim) Then uxFidelityApprovedAttorney.FilterDescriptors.Add(New Telerik.WinControls.Data.FilterDescriptor("locationStateCode", Telerik.WinControls.Data.FilterOperator.Contains, uxFidelityState.Text.Trim))
    End Sub

    Private Sub rgFidelityFormFields_EditorRequired(sender As Object, e As Telerik.WinControls.UI.EditorRequiredEventArgs) Handles rgFidelityFormFields.EditorRequired
        ' The editor is chosen from the FieldType of the item bound to the current row. Types not
        ' listed fall back to a text box.
        Dim Item As FormField = rgFidelityFormFields.CurrentRow.DataBoundItem
        Select Case Item.FieldType
            Case FieldDataType.Text
                e.EditorType = GetType(Telerik.WinControls.UI.RadTextBoxEditor)
            Case FieldDataType.Date
                e.EditorType = GetType(Telerik.WinControls.UI.RadDateTimeEditor)
            Case FieldDataType.Currency
                e.EditorType = GetType(Telerik.WinControls.UI.GridSpinEditor)
            Case Else
                e.EditorType = GetType(Telerik.WinControls.UI.RadTextBoxEditor)
        End Select
    End Sub

    Private Sub rgFidelityFormFields_CellEditorInitialized(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles rgFidelityFormFields.CellEditorInitialized
        ' The exact type is compared, so only a GridSpinEditor, not a subclass, gets the currency
        ' settings.
        If e.ActiveEditor.GetType = GetType(Telerik.WinControls.UI.GridSpinEditor) Then
            Dim EditCurl As Telerik.WinControls.UI.GridSpinEditor = DirectCast(e.ActiveEditor, Telerik.WinControls.UI.GridSpinEditor)
            If EditCurl IsNot Nothing Then
                ' Currency values show two decimals with grouping and are capped at 10,000,000.
                ' For example, 1234567.891 displays as 1,234,567.89.
                EditCurl.DecimalPlaces = 2
                EditCurl.ThousandsSeparator = True
                EditCurl.MaxValue = 10000000
            End If
        End If
    End Sub

    Private Sub btnFidelityClearFilter_Click(sender As Object, e As EventArgs) Handles btnFidelityClearFilter.Click
        uxFidelityApprovedAttorney.FilterDescriptors.Clear()
    End Sub

    Private Sub btnFidelityFormFieldsCancel_Click(sender As Object, e As EventArgs) Handles btnFidelityFormFieldsCancel.Click
        ' Clears the values and raises the flag so the caller can tell a cancel apart from a
        ' submit.
        FidelityFormFieldValues = Nothing
        FidelityCancelClicked = True
        Me.Close()
    End Sub

    Private Sub btnFidelityFormFieldsSubmit_Click(sender As Object, e As EventArgs) Handles btnFidelityFormFieldsSubmit.Click
        ' A fresh list is made and the flag reset on every attempt, so results from an earlier
        ' submit don't leak into this one.
        FidelityFormFieldValues = New List(Of NameValue)
        FidelityCancelClicked = False
        For Each lRow As GridViewRowInfo In rgFidelityFormFields.Rows
            Dim Item As FormField = lRow.DataBoundItem
            ' The first required field with an empty DefaultValue stops the loop and leaves the
            ' form open. FidelityFormFieldValues then holds only the rows before it. Example: rows
            ' A (required, "x") and B (required, "") stop at B with the list holding A.
            If Item.IsRequired AndAlso String.IsNullOrEmpty(Item.DefaultValue) Then
                MsgBox("Please make sure all required fields are populated", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            Dim fieldValue As New NameValue()
            fieldValue.Name = Item.MergeFieldName
            fieldValue.Value = Item.DefaultValue
            FidelityFormFieldValues.Add(fieldValue)
        Next
        Me.Close()
    End Sub

    Private Sub ddlFidelityFormFieldsLendClause_PopupOpened(sender As Object, e As EventArgs) Handles ddlFidelityFormFieldsLendClause.PopupOpened
        ' HelperFunctions.ResizeDropDownWindow runs on the drop-down element each time the popup
        ' opens.
        HelperFunctions.ResizeDropDownWindow(ddlFidelityFormFieldsLendClause.DropDownListElement)
    End Sub

    Private Sub rgFidelityFormFields_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles rgFidelityFormFields.CommandCellClick
        ' The Edit command column starts editing cell index 2, so the editable value column must
        ' stay third in the grid.
        If e.Column.Name = "Edit" Then
            e.Row.Cells(2).BeginEdit()
        End If
    End Sub
End Class
