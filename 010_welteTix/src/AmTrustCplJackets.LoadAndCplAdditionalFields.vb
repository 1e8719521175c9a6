' Loads a closing file's CPL and policy-jacket options from an underwriter web API into the form
' and lets the user void existing orders. On load the form reads the file's master and property
' records, whose state and sale price the transaction-type, policy-type and endorsement requests
' put into their URLs. Jacket policy types are fetched for the chosen transaction and property
' types, and that fetch then runs the endorsement fetch with the same selections. CPL additional
' fields are fetched per letter type, kept in a shared field, rendered as an HTML form in an
' embedded browser, and later read back from that browser by field name. Each Get lookup is a GET
' that expects a JSON array and shows any failure in a message box.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports Telerik.WinControls

Partial Public Class AmTrustCplJackets
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' Runs once when the form loads; Args(1) is used both in the window title and as the record
    ''' key, and Args(2) with DbEngine builds the data-access objects.
    ''' </summary>
    Private Sub SytatoCplJackets_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        PictureBox1.SizeMode = PictureBoxSizeMode.Normal
        PictureBox1.Image = My.Resources.amtrust_logo_250

        ' Trim only affects the title; the untrimmed Args(1) is still what GetRecord receives
        ' below.
        Me.Text = "Services Gateway - " + "CPL / Jackets (AmTrust)" & " - " & Args(1).Trim

        ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")

        '' Setup the toolbar.
        uxUser.Text = Creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = DocsInCloud.ToString
        ' The cloud document count is written to uxDocsInCloud, but its label, separator and value
        ' are all collapsed, so it never shows in this form's toolbar.
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        '' Setup the partner login.
        If btnCredentials.Visible = False Then
            ' Partner login elements are hidden together when btnCredentials is hidden; otherwise
            ' the partner login shows the collaboration user name from CredsCollab.
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
        End If


        ' Both records must be loaded before GetTransactionTypes runs, because its URL reads
        ' entProperty.PROPSTATE; the jacket lookups later also read entCcMaster.SALESPRICE.
        entCcMaster = New CcMasterDAL(Args(2), DbEngine).GetRecord(Args(1))
        entProperty = New PropertyDAL(Args(2), DbEngine).GetRecord(Args(1), 1)


        ' The form starts in CPL mode; uxOrdersGridView_CommandCellClick checks this same toggle
        ' to choose CPL cancellation over jacket cancellation.
        uxCPLRadioButton.ToggleState = Enumerations.ToggleState.On

        GetPropertyTypes()
        GetTransactionTypes()

    End Sub


    ''' <summary>
    ''' Fills the endorsement grid for the current state, sale price, transaction type and property
    ''' type; called at the end of GetJacketPolicyTypes so endorsements follow the same selections.
    ''' </summary>
    Private Sub GetEndorsements()
        Try
            ' The state name is converted to initials and only the email is URL-escaped; the sale
            ' price and the two selected IDs are concatenated as they are.
            Dim url As String = APIFunctions.MakeRequestPath("Underwriter/Amtrust/Jacket/GetEndorsements?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId & "&salePrice=" & entCcMaster.SALESPRICE & "&transactionTypeId=" & uxJacketTransactionTypeRadDropDownList.SelectedValue & "&propertyTypeId=" & uxJacketPropertyTypeRadDropDownList.SelectedValue)
            Dim request As WebRequest = WebRequest.Create(url)
            request.Method = "Get"
            ' 60000 ms gives each call a 60-second limit; a timeout or a non-success HTTP status
            ' makes GetResponse throw, which lands in the catch below.
            request.Timeout = 60000
            request.ContentType = "application/json"

            ' MaxJsonLength is raised to Int32.MaxValue so a large response array is not rejected
            ' by the serializer's default size limit.
            Dim jsonSerializer As JavaScriptSerializer = New JavaScriptSerializer() With {
                .MaxJsonLength = Int32.MaxValue
            }
            Dim loanEndorsementModels As List(Of EndorsementModel) = Nothing
            Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseReadString As String = responseReader.ReadToEnd()
                loanEndorsementModels = jsonSerializer.Deserialize(Of List(Of EndorsementModel))(responseReadString)
            End Using

            ' The grid is rebound only after a successful read and parse, so on failure it keeps
            ' its previous rows.
            uxJacketEndorsementsRadGridView.DataSource = loanEndorsementModels
        Catch ex As Exception
            MessageBox.Show("Could Not load Endorsements" & vbNewLine & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Refreshes the owner and loan policy dropdowns for the selected transaction and property
    ''' types, then reloads endorsements.
    ''' </summary>
    Private Sub GetJacketPolicyTypes()
        Try
            ' Without both selections there is nothing to query, so the dropdowns and the
            ' endorsement grid are left as they were.
            If uxJacketTransactionTypeRadDropDownList.SelectedValue Is Nothing Or uxJacketPropertyTypeRadDropDownList.SelectedValue Is Nothing Then Exit Sub
            Dim url As String = APIFunctions.MakeRequestPath("Underwriter/Amtrust/Jacket/GetPolicyTypes?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId & "&salePrice=" & entCcMaster.SALESPRICE & "&transactionTypeId=" & uxJacketTransactionTypeRadDropDownList.SelectedValue & "&propertyTypeId=" & uxJacketPropertyTypeRadDropDownList.SelectedValue)
            Dim request As WebRequest = WebRequest.Create(url)
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jsonSerializer As JavaScriptSerializer = New JavaScriptSerializer() With {
                .MaxJsonLength = Int32.MaxValue
            }
            Dim textValueModels As List(Of TextValueModel) = Nothing
            Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseReadString As String = responseReader.ReadToEnd()
                textValueModels = jsonSerializer.Deserialize(Of List(Of TextValueModel))(responseReadString)
            End Using

            ' Results are split on the exact, case-sensitive Group text; items whose Group is
            ' neither "OWNER" nor "LOAN" are dropped. If the body parses to Nothing, FindAll
            ' throws and the catch reports it.
            Dim ownerTextValueModels = textValueModels.FindAll(Function(p) p.Group = "OWNER")

            Dim loanTextValueModels = textValueModels.FindAll(Function(p) p.Group = "LOAN")


            ' An empty group clears and hides its dropdown and label; for example, a response with
            ' only LOAN items leaves just the loan policy dropdown visible.
            If ownerTextValueModels.Count > 0 Then
                uxJacketOwnersPolicyRadDropDownList.DisplayMember = "Text"
                uxJacketOwnersPolicyRadDropDownList.ValueMember = "Value"
                uxJacketOwnersPolicyRadDropDownList.DataSource = ownerTextValueModels
                uxJacketOwnersPolicyRadLabel.Visible = True
                uxJacketOwnersPolicyRadDropDownList.Visible = True
            Else
                uxJacketOwnersPolicyRadDropDownList.DataSource = Nothing
                uxJacketOwnersPolicyRadDropDownList.Visible = False
                uxJacketOwnersPolicyRadLabel.Visible = False
            End If

            If loanTextValueModels.Count > 0 Then
                uxJacketLoanPolicyRadDropDownList.DisplayMember = "Text"
                uxJacketLoanPolicyRadDropDownList.ValueMember = "Value"
                uxJacketLoanPolicyRadDropDownList.DataSource = loanTextValueModels
                uxJacketLoanPolicyRadLabel.Visible = True
                uxJacketLoanPolicyRadDropDownList.Visible = True
            Else
                uxJacketLoanPolicyRadDropDownList.DataSource = Nothing
                uxJacketLoanPolicyRadDropDownList.Visible = False
                uxJacketLoanPolicyRadLabel.Visible = False
            End If

            ' Runs only after both dropdowns are bound; endorsement failures are reported by
            ' GetEndorsements itself, not by this catch.
            GetEndorsements()
        Catch ex As Exception
            MessageBox.Show("Could Not load Jacket Policy Types" & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Fetches the extra input fields required for the selected CPL letter type and renders them;
    ''' with no letter type selected nothing is fetched and the previous form stays.
    ''' </summary>
    Private Sub GetCPLAdditionalFields()
        Try
            If Not uxCplLetterTypes.SelectedValue Is Nothing Then
                Dim url As String = APIFunctions.MakeRequestPath("Underwriter/Amtrust/CPL/GetCPLAdditionalFields?emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId & "&cplType=" & uxCplLetterTypes.SelectedValue)
                Dim request As WebRequest = WebRequest.Create(url)
                request.Method = "Get"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim jsonSerializer As JavaScriptSerializer = New JavaScriptSerializer() With {
                    .MaxJsonLength = Int32.MaxValue
                }
                Dim formFieldModels As List(Of FormFieldModel) = Nothing
                Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                    Dim responseReadString As String = responseReader.ReadToEnd()
                    formFieldModels = jsonSerializer.Deserialize(Of List(Of FormFieldModel))(responseReadString)
                    ' Stored in cplAdditionalFields so GetCPLAdditionalFieldsSelectedValues later
                    ' reads back the same field names rendered here.
                    cplAdditionalFields = formFieldModels
                End Using

                ' Rendering errors are rethrown by BuildCPLAdditionalFieldsHtml and end up in this
                ' method's catch.
                BuildCPLAdditionalFieldsHtml(cplAdditionalFields)
            End If
        Catch ex As Exception
            MessageBox.Show("Could Not load additional fields" & vbNewLine & ex.Message)
        End Try

    End Sub


    ''' <summary>
    ''' Reads the user's entries from the rendered HTML form, pairing each stored field name with
    ''' that element's value attribute; returns an empty list when no fields have been loaded.
    ''' </summary>
    Private Function GetCPLAdditionalFieldsSelectedValues() As List(Of NameValue)
        Dim oDoc As HtmlDocument = WebBrowser1.Document
        Dim listCPLAdditionalFields As New List(Of NameValue)
        If cplAdditionalFields IsNot Nothing Then
            For Each field As FormFieldModel In cplAdditionalFields
                Dim cplAdditionalFieldValue As New NameValue
                ' All.Item looks elements up by name or id, so fields not present in the current
                ' document are skipped rather than returned with blank values.
                If oDoc.All.Item(field.Name) IsNot Nothing Then
                    Dim selectedValue As String = oDoc.All.Item(field.Name).GetAttribute("value")
                    cplAdditionalFieldValue.Name = field.Name
                    cplAdditionalFieldValue.Value = selectedValue
                    listCPLAdditionalFields.Add(cplAdditionalFieldValue)
                    ' Besides returning the value, reading the form records the SuccessorLanguage
                    ' entry in selectedSuccessorLanguage.
                    If field.Name = "SuccessorLanguage" Then
                        selectedSuccessorLanguage = cplAdditionalFieldValue.Value
                    End If
                End If

            Next
        End If

        Return listCPLAdditionalFields
    End Function

    ''' <summary>
    ''' Writes the field list as an HTML table into WebBrowser1, replacing any earlier form.
    ''' </summary>
    Private Sub BuildCPLAdditionalFieldsHtml(CPLAdditionalFieldsList As List(Of FormFieldModel))
        Dim m_CPLAdditionalFieldsHtml As New System.Text.StringBuilder
        Try
            m_CPLAdditionalFieldsHtml.Append("<TABLE style=""font-family: Segoe UI; font-size: 12px;"" border=""0"" cellpadding=""3"" cellspacing=""1"">")
            Dim ListCount As Integer = CPLAdditionalFieldsList.Count
            ' The loop covers the largest even number of fields and any odd last field is written
            ' afterwards; for 5 fields RemainderAfterTwo is 1, the loop runs over indexes 0 to 3,
            ' and index 4 goes to the block after the loop.
            Dim RemainderAfterTwo As Integer = ListCount Mod 2
            Dim ListCountMinusRemainder As Integer = ListCount - RemainderAfterTwo
            Dim PreviousName As String = String.Empty
            Dim boolNameAlpha As Boolean = False
            For i As Integer = 0 To ListCountMinusRemainder - 1
                If (i < ListCount) Then
                    PreviousName = CPLAdditionalFieldsList(i).Name
                End If
                Dim ModTwo As Integer = 1 Mod 2
                If ModTwo = 1 Then
                    m_CPLAdditionalFieldsHtml.Append("<tr>")
                End If

                ' Only the field named "__ApprovedAttorneyName" gets the blank first option in
                ' BuildCPLAdditionalFieldsControls.
                boolNameAlpha = String.Equals(CPLAdditionalFieldsList(i).Name, "__ApprovedAttorneyName")

                Me.BuildCPLAdditionalFieldsControls(CPLAdditionalFieldsList(i), boolNameAlpha, m_CPLAdditionalFieldsHtml)

                If ModTwo = 2 OrElse ListCount = i OrElse (i > 0 AndAlso PreviousName.ToLower <> CPLAdditionalFieldsList(i).Name.ToLower) Then
                    m_CPLAdditionalFieldsHtml.Append("</tr>")
                End If
            Next

            ' The odd last field gets a row of its own: its label and control cells followed by an
            ' empty two-column cell.
            If RemainderAfterTwo > 0 Then
                boolNameAlpha = String.Equals(CPLAdditionalFieldsList(ListCount - 1).Name, "__ApprovedAttorneyName")
                m_CPLAdditionalFieldsHtml.Append("<tr>")
                Me.BuildCPLAdditionalFieldsControls(CPLAdditionalFieldsList(ListCount - 1), boolNameAlpha, m_CPLAdditionalFieldsHtml)
                m_CPLAdditionalFieldsHtml.Append("<td colspan=""2""/>")
                m_CPLAdditionalFieldsHtml.Append("</tr>")
            End If

            m_CPLAdditionalFieldsHtml.Append("</TABLE>")
            ' Navigating to about:blank and then calling OpenNew discards the previous form before
            ' the new markup is written.
            WebBrowser1.Navigate("about:blank")
            WebBrowser1.Document.OpenNew(False)
            WebBrowser1.Document.Write(m_CPLAdditionalFieldsHtml.ToString)
            WebBrowser1.Refresh()
        Catch ex As Exception
            ' Exceptions pass up to GetCPLAdditionalFields, which shows them in a message box.
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Appends one label cell and one control cell for a field: a text input when it has no
    ''' options, otherwise a dropdown. Names, labels and option text are HTML-encoded before going
    ''' into attributes or text.
    ''' </summary>
    Private Sub BuildCPLAdditionalFieldsControls(field As FormFieldModel, BlankSelectValue As Boolean, m_CPLAdditionalFieldsHtml As System.Text.StringBuilder)
        Try
            Dim encodedName As String = WebUtility.HtmlEncode(field.Name)
            Dim encodedLabel As String = WebUtility.HtmlEncode(field.Label)
            If field.Options Is Nothing OrElse field.Options.Count = 0 Then 'display input control :
                m_CPLAdditionalFieldsHtml.Append("<td>")
                ' The white span of spaces acts as a left indent before the label text.
                m_CPLAdditionalFieldsHtml.Append("<span style='Color:white'>  </span>" & encodedLabel)
                m_CPLAdditionalFieldsHtml.Append("</td>")
                m_CPLAdditionalFieldsHtml.Append("<td>")
                ' Only the field labelled "Settlement Date" is prefilled, with the file's
                ' CLOSEDATE as text; every other text input starts empty.
                If field.Label = "Settlement Date" Then
                    m_CPLAdditionalFieldsHtml.Append("<input type=""text"" name=""" + encodedName + """ title=""" + encodedLabel + """ value=""" & WebUtility.HtmlEncode(Convert.ToString(entCcMaster.CLOSEDATE)) & """ style=""width:230px""/>")
                Else
                    m_CPLAdditionalFieldsHtml.Append("<input type=""text"" name=""" + encodedName + """ title=""" + encodedLabel + """ value="""" style=""width:230px""/>")
                End If
                m_CPLAdditionalFieldsHtml.Append("</td>")
            Else 'Display Dropdownlist  control :
                m_CPLAdditionalFieldsHtml.Append("<td>")
                m_CPLAdditionalFieldsHtml.Append("<span style='Color:white'>  </span>" & encodedLabel)
                m_CPLAdditionalFieldsHtml.Append("</td>")
                m_CPLAdditionalFieldsHtml.Append("<td>")
                ' The select gets both name and id, while text inputs get only name;
                ' GetCPLAdditionalFieldsSelectedValues finds either by that value.
                m_CPLAdditionalFieldsHtml.Append("<select name=""" + encodedName + """ id=""" + encodedName + """ style=""width:230px""/>")
                Dim indexCount As Integer = 0
                For Each v As TextValueModel In field.Options
                    ' With BlankSelectValue set, the first option is written as "None" with an
                    ' empty value in place of its own text and value, so options A, B, C show as
                    ' None, B, C.
                    If indexCount = 0 And BlankSelectValue Then
                        m_CPLAdditionalFieldsHtml.Append("<option value=""" & String.Empty & """>None</option>")
                    Else
                        m_CPLAdditionalFieldsHtml.Append("<option value=""" & WebUtility.HtmlEncode(Convert.ToString(v.Value)) & """>" & WebUtility.HtmlEncode(Convert.ToString(v.Text)) & "</option>")
                    End If
                    indexCount += 1
                Next
                m_CPLAdditionalFieldsHtml.Append("</select>")
                m_CPLAdditionalFieldsHtml.Append("</td>")
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub

    ''' <summary>
    ''' Handles command cells in the orders grid; every click first stores the row's record in
    ''' SelCPL, and only the Void column then acts on it.
    ''' </summary>
    Private Sub uxOrdersGridView_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOrdersGridView.CommandCellClick

        ''### Setting the global variable "SelCPL" so I have all aspects of the selected CPL/Jacket.
        SelCPL = DirectCast(e.Row.DataBoundItem, ccLink.tblCPLJacket)

        Dim commandcellname As String = e.Column.Name
        ''### If the Void button is pushed.
        If commandcellname = "Void" Then
            Dim closingResponse As ClosingStatusResponse = Nothing
            Dim policyResponse As PolicyStatusResponse = Nothing

            ''### If this is a CPL.
            If uxCPLRadioButton.ToggleState = Telerik.WinControls.Enumerations.ToggleState.On Then
                ' A CPL void counts as done only when the API's ClosingStatus is exactly
                ' "CplCanceled"; only then is the local record marked Void and its document made
                ' inactive.
                closingResponse = JsonConvert.DeserializeObject(Of ClosingStatusResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Underwriter/Amtrust/CPL/CancelAmtrustCPL?OrderID=" + SelCPL.PolicyId + "&note=" & "Void" + "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" + ClientId.ToString, ""))
                If closingResponse IsNot Nothing AndAlso closingResponse.ClosingStatus = "CplCanceled" Then
                    Using lg As New ccLink.TelteNexClient
                        lg.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(CcMasterId, ClientId, SelCPL.Id, "Void")
                        lg.UpdateTblDocumentMakeDocumentActiveOrInactive(SelCPL.DocumentId, ClientId, False)
                        MsgBox(SelCPL.CPLorJacket & " Voided Successfully", MsgBoxStyle.Information, "Void")
                    End Using
                    ' Each BackgroundWorker reloads its list only if it is idle; if one is still
                    ' running, its refresh is skipped for this void.
                    If CplJacketsOrdersThread.IsBusy <> True Then ' Start the asynchronous operation.
                        CplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ''' Starts the BackgroundWorker in the DocumentThread.
                    If CplJacketDocumentsThread.IsBusy <> True Then ' Start the asynchronous operation.
                        CplJacketDocumentsThread.RunWorkerAsync()
                    End If
                    ''### Clearing out the SelCPL Shared variable.
                    SelCPL = Nothing
                Else
                    ' On failure SelCPL is left holding the clicked row.
                    MsgBox("CPL " + SelCPL.PolicyNumber + " could Not be Voided", MsgBoxStyle.Critical, "Void")
                End If
                ''### If this is a Jacket.
            Else
                ' A jacket void counts as done locally when PolicyStatus is "VoidRequested".
                policyResponse = JsonConvert.DeserializeObject(Of PolicyStatusResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Underwriter/Amtrust/PolicyJacket/CancelAmtrustJacket?OrderID=" + SelCPL.PolicyId + "&note=" & "Void" + "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" + ClientId.ToString, ""))
                If policyResponse IsNot Nothing AndAlso policyResponse.PolicyStatus = "VoidRequested" Then
                    Using lg As New ccLink.TelteNexClient
                        ' All jackets for this file and Partner are fetched so every row sharing
                        ' the clicked jacket's PolicyId is voided together; if rows 7 and 8 both
                        ' carry PolicyId P and row 7 is clicked, both are marked Void and both
                        ' documents made inactive.
                        voidorders = lg.GetJacketsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).ToList

                        Dim selectedJacket As ccLink.tblCPLJacket = voidorders.Where(Function(i) i.Id = SelCPL.Id).FirstOrDefault
                        voidorders = voidorders.Where(Function(i) i.PolicyId = selectedJacket.PolicyId).ToList

                        For Each siblingorder In voidorders
                            lg.UpdateTblCPLJacketByCCMasterIDAndCPLJacketID(CcMasterId, ClientId, siblingorder.Id, "Void")
                            lg.UpdateTblDocumentMakeDocumentActiveOrInactive(siblingorder.DocumentId, ClientId, False)
                        Next
                        MsgBox(SelCPL.CPLorJacket & " Voided Successfully", MsgBoxStyle.Information, "Void")
                    End Using
                    If CplJacketsOrdersThread.IsBusy <> True Then ' Start the asynchronous operation.
                        CplJacketsOrdersThread.RunWorkerAsync()
                    End If
                    ''' Starts the BackgroundWorker in the DocumentThread.
                    If CplJacketDocumentsThread.IsBusy <> True Then ' Start the asynchronous operation.
                        CplJacketDocumentsThread.RunWorkerAsync()
                    End If
                    ''### Clearing out the SelCPL Shared variable.
                    SelCPL = Nothing
                Else
                    MsgBox("PolicyJacket " + SelCPL.PolicyNumber + " could Not be Voided", MsgBoxStyle.Critical, "Void")
                End If
            End If


        End If

    End Sub

    ''' <summary>
    ''' Loads transaction types for the property's state into uxTransactionTypeDropDown, showing
    ''' Name and storing Value; it needs entProperty, so it runs after the Load handler has read the
    ''' records.
    ''' </summary>
    Private Sub GetTransactionTypes()
        Try
            Dim url As String = APIFunctions.MakeRequestPath("Underwriter/Amtrust/TitleSearch/GetTransactionTypes?stateCode=" & StateRoutinesClass.StateNameToInitials(entProperty.PROPSTATE) & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&ClientID=" & ClientId)
            Dim request As WebRequest = WebRequest.Create(url)
            request.Method = "Get"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim jsonSerializer As JavaScriptSerializer = New JavaScriptSerializer() With {
                .MaxJsonLength = Int32.MaxValue
            }
            Dim nameValues As List(Of NameValue) = Nothing
            Using responseReader As New StreamReader(request.GetResponse().GetResponseStream())
                Dim responseReadString As String = responseReader.ReadToEnd()
                nameValues = jsonSerializer.Deserialize(Of List(Of NameValue))(responseReadString)
            End Using

            uxTransactionTypeDropDown.DisplayMember = "Name"
            uxTransactionTypeDropDown.ValueMember = "Value"
            uxTransactionTypeDropDown.DataSource = nameValues
        Catch ex As Exception
            MessageBox.Show("Could Not load Transaction Types" & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
