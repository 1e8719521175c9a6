' Runs the order side of a form for CPL letters and policy jackets. It loads the firm, office and
' underwriter lists, collects what was entered for a letter or jacket, posts it through
' APIFunctions.CallBrariZaAPI, uploads the returned documents and records the order. Background
' workers carry the slow calls, and each is started only when it is not already busy. bLoading
' keeps selection handlers quiet while lists are bound. The chain runs: the firm load completes,
' an office is chosen, the initialize worker loads the types, an order button builds the request
' with OrderRequest, and PlaceOrder sends it. It also renders the underwriting request through an
' embedded XSLT.
Imports Newtonsoft.Json
Imports System.Xml
Imports System.Xml.Xsl
Imports System.Reflection
Imports System.IO
Imports welteTix.ccLink

Partial Public Class JALROVIOCplJackets
    Inherits Telerik.WinControls.UI.RadForm


    ''' <summary>
    ''' Walks every element inside the "Endorsements" element of the wbEndorsements page and appends
    ''' what was entered to the caller's list. Filled text inputs become id=value pairs. Checked
    ''' radios become id="CHECKED". Trimmed, non-empty textareas are keyed by their Name. Checked
    ''' checkboxes are merged into one "Endorsements" pair of comma-joined ids. Example: checkboxes
    ''' E1 and E3 checked and text input T1 = "5" append Endorsements="E1,E3" and then T1="5".
    ''' </summary>
    Private Sub GetEndorsementValues(ByVal namedValues As List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE))
        Try

            Dim _selectedValuesArray As New System.Text.StringBuilder
            Dim oStandardEndorsements As New List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE)

            ' With no page loaded yet, the caller's list is left untouched.
            Dim wbDoc = wbEndorsements.Document
            If wbDoc Is Nothing Then Exit Sub

            Dim elementById = wbDoc.GetElementById("Endorsements")

            For Each el As HtmlElement In elementById.All

                ' The tag name is compared lower-cased, but the type attribute must match exactly.
                If el.TagName.ToLower() = "input" Then
                    If el.GetAttribute("type") = "text" Then
                        Dim textValue As String = el.GetAttribute("value")
                        If Not textValue Is Nothing AndAlso textValue.Length > 0 Then
                            Dim oAgentNetNameValue As New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE
                            oAgentNetNameValue.name = el.Id
                            oAgentNetNameValue.value = textValue

                            oStandardEndorsements.Add(oAgentNetNameValue)
                        End If
                    ElseIf el.GetAttribute("type") = "checkbox" Then
                        ' GetAttribute returns the checked state as the text "True", so the
                        ' comparison is against that string.
                        If el.GetAttribute("CHECKED") = "True" Then
                            ' The comma goes only between ids, so one checked box gives "E1" with
                            ' no separator.
                            If _selectedValuesArray.Length > 0 Then
                                _selectedValuesArray.Append(",")
                            End If

                            _selectedValuesArray.Append(el.Id)

                        End If
                    ElseIf el.GetAttribute("type") = "radio" Then
                        If el.GetAttribute("CHECKED") = "True" Then
                            Dim val = New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE() With
                                         {.name = el.Id, .value = "CHECKED"}
                            oStandardEndorsements.Add(val)

                        End If
                    End If
                ElseIf el.TagName.ToLower() = "textarea" Then
                    If Not el.InnerText Is Nothing Then
                        Dim textAreaVal As String = el.InnerText.Trim
                        If Not textAreaVal Is Nothing AndAlso textAreaVal.Length > 0 Then
                            Dim oAgentNetNameValue As New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE
                            ' Textareas are keyed by Name while inputs are keyed by Id, so the
                            ' page must give each textarea a name.
                            oAgentNetNameValue.name = el.Name
                            oAgentNetNameValue.value = textAreaVal

                            oStandardEndorsements.Add(oAgentNetNameValue)

                        End If
                    End If
                End If
            Next

            ' The merged checkbox pair is added before the other collected values, so it always
            ' comes first in namedValues.
            If _selectedValuesArray.ToString.Length > 0 Then
                Dim oAgentNetNameValue As New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE
                oAgentNetNameValue.name = "Endorsements"
                oAgentNetNameValue.value = _selectedValuesArray.ToString
                namedValues.Add(oAgentNetNameValue)

            End If

            If oStandardEndorsements.Count > 0 Then
                For Each oemv As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE In oStandardEndorsements
                    namedValues.Add(oemv)
                Next


            End If

        Catch ee As Exception
            Throw ee
        Finally
            ' Finally resets the cursor whether the walk finished or threw.
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub


    ''' <summary>
    ''' Shared by the office and underwriter lists. If either has no selection, or the office is the
    ''' "-1" placeholder, both type lists are emptied. Otherwise the initialize worker is started. A
    ''' change made while that worker runs starts no second run.
    ''' </summary>
    Private Sub uxOffice_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxUnderwriter.SelectedIndexChanged, uxOffice.SelectedIndexChanged
        If Not bLoading Then
            If uxOffice.SelectedItem Is Nothing OrElse uxUnderwriter.SelectedItem Is Nothing OrElse uxOffice.SelectedValue = "-1" Then
                uxJacketTypes.DataSource = Nothing
                uxLetterType.DataSource = Nothing
                Exit Sub
            End If
            If Not _cplInitializeThread.IsBusy Then
                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()
                _cplInitializeThread.RunWorkerAsync()
            End If

        End If
    End Sub

    ' when UCPL credentials clicked and user successfully loggedin then initializeForm is called  to reload cpl jackets orders when UCPL username has been changed
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click, btnCredsCPL.Click
        ' The label is cleared first so it stays blank if authentication fails. Only a Result of 0
        ' fills it and reloads the form.
        uxPartnerLogin.Text = String.Empty
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        ' This result replaces the one from the change call, so only the fresh authentication
        ' decides what follows.
        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, partner)

        If Not credsCollab Is Nothing AndAlso credsCollab.Result = 0 Then
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
            If Not _cplInitializeThread.IsBusy Then
                uxInitializeWaitingBar.Visible = True
                uxInitializeWaitingBar.StartWaiting()
                _cplInitializeThread.RunWorkerAsync()
            End If

        End If
    End Sub

    Private Sub btnRemit_Click(sender As Object, e As EventArgs) Handles btnRemit.Click
    End Sub

    ''' <summary>
    ''' Builds a one-line address from the CPL fields when checked, otherwise from the lender
    ''' fields, joined by single spaces. The second street line is included only when it is
    ''' non-empty. Example: name "A", street "1 Main", city "X", state "MO", zip "1" give "A 1 Main
    ''' X MO 1".
    ''' </summary>
    Private Sub UseCPLAddress_ToggleStateChanged(sender As Object, args As Telerik.WinControls.UI.StateChangedEventArgs) Handles ckUseCPLAddress.ToggleStateChanged
        Dim cb As Telerik.WinControls.UI.RadCheckBox = CType(sender, Telerik.WinControls.UI.RadCheckBox)
        Dim address As String = String.Empty
        If cb.Checked Then
            If String.IsNullOrEmpty(ccm.CPLSTRET2) Then
                address = String.Format("{0} {1} {2} {3} {4}", ccm.CPLNAME, ccm.CPLSTRET1, ccm.CPLCITY, ccm.CPLSTATE, ccm.CPLZIP)
            Else
                address = String.Format("{0} {1} {2} {3} {4} {5}", ccm.CPLNAME, ccm.CPLSTRET1, ccm.CPLSTRET2, ccm.CPLCITY, ccm.CPLSTATE, ccm.CPLZIP)
            End If
        Else
            If String.IsNullOrEmpty(ccm.LENDSTRET2) Then
                address = String.Format("{0} {1} {2} {3} {4}", ccm.LENDNAME, ccm.LENDSTRET1, ccm.LENDCITY, ccm.LENDSTATE, ccm.LENDZIP)
            Else
                address = String.Format("{0} {1} {2} {3} {4} {5}", ccm.LENDNAME, ccm.LENDSTRET1, ccm.LENDSTRET2, ccm.LENDCITY, ccm.LENDSTATE, ccm.LENDZIP)
            End If
        End If
        txtCPLAddress.Text = address
    End Sub

    ''' <summary>
    ''' Closing is refused while the orders, documents or initialize worker is running. The
    ''' firm/office worker is not checked.
    ''' </summary>
    Private Sub JALROVIOCplJackets_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _cplJacketsOrdersThread.IsBusy OrElse _cplJacketDocumentsThread.IsBusy OrElse _cplInitializeThread.IsBusy Then
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' All three address and save controls are first turned off and cleared. They come back only
    ''' for the "Lender on File" item, whose value is Nothing. Unchecking ckUseCPLAddress when it
    ''' was checked runs its toggle handler, which writes the lender address into txtCPLAddress.
    ''' </summary>
    Private Sub uxLenderParty_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxLenderParty.SelectedIndexChanged
        ckUseCPLAddress.Enabled = False
        txtCPLAddress.Enabled = False
        ckUseCPLAddress.Checked = False
        clSavetoAgentNet.Enabled = False
        clSavetoAgentNet.Checked = False
        If Not uxLenderParty.SelectedItem Is Nothing Then
            If uxLenderParty.SelectedValue Is Nothing Then
                ckUseCPLAddress.Enabled = True
                txtCPLAddress.Enabled = True
                clSavetoAgentNet.Enabled = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the list after the dialog closes, with "Lender on File" (value Nothing) at index 0
    ''' and any chosen lender at index 1. Setting SelectedIndex runs
    ''' uxLenderParty_SelectedIndexChanged. OrderRequest reads the Nothing value as "use the file's
    ''' lender".
    ''' </summary>
    Private Sub uxLenders_Click(sender As Object, e As EventArgs) Handles uxLenders.Click
        Dim dlg As New JALROVIOLender
        dlg.myLenders = myLenders
        dlg.ShowDialog()
        uxLenderParty.Items.Clear()
        uxLenderParty.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Lender on File", Nothing))
        If Not dlg.SelectedLender Is Nothing Then
            uxLenderParty.Items.Add(New Telerik.WinControls.UI.RadListDataItem(dlg.SelectedLender.PartyName, dlg.SelectedLender))
            uxLenderParty.SelectedIndex = 1
        Else
            uxLenderParty.SelectedIndex = 0
        End If
        dlg.Dispose()
        dlg = Nothing
    End Sub


    ''' <summary>
    ''' Set when a firm is picked while the office worker is busy. The completed handler clears it
    ''' and loads again for the firm chosen at that time.
    ''' </summary>
    Private _firmPickedWhileLoading As Boolean

    ' when selecting new item from Firm dropdown list then offices will build again against selected firm's InternalOrgId
    Private Sub UxFirm_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles UxFirm.SelectedIndexChanged

        ' bLoading blocks the completed handler's own UxFirm.SelectedValue assignment from
        ' starting another load.
        If Not UxFirm.SelectedItem Is Nothing AndAlso Not bLoading Then
            ' A firm picked while the last one's offices load gets its own load when that ends.
            If _loadFirmOfficeThread.IsBusy Then
                _firmPickedWhileLoading = True
                Return
            End If
            uxInitializeWaitingBar.StartWaiting()
            uxInitializeWaitingBar.Visible = True
            ' The argument "1" selects the office and underwriter branch of the DoWork handler.
            _loadFirmOfficeThread.RunWorkerAsync("1")
        End If
    End Sub

    ''' <summary>
    ''' Copies each key into Name and each value into Value, in the dictionary's enumeration order.
    ''' An empty dictionary gives an empty list.
    ''' </summary>
    Private Function DictionaryToNameValue(ByVal dict As Dictionary(Of String, String)) As List(Of NameValue)
        Dim list As New List(Of NameValue)
        For Each x In dict.Keys
            list.Add(New NameValue(x, dict(x)))
        Next
        Return list
    End Function

    ''' <summary>
    ''' Passes the form's credentials, firms, offices and document list to the underwriting request
    ''' dialog together with a new request. The orders are reloaded only if the dialog sets
    ''' refreshOrders.
    ''' </summary>
    Private Sub uxCreateRequest_Click(sender As Object, e As EventArgs) Handles uxCreateRequest.Click

        Dim req As New UWRSubmitRequest
        req.requestName = txtRequestName.Text()
        req.closingDate = uxClosingdateUWR.Value
        req.liablity = uxTotalLiability.Value
        Using f As New FATICUWR
            f.args = args
            f.creds = creds
            f.credsCollab = credsCollab
            f.dbEngine = dbEngine
            f.ccMasterId = ccMasterId
            f.clientId = clientId
            f.req = req
            f.firms = firms
            f.offices = offices
            f.docsInCloud = docsInCloud
            f.ShowDialog()
            If f.refreshOrders Then
                If Not _cplJacketsOrdersThread.IsBusy Then
                    uxOrdersWaitingBar.Visible = True
                    uxOrdersWaitingBar.StartWaiting()
                    _cplJacketsOrdersThread.RunWorkerAsync()
                End If
            End If
        End Using

    End Sub

    ''' <summary>
    ''' Shows the upload dialog modally, then looks up the document id by file name alone under the
    ''' file number in args(1). Example: "C:\docs\a.pdf" is looked up as "a.pdf". Any exception is
    ''' shown, and 0 is returned.
    ''' </summary>
    Private Function UploadDocument(ByVal docName As String) As Long
        Dim id As Long = 0
        Try
            Using uplDlgModal As New RadForm1()
                uplDlgModal.creds = creds
                uplDlgModal.uploadDocumentFullName = docName
                uplDlgModal.ccMasterId = ccMasterId
                uplDlgModal.clientId = clientId
                uplDlgModal.ShowDialog()
            End Using
            id = APIFunctions.GetDocumentIdByName(args(0), args(1).Trim(), Path.GetFileName(docName), creds.userName, creds.userPassword)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        Return id
    End Function


    ' refreshes the underwriting request status and reloads documents and orders
    Private Sub uxRefreshUWR_Click()
        ' The request id is the PolicyId of the first jacket bound to the orders grid.
        Dim jackets As List(Of tblCPLJacket) = CType(uxOrdersGridView.DataSource, List(Of tblCPLJacket))

        Dim params = New With {.ccMasterID = ccMasterId, .ClientID = clientId, .requestID = jackets.Item(0).PolicyId, .userName = creds.userName}
        ' On success, the documents and the orders are each reloaded if their worker is idle.
        ' Otherwise the response's ErrorMessage is shown.
        Dim data As String = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance/UWRRefreshStatus", JsonConvert.SerializeObject(params))

        Dim responseModel = JsonConvert.DeserializeObject(Of UWBRefreshResponse)(data)
        If responseModel.success Then
            If Not _cplJacketDocumentsThread.IsBusy Then
                uxDocsWaitingBar.Visible = True
                uxDocsWaitingBar.StartWaiting()
                _cplJacketDocumentsThread.RunWorkerAsync()
            End If
            If Not _cplJacketsOrdersThread.IsBusy Then
                uxOrdersWaitingBar.Visible = True
                uxOrdersWaitingBar.StartWaiting()
                _cplJacketsOrdersThread.RunWorkerAsync()
            End If
        Else
            MsgBox(responseModel.ErrorMessage, MsgBoxStyle.Critical, Text)
        End If

    End Sub

    Private Sub btnViewRequest_Click(sender As Object, e As EventArgs) Handles btnViewRequest.Click
        Try
            ' The request is serialized to XML text, which the embedded FATICUWR stylesheet turns
            ' into the HTML shown in frmViewReqResponse.
            Dim results As String = welteTix.Classes.SafeEscrow.SerializeObj(uwrReq)

            'Load the Xslt.
            Dim xslt As New XslCompiledTransform
            Dim reader As XmlReader = XmlReader.Create(Assembly.GetExecutingAssembly.GetManifestResourceStream("welteTix.FATICUWR.xslt"))

            xslt.Load(reader)

            ' With no argument list, the stylesheet's parameters keep their defaults.
            Dim RemoveHeader As XsltArgumentList = Nothing

            'Create an XmlReader for the XmlDocument.
            Dim myXmlDocReader As XmlReader
            Dim output As String
            Using sri = New StringReader(results)
                Using xri = XmlReader.Create(sri)
                    myXmlDocReader = xri
                    'Do the transform and output the results to a string.
                    Using writer = New StringWriter()
                        xslt.Transform(myXmlDocReader, RemoveHeader, writer)
                        output = writer.ToString()
                    End Using
                End Using
            End Using
            Using frm As New frmViewReqResponse
                frm.htmltoShow = output
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The firms with their offices and underwriters (argument "0") or the chosen firm's offices and
    ''' underwriters ("1"); the completed handler fills the lists from them.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _loadFirmOfficeThread.DoWork
        ' "0" fetches the firms and uses that same answer for the offices. Any other argument
        ' fetches the offices and underwriters of the firm selected in UxFirm. The offices field
        ' is set here, and either way it becomes the worker's result.
        Dim req As New JALROVIOBusTransRequest With {.ccmasterid = ccMasterId, .clientID = clientId, .emailID = creds.userName, .propertyState = propertyState}
        If e.Argument.ToString = "0" Then
            firms = JsonConvert.DeserializeObject(Of JALROVIOBusTransResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/Title/GetFirms", JsonConvert.SerializeObject(req)))
            ' After a "0" load, firms and offices refer to the same response.
            offices = firms
        Else
            req.firmID = UxFirm.SelectedValue.ToString
            offices = JsonConvert.DeserializeObject(Of JALROVIOBusTransResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "JALROVIO/Title/GetOfficeUW", JsonConvert.SerializeObject(req)))
        End If
        e.Result = offices
    End Sub

    ''' <summary>
    ''' Fills the firm, office and underwriter lists as the JALROVIO title search does, selecting
    ''' (and, when the answer locks them, fixing) the firm's office and underwriter; the office
    ''' then loads the letter or jacket types.
    ''' </summary>
    Private Sub _loadFirmOfficeThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _loadFirmOfficeThread.RunWorkerCompleted
        ' A firm picked during the load makes this result be dropped and a "1" load start for that
        ' firm. The waiting bar stays visible because the early return skips stopping it.
        If _firmPickedWhileLoading Then
            _firmPickedWhileLoading = False
            _loadFirmOfficeThread.RunWorkerAsync("1")
            Return
        End If
        uxInitializeWaitingBar.StopWaiting()
        uxInitializeWaitingBar.Visible = False
        Dim response = TryCast(e.Result, JALROVIOBusTransResponse)
        ' Any failure ends the fill. A worker exception's message is shown in preference to the
        ' response's ErrorMessage.
        If e.Error IsNot Nothing OrElse response Is Nothing OrElse Not response.success Then
            MsgBox(If(e.Error?.Message, response?.ErrorMessage), MsgBoxStyle.Critical, Text)
            Return
        End If
        ' While bLoading is true, the selection changes caused by binding start no workers.
        bLoading = True
        If response.firmloaded Then
            UxFirm.DisplayMember = "Value"
            UxFirm.ValueMember = "Key"
            UxFirm.DataSource = response.firms
            ' In Visual Basic a Nothing string equals Nothing and the empty string, so the firm is
            ' selected only when firmID has text.
            If response.firmID <> Nothing Then UxFirm.SelectedValue = response.firmID
            UxFirm.Enabled = Not response.lockinOfficeandUnderwriterCode
            uxUWR.Visible = response.enableUWR
        End If
        Dim officeList As List(Of NameValue) = DictionaryToNameValue(If(response.offices, New Dictionary(Of String, String)))
        ' The "-1" placeholder is added only when there are at least two offices. Example: two
        ' offices bind three items, placeholder first, while a single office is bound alone and
        ' chosen below.
        If officeList.Count > 1 Then officeList.Insert(0, New NameValue("-1", "-- Please Select --"))
        uxOffice.DisplayMember = "Value"
        ' Offices are bound as NameValue, so their key is in Name. Underwriters are bound straight
        ' from the dictionary, so theirs is Key.
        uxOffice.ValueMember = "Name"
        uxOffice.DataSource = officeList
        uxUnderwriter.DisplayMember = "Value"
        uxUnderwriter.ValueMember = "Key"
        uxUnderwriter.DataSource = response.underWriters
        Dim selectedOffice As String = "-1"
        ' Both Nothing and "" equal String.Empty here, so either one falls through to the
        ' single-office case.
        If response.officeID <> String.Empty Then
            selectedOffice = response.officeID
        ElseIf officeList.Count = 1 Then
            selectedOffice = officeList(0).Name
        End If
        uxOffice.Enabled = Not response.lockinOfficeandUnderwriterCode
        uxUnderwriter.Enabled = Not response.lockinOfficeandUnderwriterCode
        ' bLoading is cleared before the underwriter and office selections, so those changes can
        ' start the initialize worker through the shared handler.
        bLoading = False
        If response.UnderwriterCode <> String.Empty Then
            uxUnderwriter.SelectedValue = response.UnderwriterCode
        ElseIf response.underWriters IsNot Nothing AndAlso response.underWriters.Count > 0 Then
            ' Without an UnderwriterCode, the first underwriter in dictionary order is chosen.
            uxUnderwriter.SelectedValue = response.underWriters.Keys.First
        End If
        uxOffice.SelectedValue = selectedOffice
        ' A list bound with one item has it chosen already, so no change of selection loads the types.
        uxOffice_SelectedIndexChanged(uxOffice, Nothing)
    End Sub

    ''' <summary>
    ''' What a CPL and a jacket order both send: the file, its office, underwriter and firm, the
    ''' chosen type with the values entered for it, the closing date, loan number and lender.
    ''' </summary>
    Private Function OrderRequest(type As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_TYPE_DATA, namedValues As List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE)) As JALROVIOGetCplRequest
        ' Reads the current control values, so it must be called on the form's thread after the
        ' lists are filled. A checked ckMissouriCPL sends "MO" in place of the file's property
        ' state. UseFileLender is true for the "Lender on File" item, and SelectedLender is then
        ' Nothing. The collaboration username and password come from credsCollab.Credential.
        Return New JALROVIOGetCplRequest With {.fileNo = args(1).Trim, .ccMasterID = ccMasterId, .ClientID = clientId, .emailAddress = creds.userName,
            .username = credsCollab.Credential.CollabUserName, .password = credsCollab.Credential.CollabPassword,
            .OfficeID = CStr(uxOffice.SelectedValue), .UWCode = CStr(uxUnderwriter.SelectedValue), .firmID = CStr(UxFirm.SelectedValue), .firmName = UxFirm.Text,
            .propState = If(ckMissouriCPL.Checked, "MO", propertyState), .cplType = type, .namedValues = namedValues,
            .ClosingDate = uxClosingDate.Value, .loanNumber = txtLoanNum.Text, .UseCPLAddress = ckUseCPLAddress.Checked,
            .UseFileLender = uxLenderParty.SelectedValue Is Nothing, .savetoMyLender = clSavetoAgentNet.Checked,
            .SelectedLender = TryCast(uxLenderParty.SelectedValue, services.rennomex.com.entity.agentnet.v2._0.AGENTNET_PARTY)}
    End Function

    ''' <summary>
    ''' Sends the order and files what comes back: each document with the file's documents, and
    ''' the order in the orders list, which is then loaded again: a letter with its covered parties
    ''' (ProductName, the list's Covered Party), a jacket with its second document.
    ''' </summary>
    Private Sub PlaceOrder(route As String, request As JALROVIOGetCplRequest, kind As String, typeName As String, Optional coveredParties As String = Nothing)
        Dim response As JALROVIOGetCplResponse = Nothing
        Using New WaitCursor
            ' The call runs under a wait cursor. A null response and success = False both end here
            ' with a message.
            response = JsonConvert.DeserializeObject(Of JALROVIOGetCplResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, route, JsonConvert.SerializeObject(request)))
        End Using
        If response Is Nothing OrElse Not response.success Then
            MsgBox(If(response?.ErrorMessage, "The order could not be placed."), MsgBoxStyle.Critical, Text)
            Return
        End If
        ' A missing documents list counts as empty. Each document is uploaded in response order,
        ' tagged with kind, so the first id is the main document and the second the extra one.
        Dim docIds = If(response.documents, New List(Of AgentNetDocument)).Select(Function(d) HelperFunctions.UploadDocumentToCloud(args, clientId, ccMasterId, creds, d.documentName, kind, d.base64, docsInCloud)).ToList
        Using client As New TelteNexClient
            ' With no covered parties, the order is recorded with up to two document ids.
            ' FirstOrDefault supplies the default value when fewer ids came back. With covered
            ' parties, the name is recorded with an empty suffix.
            If coveredParties Is Nothing Then
                client.InsertIntoTblCPLJackettwoDocuments(kind, ccMasterId, clientId, docIds.FirstOrDefault, partner, creds.userName, response.policyNumber, typeName, response.JacketID, docIds.Skip(1).FirstOrDefault)
            Else
                client.InsertIntoTblCPLJacketWithSuffixAndName(kind, ccMasterId, clientId, docIds.FirstOrDefault, partner, creds.userName, response.policyNumber, typeName, response.JacketID, String.Empty, coveredParties)
            End If
        End Using
        If Not _cplJacketsOrdersThread.IsBusy Then
            uxOrdersWaitingBar.Visible = True
            uxOrdersWaitingBar.StartWaiting()
            _cplJacketsOrdersThread.RunWorkerAsync()
        End If
        If Not _cplJacketDocumentsThread.IsBusy Then
            uxDocsWaitingBar.Visible = True
            uxDocsWaitingBar.StartWaiting()
            ' The cloud's CPL and jacket documents are asked for again only with the flag reset.
            cpljacketDocsLoaded = False
            _cplJacketDocumentsThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Orders the chosen letter: the letter type's own names carry what was picked for it (each
    ''' checked covered party as CoveredPartyType, each checked signatory, the second party, the
    ''' approved attorney, the closing attorney).
    ''' </summary>
    Private Sub btnGetCPL_Click(sender As Object, e As EventArgs) Handles btnGetCPL.Click
        ' Orders are refused without a letter type or a real office, so the "-1" placeholder
        ' counts as no office.
        If uxLetterType.SelectedItem Is Nothing OrElse uxOffice.SelectedItem Is Nothing OrElse CStr(uxOffice.SelectedValue) = "-1" Then
            MsgBox("Please select an Office and a Letter Type", MsgBoxStyle.Critical, Text)
            Return
        End If
        Dim values As New List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE)
        ' Appends one name/value pair to the order's values.
        Dim add = Sub(name As String, value As String) values.Add(New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE With {.name = name, .value = value})
        For Each party In uxCoveredParties.Items.Where(Function(i) i.CheckState = Telerik.WinControls.Enumerations.ToggleState.On)
            add("CoveredPartyType", party.Text)
        Next
        For Each signatory In uxSignatories.Items.Where(Function(i) i.CheckState = Telerik.WinControls.Enumerations.ToggleState.On)
            ' Each checked signatory becomes a pair named by its text with the value "True".
            add(signatory.Text, "True")
        Next
        If secondParty IsNot Nothing Then add("SecondParty", secondParty.PartyId)
        If approvedAttorney IsNot Nothing Then
            add("ApprovedAttorney", approvedAttorney.PartyId)
        ElseIf defaultApprovedAtty <> 0 Then
            add("ApprovedAttorney", defaultApprovedAtty.ToString)
        End If
        If uxClosingAttorney.SelectedItem IsNot Nothing Then add(m_ClosingAttorney, CStr(uxClosingAttorney.SelectedValue))
        Dim request = OrderRequest(uxLetterType.SelectedItem.DataBoundItem, values)
        ' The flag is true when more than one covered party is checked. Example: A and B checked
        ' give True, with covered parties "A, B".
        request.multiplecplforCovParty = values.Where(Function(v) v.name = "CoveredPartyType").Count > 1
        ' String.Join gives "" when nothing is checked, never Nothing, so every letter is recorded
        ' through the covered-party insert.
        PlaceOrder("JALROVIO/CPLJacket/JALROVIOGetCPL", request, "CPL", uxLetterType.Text, String.Join(", ", values.Where(Function(v) v.name = "CoveredPartyType").Select(Function(v) v.value)))
    End Sub

    ''' <summary>Orders the chosen jacket with the endorsements entered on its page and its signatory.</summary>
    Private Sub btnGetJacket_Click(sender As Object, e As EventArgs) Handles btnGetJacket.Click
        ' The same office and type check as for letters, but for the jacket list.
        If uxJacketTypes.SelectedItem Is Nothing OrElse uxOffice.SelectedItem Is Nothing OrElse CStr(uxOffice.SelectedValue) = "-1" Then
            MsgBox("Please select an Office and a Jacket Type", MsgBoxStyle.Critical, Text)
            Return
        End If
        Dim values As New List(Of services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE)
        ' Endorsement values go first, and ScheduleASignatory is appended last only when a
        ' signatory is entered.
        GetEndorsementValues(values)
        If uxJacketSignatory.Text <> String.Empty Then
            values.Add(New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_NAME_VALUE With {.name = "ScheduleASignatory", .value = uxJacketSignatory.Text})
        End If
        Dim jacket As jacketType = uxJacketTypes.SelectedItem.DataBoundItem
        ' The type data is copied from the bound jacketType, including its own name/value pairs.
        Dim type As New services.rennomex.com.entity.agentnet.v2._0.AGENTNET_TYPE_DATA With {.TypeId = jacket.TypeId, .TypeCode = jacket.TypeCode,
                                                                                            .Description = jacket.Description, .AGENTNET_NAME_VALUES = jacket.nameValues}
        ' No covered parties are passed, so the jacket is recorded with its first and second
        ' document ids.
        PlaceOrder("JALROVIO/CPLJacket/JALROVIOGetJacket", OrderRequest(type, values), "PolicyJacket", uxJacketTypes.Text)
    End Sub

End Class

''' <summary>
''' Pairs a display text with a jacket endorsement and a flag for whether it is chosen.
''' </summary>
Public Class Endo
    Public Property text As String
    Public Property endorsement As services.rennomex.com.entity.agentnet.v2._0.AGENTNET_JACKET_ENDORSEMENT
    Public Property selected As Boolean
End Class

''' <summary>
''' The answer read by uxRefreshUWR_Click. success and ErrorMessage are inherited from Response, and
''' this type adds a text and the request's documents.
''' </summary>
Public Class UWBRefreshResponse
    Inherits Response

    Public Property text As String
    Public Property documents As List(Of UWRDocument)
End Class
