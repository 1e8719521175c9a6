' Fills a name/value list for a closing protection letter (CPL) form by matching each form merge
' field name against property, buyer, seller, lender, agent and settlement-agent data. It also
' fetches the CPL or jacket types, posts the CPL creation request and stores each returned
' document. Two BackgroundWorkers then reload the orders and documents grids. GetFormFieldValues
' must run before GetCPL, because GetCPL sends the inputFields list that it builds. Each DoWork
' handler fills the orders or docs field, and its RunWorkerCompleted handler binds that field to a
' grid; args(1) carries the file number and args(2) the base passed to the data-access classes and
' folder lookups.
Imports System.ComponentModel
Imports welteTix.ccLink
Imports Newtonsoft.Json

Partial Public Class FidelityCPLJackets
    Inherits Telerik.WinControls.UI.RadForm

#Region "Methods"
    ''' <summary>
    ''' Rebuilds inputFields and openFields from scratch on every call. A field whose name matches a
    ''' branch below with a known value goes into inputFields. A field whose category matches but
    ''' whose detail is not recognised goes into openFields with no value. recipientList is read
    ''' only by the lender clause branch, which indexes element 0, so the list must not be empty
    ''' when a form has such a field.
    ''' </summary>
    Private Sub GetFormFieldValues(formFields As List(Of FormField), recipientList As List(Of RecipientType))
        ' Both lists are replaced rather than cleared, so results from an earlier form never carry
        ' over into this one.
        inputFields = New List(Of NameValue)
        openFields = New List(Of FormField)
        ' Buyer and seller records for the file number in args(1), loaded once and shared by the
        ' buyer and seller branches and their name joins.
        Dim bsList = (New BsInfoDAL(args(2), dbEngine)).GetRecord(args(1))
        For Each field In formFields
            Dim nv = New NameValue()
            ' Select Case True tests the cases top to bottom, and only the first true one runs.
            ' Order decides the category: "Lender Closing Date" falls into the lender branch, not
            ' the date branch, and ends up in openFields. Every test lowercases the merge field
            ' name, so matching ignores case.
            Select Case True
                ' The first match on property wins, so a field like "Property Zip Code County" is
                ' treated as address-free and resolves to the zip code before the county test is
                ' reached.
                Case field.MergeFieldName.ToLower.Contains("property")
                    If (field.MergeFieldName.ToLower.Contains("address")) Then
                        nv.Name = field.MergeFieldName
                        nv.Value = prop.PROPSTREET
                    ElseIf (field.MergeFieldName.ToLower.Contains("city")) Then
                        nv.Name = field.MergeFieldName
                        nv.Value = prop.PROPCITY
                    ElseIf (field.MergeFieldName.ToLower.Contains("state")) Then
                        nv.Name = field.MergeFieldName
                        ' Only this and the borrower, seller and lender state branches convert
                        ' through StateNameToInitials; agent states below are taken as stored
                        ' codes.
                        nv.Value = HelperFunctions.StateNameToInitials(prop.PROPSTATE)
                    ElseIf (field.MergeFieldName.ToLower.Contains("zip code")) Then
                        nv.Name = field.MergeFieldName
                        nv.Value = prop.PROPZIP
                    ElseIf (field.MergeFieldName.ToLower.Contains("county")) Then
                        nv.Name = field.MergeFieldName
                        nv.Value = prop.PROPCOUNTY
                    Else
                        ' nv is set to Nothing so the final check skips it, and the field is kept
                        ' in openFields instead.
                        openFields.Add(field)
                        nv = Nothing
                    End If
                Case field.MergeFieldName.ToLower.Contains("buyer")
                    ' The buyer with BSORDER 1 supplies the address fields. If there is none, the
                    ' field is still emitted with its name and an empty value, as set further
                    ' down.
                    Dim bsi As BSINFO = bsList.Where(Function(i) i.BSFLAG = "B" AndAlso i.BSORDER = 1).FirstOrDefault()
                    If (bsi IsNot Nothing) Then
                        nv.Name = field.MergeFieldName
                        If (field.MergeFieldName.ToLower.Contains("name")) Then
                            ' A stored combined buyer name takes precedence. Only when it is empty
                            ' are the individual buyer names joined from bsList.
                            If (Not String.IsNullOrEmpty(ccm.BNAMES)) Then
                                nv.Value = ccm.BNAMES
                            Else
                                ' Every "B" record is appended in bsList order, with " and "
                                ' placed before each name after the first. For buyers Ann, Bob and
                                ' Cy, this gives "Ann and Bob and Cy". Concatenating onto the
                                ' initial Nothing value acts as concatenating onto an empty
                                ' string.
                                Dim buyerCount As Integer = 0
                                For Each b In bsList
                                    If (buyerCount >= 1) Then
                                        If (b.BSFLAG = "B") Then
                                            nv.Value &= " and "
                                        End If
                                    End If
                                    If (b.BSFLAG.Equals("B")) Then
                                        nv.Value &= b.BSNAME
                                        buyerCount += 1
                                    End If
                                Next
                            End If
                        ElseIf (field.MergeFieldName.ToLower.Contains("borrower street address")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSSTREET
                        ElseIf (field.MergeFieldName.ToLower.Contains("borrower zip code")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSZIP
                        ElseIf (field.MergeFieldName.ToLower.Contains("borrower city")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSCITY
                        ElseIf (field.MergeFieldName.ToLower.Contains("borrower state")) Then
                            ' A missing state leaves the value empty instead of passing Nothing to
                            ' StateNameToInitials. The name was already set above, so the field is
                            ' still sent.
                            If (bsi.BSSTATE IsNot Nothing AndAlso Not String.IsNullOrEmpty(bsi.BSSTATE)) Then
                                nv.Value = HelperFunctions.StateNameToInitials(bsi.BSSTATE)
                            Else
                                nv.Value = Nothing
                            End If
                        Else
                            openFields.Add(field)
                            nv = Nothing
                        End If
                    Else
                        ' When no primary buyer exists, every buyer field is sent with an empty
                        ' value and is never added to openFields.
                        nv.Name = field.MergeFieldName
                        nv.Value = Nothing
                    End If
                Case field.MergeFieldName.ToLower.Contains("seller")
                    ' Same pattern as the buyer branch, using the primary seller. The detail tests
                    ' here are looser ("street address", "zip code", "city", "state") than the
                    ' buyer's "borrower ..." tests, so any seller field containing those words
                    ' matches.
                    Dim bsi As BSINFO = bsList.Where(Function(i) i.BSFLAG = "S" AndAlso i.BSORDER = 1).FirstOrDefault()
                    If (bsi IsNot Nothing) Then
                        nv.Name = field.MergeFieldName
                        If (field.MergeFieldName.ToLower.Contains("seller name")) Then
                            If (Not String.IsNullOrEmpty(ccm.SNAMES)) Then
                                nv.Value = ccm.SNAMES
                            Else
                                ' Joins all "S" records with " and " exactly as the buyer join
                                ' does, for example "Dee and Eve".
                                Dim sellerCount As Integer = 0
                                For Each s As BSINFO In bsList
                                    If (sellerCount >= 1) Then
                                        If (s.BSFLAG = "S") Then
                                            nv.Value &= " and "
                                        End If
                                    End If
                                    If (s.BSFLAG.Equals("S")) Then
                                        nv.Value &= s.BSNAME
                                        sellerCount += 1
                                    End If
                                Next
                            End If
                        ElseIf (field.MergeFieldName.ToLower.Contains("street address")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSSTREET
                        ElseIf (field.MergeFieldName.ToLower.Contains("zip code")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSZIP
                        ElseIf (field.MergeFieldName.ToLower.Contains("city")) Then
                            nv.Name = field.MergeFieldName
                            nv.Value = bsi.BSCITY
                        ElseIf (field.MergeFieldName.ToLower.Contains("state")) Then
                            nv.Name = field.MergeFieldName
                            If (bsi.BSSTATE IsNot Nothing AndAlso Not String.IsNullOrEmpty(bsi.BSSTATE)) Then
                                nv.Value = HelperFunctions.StateNameToInitials(bsi.BSSTATE)
                            Else
                                nv.Value = Nothing
                            End If
                        Else
                            openFields.Add(field)
                            nv = Nothing
                        End If
                    Else
                        nv.Name = field.MergeFieldName
                        nv.Value = Nothing
                    End If
                Case field.MergeFieldName.ToLower.Contains("lender")
                    If (field.MergeFieldName.ToLower.Contains("name")) Then
                        nv.Name = field.MergeFieldName
                        ' The checkbox switches every lender detail between the CPL address set
                        ' and the lender address set, so name, street lines, zip, city and state
                        ' always come from the same set.
                        If (ckUseCPLAddress.Checked) Then
                            nv.Value = ccm.CPLNAME
                        Else
                            nv.Value = ccm.LENDNAME
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("address")) Then
                        ' Both spellings are accepted ("address1" and "address 1"). A lender
                        ' address field with neither number goes to openFields.
                        If (field.MergeFieldName.ToLower.Contains("address1") OrElse field.MergeFieldName.ToLower.Contains("address 1")) Then
                            nv.Name = field.MergeFieldName
                            If (ckUseCPLAddress.Checked) Then
                                nv.Value = ccm.CPLSTRET1
                            Else
                                nv.Value = ccm.LENDSTRET1
                            End If
                        ElseIf (field.MergeFieldName.ToLower.Contains("address2") OrElse field.MergeFieldName.ToLower.Contains("address 2")) Then
                            nv.Name = field.MergeFieldName
                            If (ckUseCPLAddress.Checked) Then
                                nv.Value = ccm.CPLSTRET2
                            Else
                                nv.Value = ccm.LENDSTRET2
                            End If
                        Else
                            openFields.Add(field)
                            nv = Nothing
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("zip code")) Then
                        nv.Name = field.MergeFieldName
                        If (ckUseCPLAddress.Checked) Then
                            nv.Value = ccm.CPLZIP
                        Else
                            nv.Value = ccm.LENDZIP
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("city")) Then
                        nv.Name = field.MergeFieldName
                        If (ckUseCPLAddress.Checked) Then
                            nv.Value = ccm.CPLCITY
                        Else
                            nv.Value = ccm.LENDCITY
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("state")) Then
                        nv.Name = field.MergeFieldName
                        ' The state is chosen from the same source as the other lender fields and
                        ' converted to initials only when it is not empty.
                        Dim state = String.Empty
                        If (ckUseCPLAddress.Checked) Then
                            state = ccm.CPLSTATE
                        Else
                            state = ccm.LENDSTATE
                        End If
                        If Not String.IsNullOrEmpty(state) Then
                            nv.Value = HelperFunctions.StateNameToInitials(state)
                        Else
                            nv.Value = Nothing
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("clause")) Then
                        nv.Name = field.MergeFieldName
                        ' A lender clause field is sent with an empty value only when the first
                        ' recipient is the buyer. Otherwise nv becomes Nothing, so the field is
                        ' left out entirely and is not added to openFields either.
                        If (recipientList(0) = RecipientType.Buyer) Then
                            nv.Value = Nothing
                            nv.Name = field.MergeFieldName
                        Else
                            nv = Nothing
                        End If


                    Else
                        openFields.Add(field)
                        nv = Nothing
                    End If
                ' Matched with StartsWith, unlike the Contains tests elsewhere, so only names
                ' beginning with "[agent" reach this branch.
                Case field.MergeFieldName.ToLower.StartsWith("[agent")
                    ' An approved attorney, when one is set, replaces the agent chosen in uxAgent
                    ' for all agent fields. uxAgent must have a selection when there is no
                    ' attorney.
                    Dim a = If(fidelityApprovedAttorney IsNot Nothing, fidelityApprovedAttorney, CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo))
                    nv.Name = field.MergeFieldName
                    If (field.MergeFieldName.ToLower.Contains("name")) Then
                        If (fidelityApprovedAttorney Is Nothing) Then
                            nv.Value = a.customerBusinessName
                        Else
                            nv.Value = fidelityApprovedAttorney.customerBusinessName
                        End If
                    ElseIf (field.MergeFieldName.ToLower.Contains("address")) Then
                        nv.Value = a.locationAddress1
                    ElseIf (field.MergeFieldName.ToLower.Contains("city")) Then
                        nv.Value = a.locationCity
                    ElseIf (field.MergeFieldName.ToLower.Contains("state")) Then
                        nv.Value = a.locationStateCode
                    ElseIf (field.MergeFieldName.ToLower.Contains("zip code")) Then
                        nv.Value = a.locationZipCode
                    ElseIf (field.MergeFieldName.ToLower.Contains("phone") OrElse field.MergeFieldName.ToLower.Contains("telephone")) Then
                        nv.Value = a.locationPhoneNumber
                    Else
                        openFields.Add(field)
                        nv = Nothing
                    End If
                ' Secondary fields describe selectedSettlmentAgent. Without one, nv keeps a
                ' Nothing name, so the field is neither sent nor added to openFields.
                Case field.MergeFieldName.ToLower.StartsWith("[secondary")
                    If (selectedSettlmentAgent IsNot Nothing) Then
                        nv.Name = field.MergeFieldName
                        If (field.MergeFieldName.ToLower.Contains("company name")) Then
                            nv.Value = selectedSettlmentAgent.customerBusinessName
                        ElseIf (field.MergeFieldName.ToLower.Contains("address")) Then
                            nv.Value = selectedSettlmentAgent.locationAddress1
                        ElseIf (field.MergeFieldName.ToLower.Contains("city")) Then
                            nv.Value = selectedSettlmentAgent.locationCity
                        ElseIf (field.MergeFieldName.ToLower.Contains("state")) Then
                            nv.Value = selectedSettlmentAgent.locationStateCode
                        ElseIf (field.MergeFieldName.ToLower.Contains("zip code")) Then
                            nv.Value = selectedSettlmentAgent.locationZipCode
                        ElseIf (field.MergeFieldName.ToLower.Contains("phone") OrElse field.MergeFieldName.ToLower.Contains("telephone")) Then
                            nv.Value = selectedSettlmentAgent.locationPhoneNumber
                        ElseIf (field.MergeFieldName.ToLower.Contains("clup")) Then
                            nv.Value = selectedSettlmentAgent.agentNumber
                        ElseIf (field.MergeFieldName.ToLower.Contains("doing business as")) Then
                            If (selectedSettlmentAgent.isDbaName = True) Then
                                nv.Value = selectedSettlmentAgent.dbaName
                            Else
                                nv.Value = selectedSettlmentAgent.customerBusinessName
                            End If
                        ElseIf (field.MergeFieldName.ToLower.Contains("dba indicator")) Then
                            ' Index 0 of uxSecAgentNameforDocument means legal name only, so the
                            ' DBA flag is "false". Index 1 (DBA only) and any other index (both)
                            ' give "true". The flags are strings, not Booleans.
                            If (uxSecAgentNameforDocument.SelectedIndex = 0) Then
                                nv.Value = "false"
                            Else
                                nv.Value = "true"
                            End If
                        ElseIf field.MergeFieldName.ToLower.Contains("legal name indicator") Then
                            nv.Name = field.MergeFieldName
                            ' The mirror of the DBA flag: only index 1 (DBA only) yields "false",
                            ' and every other index yields "true". This matches the Boolean
                            ' mapping GetCPL uses for the primary agent.
                            If (uxSecAgentNameforDocument.SelectedIndex = 0) Then
                                nv.Value = "true"
                            ElseIf (uxSecAgentNameforDocument.SelectedIndex = 1) Then
                                nv.Value = "false"
                            Else
                                nv.Value = "true"
                            End If
                        Else
                            openFields.Add(field)
                            nv = Nothing
                        End If
                    End If
                ' Reached only for names that contain this phrase but do not start with
                ' "[secondary". With no settlement agent selected, the field is dropped.
                Case field.MergeFieldName.ToLower.Contains("secondary insured clup")
                    If (selectedSettlmentAgent IsNot Nothing) Then
                        nv.Name = field.MergeFieldName
                        nv.Value = selectedSettlmentAgent.agentNumber
                    End If
                Case field.MergeFieldName.ToLower.Contains("date")
                    nv.Name = field.MergeFieldName
                    ' DateTime.ToString() without a format uses the current culture's general date
                    ' and time pattern, so the value includes the midnight time portion.
                    nv.Value = Date.Today.ToString()
                Case field.MergeFieldName.ToLower.Contains("underwriter")
                    nv.Name = field.MergeFieldName
                    ' Always read from the uxAgent selection, even when an approved attorney
                    ' replaces the agent elsewhere.
                    Dim a = CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo)
                    nv.Value = a.underwriterCode
                Case field.MergeFieldName.ToLower.Contains("file number")
                    nv.Name = field.MergeFieldName
                    nv.Value = args(1)
                Case field.MergeFieldName.ToLower().Contains("loan number")
                    nv.Name = field.MergeFieldName
                    nv.Value = ccm.LOANNO
                ' Reached only by names that did not match an earlier case. The attorney's DBA
                ' name takes precedence over the selected agent's, and a party without a DBA name
                ' yields an empty value.
                Case field.MergeFieldName.ToLower.Contains("doing business as")
                    nv.Name = field.MergeFieldName
                    If (fidelityApprovedAttorney Is Nothing) Then
                        Dim a = CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo)
                        If (a.isDbaName = True) Then
                            nv.Value = a.dbaName
                        Else
                            nv.Value = Nothing
                        End If
                    Else
                        If fidelityApprovedAttorney.isDbaName = True Then
                            nv.Value = fidelityApprovedAttorney.dbaName
                        Else
                            nv.Value = Nothing
                        End If
                    End If
                ' Any field outside every category is reported as open.
                Case Else
                    nv = Nothing
                    openFields.Add(field)
            End Select
            ' Only entries with a name are sent. This is how the Nothing results and the nameless
            ' secondary fields above are filtered out.
            If (nv IsNot Nothing AndAlso nv.Name IsNot Nothing) Then
                inputFields.Add(nv)
            End If
        Next
        Dim j = JsonConvert.SerializeObject(inputFields)
    End Sub


    ''' <summary>
    ''' Makes the call to the API to get the list of available cpl types
    ''' </summary>
    Private Function GetCPLTypes(cplTypes As Boolean) As CPLJacketTypes
        ' cplTypes True requests CPL types and binds them to uxCPLTypes. False requests jacket
        ' types and touches no controls. Either way the result is kept in the types field and also
        ' returned.
        If cplTypes Then
            Dim ag = CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo)
            ' The CPL type request is keyed by the selected agent's number and underwriter code,
            ' the file number and the property state, and is sent with the stored JWT.
            Dim bParams = New With {.CLUP = ag.agentNumber, .userName = creds.userName, .fileNo = args(1), .state = prop.PROPSTATE, .UWShortName = ag.underwriterCode, .jwtToken = jwtToken}
            types = JsonConvert.DeserializeObject(Of CPLJacketTypes)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetCPLTypes", JsonConvert.SerializeObject(bParams)))
            If (types.success) Then
                ' DisplayMember "Name" makes each item's Text equal to the pair's Name. GetCPL
                ' relies on this when it cuts the type name out of uxCPLTypes.Text.
                uxCPLTypes.DisplayMember = "Name"
                uxCPLTypes.ValueMember = "Value"
                uxCPLTypes.DataSource = types.cplJacketTypes
                ' Marks every item whose text mentions both "standard" and "lender" as selected,
                ' so a standard lender CPL is preselected when one is offered.
                For Each i In uxCPLTypes.Items
                    If (i.Text.ToLower.Contains("standard") AndAlso i.Text.ToLower.Contains("lender")) Then
                        i.Selected = True
                    End If
                Next
                ' The second argument tells EnableJacketCPL whether the type lookup succeeded. The
                ' failure path below passes False after showing the error.
                EnableJacketCPL(True, True)
            Else
                MsgBox("Error getting CPL Types: " & types.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
                EnableJacketCPL(True, False)
            End If
        Else
            Dim endorsementEffectiveDate = String.Empty
            Dim tl = (New TiLendersDAL(args(2), dbEngine)).GetRecord(args(1))
            ' The effective date comes from the lender record when it has a real date. Otherwise
            ' it comes from the owner record, and it stays an empty string if neither has one. For
            ' example, an EFFDATE of 5 March gives "03/05/yyyy".
            If (tl IsNot Nothing AndAlso tl.EFFDATE <> DateTime.MinValue) Then
                endorsementEffectiveDate = Convert.ToDateTime(tl.EFFDATE).ToString("MM/dd/yyyy")
            Else
                Dim [to] = (New TiOwnersDAL(args(2), dbEngine)).GetRecord(args(1))
                If ([to] IsNot Nothing AndAlso [to].EFFDATE <> DateTime.MinValue) Then
                    endorsementEffectiveDate = Convert.ToDateTime([to].EFFDATE).ToString("MM/dd/yyyy")
                End If
            End If

            ' Jacket types use the jacket agent selection and the user token pair, not the CPL
            ' agent and JWT used above.
            Dim a = CType(uxJacketAgent.SelectedItem.DataBoundItem, JacketAgent)
            Dim bParams = New With {.agentNumber = a.agentNumber, .effectiveDate = endorsementEffectiveDate, .tokenType = userInfo.token_type, .usertoken = userInfo.user_token, .emailAddress = creds.userName}
            types = JsonConvert.DeserializeObject(Of CPLJacketTypes)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetJacketTypes", JsonConvert.SerializeObject(bParams)))
        End If
        Return types
    End Function
#End Region

#Region "Events"
    ''' <summary>
    ''' Gets the CPL
    ''' </summary>
    Private Sub btnGetCPL_Click(sender As Object, e As EventArgs) Handles btnGetCPL.Click
        ' Proceeds only in CPL mode with a type chosen; otherwise the click does nothing.
        If (uxCplRadioButton.IsChecked AndAlso uxCPLTypes.SelectedItem IsNot Nothing) Then
            Dim a = CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo)
            GetFormFields()
        End If
    End Sub


    ''' <summary>
    ''' Makes the call to get the CPL
    ''' </summary>
    Private Sub GetCPL()
        ' Builds a CreateCPLRequest from the selected agent, the chosen CPL type and the
        ' inputFields list filled by GetFormFieldValues. It then stores each returned document in
        ' the cloud, records it, and starts both grid refreshes.
        Dim params = New CreateCPLRequest()
        Dim a = CType(uxAgent.SelectedItem.DataBoundItem, FidelityAgentInfo)
        Dim t = CType(uxCPLTypes.SelectedItem.DataBoundItem, NVPair)
        ' The type name must contain "(Available", because a -1 index would make the Substring
        ' calls throw. For "Standard Lender (Available 3)", the index is 16.
        Dim i As Integer = t.Name.IndexOf("(Available")
        With params
            .CLUP = a.agentNumber
            .underwriterShortName = a.underwriterCode
            ' Keeps the text before the marker, including its trailing space. The example gives
            ' "Standard Lender ", and the same cut text is stored with each document below.
            .CPLType = uxCPLTypes.Text.Substring(0, i)
            .RecipientTypes = t.Type
            .propertyState = prop.PROPSTATE
            .emailAddress = creds.userName
            .ClientID = clientId
            .ccMasterID = ccMasterId
            .fileno = args(1)
            .jwtToken = jwtToken
            .userToken = userInfo.user_token
            ' Sends the values GetFormFieldValues placed in inputFields; fields left in openFields
            ' are not included.
            .formFields = inputFields
            If selectedSettlmentAgent IsNot Nothing Then
                .SecondaryInsuredCLUP = selectedSettlmentAgent.agentNumber
            End If
            If fidelityApprovedAttorney IsNot Nothing Then
                ' Index 0 of the name-for-document list means legal name only, index 1 means DBA
                ' only, and any other index means both. The attorney's list is used when an
                ' approved attorney is set, otherwise the agent's list.
                If (uxAttynameForDocument.SelectedIndex = 0) Then
                    .LegalNameIndicator = True
                    .DBAsIndicator = False
                ElseIf (uxAttynameForDocument.SelectedIndex = 1) Then
                    .LegalNameIndicator = False
                    .DBAsIndicator = True
                Else
                    .LegalNameIndicator = True
                    .DBAsIndicator = True
                End If
            Else
                If (uxNameforDocument.SelectedIndex = 0) Then
                    .LegalNameIndicator = True
                    .DBAsIndicator = False
                ElseIf (uxNameforDocument.SelectedIndex = 1) Then
                    .LegalNameIndicator = False
                    .DBAsIndicator = True
                Else
                    .LegalNameIndicator = True
                    .DBAsIndicator = True
                End If
            End If
            If fidelityApprovedAttorney IsNot Nothing Then
                .ApprovedAttorneyCLUP = fidelityApprovedAttorney.agentNumber
            End If
        End With
        ' The response's success flag decides whether documents are stored or the API error
        ' message is shown.
        Dim response = JsonConvert.DeserializeObject(Of CreateCPLResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/CreateCPL", JsonConvert.SerializeObject(params)))
        If (response.success) Then
            Using cc As New TelteNexClient
                ' Each returned CPL is uploaded as Base64 first. The document id from that upload
                ' is then written with the CPL record, so the insert depends on the upload result.
                For Each cpl In response.cpl
                    Dim docId = HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, cpl.Name, "CPL", Convert.ToBase64String(cpl.content), docsInCloud)
                    cc.InsertIntoTblCPLJacket("CPL", ccMasterId, clientId, docId, partner, creds.userName, cpl.DocumentId, uxCPLTypes.Text.Substring(0, i), cpl.DocumentId)
                Next
            End Using
            ' RunWorkerAsync on a busy BackgroundWorker throws, so a refresh already in progress
            ' is left to finish and no second run is queued.
            If (Not _cplJacketDocumentsThread.IsBusy) Then
                uxDocsWaitingBar.StartWaiting()
                uxDocsWaitingBar.Visible = True
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
            If (Not _cplJacketsOrdersThread.IsBusy) Then
                uxOrdersWaitingBar.StartWaiting()
                uxOrdersWaitingBar.Visible = True
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If
        Else
            MsgBox(response.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub


    ''' <summary>
    ''' Loads the CPL or jacket orders
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketsOrdersThread.DoWork
        ' Runs on the worker thread and only fills the orders field. The toggle state picks CPL or
        ' jacket orders, and binding waits for RunWorkerCompleted on the UI thread.
        Using cc As New TelteNexClient
            If (uxCplRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On) Then
                orders = cc.GetCPLsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            Else
                orders = cc.GetJacketsByUnderwriterAndCCMasterID(ccMasterId, clientId, partner).ToList
            End If
        End Using
    End Sub



    ''' <summary>
    ''' Handles when the thread completes
    ''' </summary>
    Private Sub _cplJacketsOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _cplJacketsOrdersThread.RunWorkerCompleted
        ' BeginUpdate and EndUpdate batch the re-sort and rebind into a single refresh of the
        ' grid.
        uxOrdersGridView.TableElement.BeginUpdate()
        uxOrdersGridView.SortDescriptors.Clear()
        ' Newest orders appear first, so the row made current below is the most recent one.
        uxOrdersGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        uxOrdersGridView.DataSource = orders
        If (orders.Count > 0) Then
            ' Only done when there are rows, because ChildRows(0) does not exist for an empty
            ' list.
            uxOrdersGridView.ChildRows(0).IsCurrent = True
        End If
        uxOrdersGridView.TableElement.EndUpdate()
        Call HelperFunctions.ResizeGridColumns(uxOrdersGridView)
        uxOrdersWaitingBar.Visible = False
        uxOrdersWaitingBar.StopWaiting()
    End Sub


    ''' <summary>
    ''' Loads the documents
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _cplJacketDocumentsThread.DoWork
        ' docs is emptied first, then either replaced by the cloud list or refilled from the
        ' archive folder, so stale entries never remain. docs must already exist for Clear to
        ' work.
        docs.Clear()
        If docsInCloud Then
            Using cc As New TelteNexClient
                docs = cc.GetCPLJacketDocumentsByCCMasterID(ccMasterId, clientId).ToList
            End Using
        Else
            ' No separator is inserted, so args(2) must end with one. The file number is trimmed
            ' and made file-name safe to form the per-file folder name.
            Dim folderPath = args(2) & "ARCHIVE DOCUMENTS\" & HelperFunctions.ValidFileName(args(1).Trim)
            If System.IO.Directory.Exists(folderPath) Then
                Dim d As New System.IO.DirectoryInfo(folderPath)
                ' Only PDFs in that folder are considered, and subfolders are not searched.
                Dim myFiles() As System.IO.FileInfo = d.GetFiles("*.pdf")
                If (myFiles.Count <> 0) Then
                    For Each myFile In myFiles
                        ' The tests run in order: "CPL_", then "CSL_", then "Jacket_", then
                        ' "Commitment_". The first marker found in the full path sets the type,
                        ' and PDFs with none of them are skipped.
                        If (myFile.FullName.Contains("CPL_")) Then
                            Dim newDoc As New tblDocument
                            newDoc.Active = True
                            newDoc.CreatedDateTime = myFile.LastWriteTime
                            newDoc.DocType = "CPL"
                            ' Local files have no stored document id, so 0 is used and the file's
                            ' write time stands in as the created time.
                            newDoc.DocumentID = 0
                            newDoc.DocumentName = myFile.Name
                            newDoc.FileSize = myFile.Length
                            docs.Add(newDoc)
                        ElseIf (myFile.FullName.Contains("CSL_")) Then
                            Dim newDoc As New tblDocument
                            newDoc.Active = True
                            newDoc.CreatedDateTime = myFile.LastWriteTime
                            newDoc.DocType = "CSL"
                            newDoc.DocumentID = 0
                            newDoc.DocumentName = myFile.Name
                            newDoc.FileSize = myFile.Length
                            docs.Add(newDoc)
                        ElseIf (myFile.FullName.Contains("Jacket_")) Then
                            Dim newDoc As New tblDocument
                            newDoc.Active = True
                            newDoc.CreatedDateTime = myFile.LastWriteTime
                            newDoc.DocType = "PolicyJacket"
                            newDoc.DocumentID = 0
                            newDoc.DocumentName = myFile.Name
                            newDoc.FileSize = myFile.Length
                            docs.Add(newDoc)
                        ElseIf (myFile.FullName.Contains("Commitment_")) Then
                            Dim newDoc As New tblDocument
                            newDoc.Active = True
                            newDoc.CreatedDateTime = myFile.LastWriteTime
                            newDoc.DocType = "Commitment"
                            newDoc.DocumentID = 0
                            newDoc.DocumentName = myFile.Name
                            newDoc.FileSize = myFile.Length
                            docs.Add(newDoc)
                        End If
                    Next
                End If
            End If
        End If

        Try
            ' Orders the list newest first, the same order the grid's sort descriptor applies.
            docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList()
        Catch ex As Exception
            MessageBox.Show("An error has occurred loading Documents." & vbCrLf & vbCrLf & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Handles when the thread completes
    ''' </summary>
    Private Sub _cplJacketDocumentsThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _cplJacketDocumentsThread.RunWorkerCompleted
        ' Same binding steps as the orders grid: newest first, first row made current when any
        ' exist, columns resized, and the waiting bar hidden.
        uxDocumentsGridView.TableElement.BeginUpdate()
        uxDocumentsGridView.SortDescriptors.Clear()
        uxDocumentsGridView.SortDescriptors.Add(New Telerik.WinControls.Data.SortDescriptor("CreatedDateTime", ListSortDirection.Descending))
        uxDocumentsGridView.EnableSorting = True
        uxDocumentsGridView.DataSource = docs
        If (docs.Count > 0) Then
            uxDocumentsGridView.ChildRows(0).IsCurrent = True
        End If
        uxDocumentsGridView.TableElement.EndUpdate()
        Call HelperFunctions.ResizeGridColumns(uxDocumentsGridView)
        uxDocsWaitingBar.Visible = False
        uxDocsWaitingBar.StopWaiting()
    End Sub
#End Region

End Class
