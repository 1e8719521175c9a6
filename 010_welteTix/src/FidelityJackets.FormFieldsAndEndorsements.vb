' Once a form is chosen in the jacket dialog, the code asks a remote service for that form's
' jacket options and fills the endorsement, other-fee, form-field and check controls from the
' reply. File endorsements that match the current jacket type and are also offered by the form are
' added through AddEndorsementFidelity. The add button uses the same method. It turns an offered
' endorsement into a complete endorsement, fetches any additional-liability fields, and settles
' its fee. The shared lists completeEndorsements and addtlLiablity feed the endorsement grid and
' its child template, which are linked by endorsement code. GetFormFieldsData prefills form fields
' from the file's records before the field grid binds to them.
Imports Telerik.WinControls
Imports System.Globalization
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.Web.UI.HtmlControls
Imports System.Web.UI
Imports System.Data.SqlClient
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Data
Imports System.Web
Imports welteTix.ccLink
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.Enumerations

Partial Public Class FidelityJackets
    Inherits RadForm

    ''' <summary>
    ''' Returns at once when no form is selected. Otherwise the three lists are replaced with new
    ''' empty ones, so endorsements, liability rows and fees from a previously chosen form do not
    ''' carry over.
    ''' </summary>
    Private Sub uxFormSelection_SelectedIndexChanged(sender As Object, e As PositionChangedEventArgs) Handles uxFormSelection.SelectedIndexChanged
        If String.IsNullOrEmpty(uxFormSelection.SelectedValue) Then
            Exit Sub
        End If
        completeEndorsements = New List(Of Jackets.completeEndorsement)
        addtlLiablity = New List(Of Jackets.Field)
        otherFees = New List(Of Jackets.Otherfee)
        Dim selectedItem As Form
        selectedItem = uxFormSelection.SelectedItem.DataBoundItem
        If uxFormSelection.SelectedValue = String.Empty Then
            Exit Sub
        End If
        ' The request combines the agent, jacket type, property type, effective date, the selected
        ' form code, and the policy and rate codes taken from the bound Form item. It also carries
        ' the user token, login name, client id and args(1) as the file number.
        Dim cplReq = New With {.agentNumber = agent.agentNumber, .jacketType = jacketType, .propertyType = propertyTYpe, .effectiveDate = effectiveDate, .formCode = uxFormSelection.SelectedValue, .userToken = userInfo.user_token, .policyTypeCode = selectedItem.policyTypeCode, .ratePolicyCode = selectedItem.ratePolicyCode, .emailAddress = creds.userName, .clientID = clientId, .fileNo = args(1)}
        afterFormSelected = JsonConvert.DeserializeObject(Of Jackets.JacketAgentJacketOptions)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/getJacketOptions", JsonConvert.SerializeObject(cplReq)))

        ' On failure the server's message is shown and nothing is rebound, but the lists cleared
        ' above stay empty.
        If afterFormSelected.success = False Then
            MsgBox(afterFormSelected.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        ' The flat-remit checkbox can be used only when the agent record allows flat remit.
        If agent.flatRemit Then
            ckFlatRemit.Enabled = True
        Else
            ckFlatRemit.Enabled = False
        End If
        uxEndorsements.DisplayMember = "description"
        uxEndorsements.ValueMember = "endorsementCode"
        uxEndorsements.DataSource = afterFormSelected.endorsements
        ' GetTIendorsements is called before tiEndorsements is read in the loop below.
        GetTIendorsements()
        ' A child template for additional-liability rows. The hidden parentEndo column holds the
        ' code of the endorsement each row belongs to.
        Dim liabilityTemplate As New GridViewTemplate

        liabilityTemplate.AllowAddNewRow = False
        liabilityTemplate.EnableGrouping = False
        liabilityTemplate.AutoSizeColumnsMode = GridViewAutoSizeColumnsMode.Fill
        Dim nameColumn As New GridViewTextBoxColumn With {.FieldName = "Name", .HeaderText = "name"}

        liabilityTemplate.Columns.Add(nameColumn)
        Dim valueColumn As New GridViewDecimalColumn With {.FieldName = "value", .HeaderText = "Value"}
        liabilityTemplate.Columns.Add(valueColumn)

        Dim parentEndoColumn As New GridViewDecimalColumn With {.FieldName = "parentEndo", .Name = "parentEndo", .IsVisible = False}
        liabilityTemplate.Columns.Add(parentEndoColumn)
        liabilityTemplate.AutoGenerateColumns = False
        liabilityTemplate.DataSource = addtlLiablity

        ' Templates and relations are cleared before being added, so repeated form changes do not
        ' stack duplicate child views.
        rgEndorsements.MasterTemplate.Templates.Clear()
        rgEndorsements.MasterTemplate.Templates.Add(liabilityTemplate)
        ' Links the master column endorsementCode to the child column parentEndo, so each
        ' endorsement row expands to show only its own liability fields.
        Dim relation As New GridViewRelation(rgEndorsements.MasterTemplate)
        relation.ChildTemplate = liabilityTemplate
        relation.RelationName = "EndoCode"
        relation.ParentColumnNames.Add("endorsementCode")
        relation.ChildColumnNames.Add("parentEndo")
        rgEndorsements.Relations.Clear()
        rgEndorsements.Relations.Add(relation)
        ' Only file endorsements whose POLICYCD equals the current jacketType are used, and only
        ' when the form offers the same code as ENDNUMBER. Others are skipped silently. The file's
        ' premium is passed as the fee.
        Dim fileEndorsements = tiEndorsements.Where(Function(i) i.POLICYCD = jacketType).ToList()
        For Each ccj In fileEndorsements
            Dim offeredEndorsement = afterFormSelected.endorsements.FirstOrDefault(Function(i) i.endorsementCode = ccj.ENDNUMBER)
            If offeredEndorsement IsNot Nothing Then
                AddEndorsementFidelity(offeredEndorsement, ccj.PREMIUMDLR.Value)
            End If
        Next
        ' Setting DataSource to Nothing before assigning the same list forces the grid to rebind,
        ' because the lists were changed in place.
        rgEndorsements.DataSource = Nothing
        rgEndorsements.DataSource = completeEndorsements
        rgEndorsements.MasterTemplate.Templates(0).DataSource = Nothing
        rgEndorsements.MasterTemplate.Templates(0).DataSource = addtlLiablity
        uxOtherFees.DisplayMember = "description"
        uxOtherFees.ValueMember = "otherFeeCode"
        uxOtherFees.DataSource = afterFormSelected.otherFees

        GetFormFieldsData()

        ' Booleans sort False before True, so a descending sort lists required fields first.
        rgFormFields.DataSource = afterFormSelected.formFields.OrderByDescending(Function(i) i.required).ToList

        uxAvailableChecks.Items.Clear()

        Dim isCheckAlreadyUsed As Boolean = False
        ' Asks the service whether this file's jacket already has a check number. If it does, a
        ' bold notice is shown and the method ends before any check data is loaded.
        Using ccLink As New TelteNexClient()
            isCheckAlreadyUsed = ccLink.doesCPLJacketAlreadyHaveACheckNumber(ccMasterId, clientId, partner)
        End Using

        If isCheckAlreadyUsed Then
            lblPaymentInfo.Visible = True
            lblPaymentInfo.BringToFront()
            lblPaymentInfo.Text = $"A Policy Jacket has already been requested with a check number."
            lblPaymentInfo.Font = New Drawing.Font(lblPaymentInfo.Font, FontStyle.Bold)
            rgPaymentInfo.Enabled = True
            Exit Sub
        Else
            rgPaymentInfo.Enabled = True
            lblPaymentInfo.Text = String.Empty
            lblPaymentInfo.Visible = False
            lblPaymentInfo.SendToBack()
        End If

        ' One check fills the number and amount directly and hides the picker. Zero or several
        ' checks show the picker bound to the whole list, labelled by Display and valued by
        ' CheckNo.
        If afterFormSelected.checks IsNot Nothing Then
            If afterFormSelected.checks.Count = 1 Then
                txtCheckNumber.Text = afterFormSelected.checks.Item(0).CheckNo
                txtCheckAmount.Value = afterFormSelected.checks.Item(0).CheckAmount
                uxAvailableChecks.Visible = False
            Else
                uxAvailableChecks.Visible = True
                uxAvailableChecks.DisplayMember = "Display"
                uxAvailableChecks.ValueMember = "CheckNo"
                uxAvailableChecks.DataSource = afterFormSelected.checks
            End If
        End If

    End Sub

    ''' <summary>
    ''' Walks every form field and fills it from the file records by exact, case-sensitive name;
    ''' only "Policy Effective Date" is trimmed first. Loan jackets (jacketType "L") read the
    ''' mortgage date and effective time from tiLender, while other jackets read them from tiOwner.
    ''' A prefilled field is marked as not editable after reporting. A field with no match, or whose
    ''' source is empty, keeps whatever it had; unmatched names are made editable.
    ''' </summary>
    Private Sub GetFormFieldsData()
        For Each i In afterFormSelected.formFields
            If jacketType = "L" Then
                If i.name.Trim.Equals("Policy Effective Date") Then
                    ' Here the date control's Value is stored. The non-loan branch stores the
                    ' control's Text instead.
                    i.fieldValue = uxEffectiveDate.Value
                    i.allowEditAfterReported = False
                ElseIf i.name.Equals("Authorized Signatory") Then
                    ' For clientId 345 a fixed signatory name is used. Other clients get the
                    ' settlement signer only when it is not empty.
                    If clientId = 345 Then
                        i.fieldValue = "Jane Sample"
                        i.allowEditAfterReported = False
                    Else
                        If ccM.SETLSIGNER <> String.Empty Then
                            i.fieldValue = ccM.SETLSIGNER
                            i.allowEditAfterReported = False
                        End If

                    End If
                ElseIf i.name.Equals("Mortgage Amount") Then
                    Dim loanAmount = ccM.LOANAMOUNT
                    ' The amount is copied only when its string form is not empty.
                    If loanAmount.ToString <> String.Empty Then
                        i.fieldValue = ccM.LOANAMOUNT.ToString
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Mortgage Date") Then
                    Dim instrumentDate = tiLender.INSTRDATE
                    If instrumentDate.HasValue Then
                        If tiLender.INSTRDATE IsNot Nothing Then
                            i.fieldValue = tiLender.INSTRDATE.Value()
                            i.allowEditAfterReported = False
                        End If
                    End If

                ElseIf i.name.Equals("Loan Number") Then
                    If ccM.LOANNO <> String.Empty Then
                        i.fieldValue = ccM.LOANNO
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Policy Holder") Then
                    ' The field is filled from LENDINSURE and LENDATTMNT, but only after LENDNAME
                    ' is checked for a value.
                    If ccM.LENDNAME <> String.Empty Then
                        i.fieldValue = ccM.LENDINSURE & ccM.LENDATTMNT
                        i.allowEditAfterReported = False
                    End If

                ElseIf i.name.Equals("Policy Holder") Then
                    If ccM.LOANNO <> String.Empty Then
                        i.fieldValue = (ccM.INSURED) + ccM.LENDATTACH
                        i.allowEditAfterReported = True
                    End If
                ElseIf i.name.Equals("Policy Effective Time") Then
                    ' EFFTIME is treated as an HHmmss number that may lack leading zeros. Values
                    ' of -1 and 0 mean no time. For example, 93000 pads to "093000", parses as
                    ' 09:30:00 and is stored as "9:30 AM".
                    Dim effectiveTime = tiLender.EFFTIME
                    If effectiveTime.ToString <> String.Empty Then
                        If tiLender.EFFTIME.ToString <> "-1" Then
                            If tiLender.EFFTIME.ToString IsNot Nothing Then
                                If tiLender.EFFTIME.ToString <> "0" Then
                                    Dim d = tiLender.EFFTIME.ToString
                                    d = d.PadLeft(6, "0")
                                    Dim time1 As New DateTime()
                                    time1 = _
                    DateTime.ParseExact(d, "HHmmss", CultureInfo.InvariantCulture)

                                    d = time1.ToString("h:mm tt")
                                    i.fieldValue = d
                                    i.allowEditAfterReported = False

                                End If
                            End If
                        End If
                    End If

                ElseIf i.name.Equals("Insured Name") Then
                    If ccM.LENDNAME <> String.Empty Then
                        i.fieldValue = ccM.LENDINSURE & ccM.LENDATTMNT
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Borrowers") Then
                    If ccM.BNAMESJOIN <> String.Empty Then
                        i.fieldValue = ccM.BNAMESJOIN
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.key.Equals("Reissue_PriorPolicyLiabilityAmount") Then
                    i.fieldValue = uxPriorLiabilityAmount.Value
                    i.allowEditAfterReported = False
                Else
                    ' A field with no prefill rule stays editable after reporting.
                    i.allowEditAfterReported = True
                End If
            Else
                If i.name.Trim.Equals("Policy Effective Date") Then
                    i.fieldValue = uxEffectiveDate.Text
                    i.allowEditAfterReported = False
                ElseIf i.name.Equals("Authorized Signatory") OrElse i.name.Equals("AuthorizedSignatory") Then
                    If clientId = 345 Then
                        i.fieldValue = "Jane Sample"
                        i.allowEditAfterReported = False
                    Else
                        If ccM.SETLSIGNER <> String.Empty Then
                            i.fieldValue = ccM.SETLSIGNER
                            i.allowEditAfterReported = False
                        End If
                    End If
                ElseIf i.name.Equals("Mortgage Amount") Then
                    Dim loanAmount = ccM.LOANAMOUNT
                    If loanAmount.ToString <> String.Empty Then
                        i.fieldValue = ccM.LOANAMOUNT.ToString
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Mortgage Date") Then
                    Dim instrumentDate = tiOwner.INSTRDATE
                    If instrumentDate.HasValue Then
                        If tiOwner.INSTRDATE IsNot Nothing Then
                            i.fieldValue = tiOwner.INSTRDATE.Value()
                            i.allowEditAfterReported = False
                        End If
                    End If
                ElseIf i.name.Equals("Loan Number") Then
                    If ccM.LOANNO <> String.Empty Then
                        i.fieldValue = ccM.LOANNO
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Policy Effective Time") Then
                    ' Unlike the loan branch, only -1 is skipped here. An EFFTIME of 0 pads to
                    ' "000000" and is stored as "12:00 AM".
                    Dim effectiveTime = tiOwner.EFFTIME
                    If effectiveTime.ToString <> String.Empty Then
                        If tiOwner.EFFTIME.ToString <> "-1" Then
                            Dim d = tiOwner.EFFTIME.ToString
                            d = d.PadLeft(6, "0")
                            Dim time1 As New DateTime()
                            time1 = _
    DateTime.ParseExact(d, "HHmmss", CultureInfo.InvariantCulture)

                            d = time1.ToString("h:mm tt")
                            i.fieldValue = d
                            i.allowEditAfterReported = False
                        End If
                    End If
                ElseIf i.name.Equals("Policy Holder") Then
                    If ccM.LENDNAME <> String.Empty Then
                        i.fieldValue = ccM.LENDINSURE & ccM.LENDATTMNT
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.name.Equals("Borrowers") Then
                    If ccM.BNAMESJOIN <> String.Empty Then
                        i.fieldValue = ccM.BNAMESJOIN
                        i.allowEditAfterReported = False
                    End If
                ElseIf i.key.Equals("Reissue_PriorPolicyLiabilityAmount") Then
                    i.fieldValue = uxPriorLiabilityAmount.Value
                    i.allowEditAfterReported = False
                Else
                    i.allowEditAfterReported = True
                End If
            End If
        Next


    End Sub


    ''' <summary>
    ''' Adds the endorsement picked in the combo box. The "Please Select" placeholder and an empty
    ''' selection are ignored.
    ''' </summary>
    Private Sub btnAddEndorsements_Click(sender As Object, e As EventArgs) Handles btnAddEndorsements.Click
        Dim selectedEndorsement As Jackets.JacketOptionEndorsement
        If uxEndorsements.SelectedItem Is Nothing OrElse uxEndorsements.Text.Contains("Please Select") Then
            Exit Sub
        End If

        If uxEndorsements.Text.Contains("Please Select") Then
            Exit Sub
        End If
        selectedEndorsement = uxEndorsements.SelectedItem.DataBoundItem
        ' A fee of 0 means no file premium, so the endorsement's own flat fee or a computed
        ' premium is used.
        AddEndorsementFidelity(selectedEndorsement, 0)
        Try
            ' Both grids are rebound because the endorsement and liability lists grew in place.
            ' Any binding error is shown in a message box instead of being thrown.
            rgEndorsements.DataSource = Nothing
            rgEndorsements.DataSource = completeEndorsements
            rgEndorsements.MasterTemplate.Templates(0).DataSource = Nothing
            rgEndorsements.MasterTemplate.Templates(0).DataSource = addtlLiablity
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Builds a complete endorsement from an offered one and appends it to completeEndorsements.
    ''' Any additional-liability rows go to addtlLiablity. A fee above 0 is a premium already on the
    ''' file.
    ''' </summary>
    Private Sub AddEndorsementFidelity(endo As Jackets.JacketOptionEndorsement, fee As Decimal)
        Dim complete = New Jackets.completeEndorsement
        complete = endo.setAsCompleteEndorsement
        ' defaultValue records the service's flat fee when a flat fee applies, and otherwise the
        ' net fee.
        If complete.flatFeeApplicable Then
            complete.defaultValue = complete.flatFee
        Else
            complete.defaultValue = complete.netFee
        End If

        complete.AddtlLiability = New List(Of Jackets.Field)

        ' For endorsements with additional liability, the underwriter fields are fetched for the
        ' current form and endorsement. Each field is tagged with the endorsement code through
        ' setAsField, so the grid relation shows it under the right row.
        If endo.additionalLiability Then
            Dim req = New With {.agentNumber = agent.agentNumber, .jacketType = jacketType, .propertyType = propertyTYpe, .effectiveDate = effectiveDate, .formCode = CType(uxFormSelection.SelectedItem.DataBoundItem, Form).formCode, .emailAddress = creds.userName, .endorsementCode = endo.endorsementCode, .userToken = userInfo.user_token}
            Dim liablityOptions = JsonConvert.DeserializeObject(Of List(Of Jackets.EndorsementFields))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Fidelity/CPLJacket/GetUnderwriterOptions", JsonConvert.SerializeObject(req)))
            For Each i In liablityOptions
                addtlLiablity.Add(i.setAsField(endo.endorsementCode))
            Next

        End If


        ' When a positive flat fee applies, value becomes the file fee if one was given, else the
        ' flat fee. For example, a flat fee of 25 added by button gives a value of 25, and a file
        ' fee of 40 gives 40. Otherwise flatFee becomes the file fee if positive, else the current
        ' value.
        If complete.flatFeeApplicable AndAlso complete.flatFee > 0 Then

            If fee = 0 Then
                complete.value = complete.flatFee
            Else
                complete.value = fee
            End If
        Else

            If fee > 0 Then
                complete.flatFee = fee
            Else
                complete.flatFee = complete.value
            End If

        End If

        ' For clientId 16, and only when no file fee was given, the fee is 10 percent of a premium
        ' base chosen by phrases in the lower-cased description, with a floor of 50. Surrounding
        ' spaces are part of each match, so " nse " does not match inside a longer word.
        If clientId = 16 Then
            If fee = 0 Then
                Const min As Decimal = 50
                Dim description = complete.description.ToLower
                Dim totalPremiumAmount As Decimal = 0
                If description.Contains(" nse ") OrElse description.Contains("navigational servitude") Then

                    ' The base is the lender and owner premiums combined. For example, 800 + 1200
                    ' = 2000 gives 200. A sum of 300 gives 30, which is raised to 50.
                    Dim til = tiLender.PREMIUM
                    Dim tiO = tiOwner.PREMIUM
                    Dim totPremium = til + tiO
                    totalPremiumAmount = totPremium * 0.1
                    If totalPremiumAmount < min Then totalPremiumAmount = min
                ElseIf description.Contains(" 9-06 ") OrElse (description.Contains("2006") AndAlso description.Contains(" 9 ")) Then
                    ' The base is the total premium minus the total reissue premium on both
                    ' records. For example, (2000 - 500) * 0.1 = 150.
                    Dim ti = tiLender.PREMIUM + tiOwner.PREMIUM
                    Dim ti2 = tiLender.REISSUEPRM + tiOwner.REISSUEPRM
                    Dim netPremium = ti - ti2
                    totalPremiumAmount = netPremium * 0.1
                    If totalPremiumAmount < min Then totalPremiumAmount = min
                ElseIf description.Contains(" 9.2 ") AndAlso description.Contains("owners") Then
                    ' The base is the owner premium less the owner reissue premium.
                    Dim ownerPremium = tiOwner.PREMIUM
                    Dim reissuePremium = tiOwner.REISSUEPRM
                    Dim totPremium = ownerPremium - reissuePremium
                    totalPremiumAmount = totPremium * 0.1
                    If totalPremiumAmount < min Then totalPremiumAmount = min
                ElseIf description.Contains(" 9.1 ") AndAlso description.Contains("owners") Then
                    Dim tiO = tiOwner.PREMIUM
                    Dim tiR = tiOwner.REISSUEPRM
                    Dim totPremium = tiO - tiR
                    totalPremiumAmount = totPremium * 0.1
                    If totalPremiumAmount < min Then totalPremiumAmount = min
                Else
                    ' Endorsements matching no phrase get the minimum of 50.
                    totalPremiumAmount = min
                End If
                ' Every branch above ends at 50 or more, so this is always true. The amount goes
                ' to value for flat-fee endorsements and to flatFee otherwise.
                If totalPremiumAmount > 0 Then
                    If complete.flatFeeApplicable Then
                        complete.value = totalPremiumAmount
                    Else
                        complete.flatFee = totalPremiumAmount
                    End If

                End If
            End If
        End If

        ' Creates the list when this method runs before the form-selection handler has set it.
        If completeEndorsements Is Nothing Then
            completeEndorsements = New List(Of Jackets.completeEndorsement)
        End If

        completeEndorsements.Add(complete)


    End Sub

End Class
