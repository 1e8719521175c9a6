' Loads the partner form and fills its chained drop-downs and endorsement grid from a remote web
' API, with a few lookups in the local database. The load handler sets up the header and
' credential labels, starts the background workers and reads the master record. It then
' re-authenticates the partner credentials and closes the form if they are incomplete. Otherwise
' it checks the login and loads agents and transaction types. Each list routine builds a GET query
' from CcMasterId, ClientId, the escaped user name and the values already chosen in earlier
' drop-downs, deserializes the JSON with the shared jsonSerializer, sorts by display text and
' binds the list. File types need agent, state and transaction type, product categories also need
' a file type, and endorsements read all five selections.
Imports System.ComponentModel
Imports System.Drawing
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports System.Windows.Forms
Imports welteTix.ccLink
Partial Public Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

    ' -- NOTE: Used for GarbeTix AS A Partner --
    ' -- Variables to store GarbeTix Menu Information. --

    '-- NOTE: FOR ALL AS A PARTNER
    Private Sub GarbeTix_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Because the WaitCursor sits in a Using block, it is disposed when the handler ends,
        ' whether it ends normally, through the Catch below or through the early Exit Sub.
        Using New WaitCursor
            Try
                PictureBox1.SizeMode = PictureBoxSizeMode.Normal
                PictureBox1.Image = Logo
                ' Args needs at least three entries, because indexes 1 and 2 are read throughout
                ' this form. A shorter array ends the load in the Catch below.
                Text = "Services Gateway - CPLs & Jackets - " + Args(1).Trim

                btnCredentials.Visible = CredsCollab IsNot Nothing
                ToolTip1.SetToolTip(btnCredentials, "View/Update Credentials")
                uxUser.Text = Creds.userName
                uxUserLabel.Text = "Closers' Link User:"
                uxDocsInCloud.Text = DocsInCloud.ToString
                s.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

                ' With no collaboration credential, the separator, label and login text are
                ' collapsed together. Otherwise the login text shows the collaboration user name.
                If Not btnCredentials.Visible Then
                    uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                Else
                    uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
                End If

                ' NOTE: Cpl & Jackets: Get Documents in their portal (Filters)
                If Not CplJacketDocumentsThread.IsBusy Then
                    ' The waiting bar only appears for the "GarbeTix" partner, but the documents
                    ' worker starts in every case.
                    If Partner = "GarbeTix" Then
                        uxDocumentsGarbeTixWaitingBar.Visible = True
                        uxDocumentsGarbeTixWaitingBar.StartWaiting()
                    End If
                    ' BackgroundWorker.RunWorkerAsync throws when the worker is already busy, so
                    ' each start is guarded by IsBusy. The second guarded start further down is
                    ' skipped if this run has not finished.
                    CplJacketDocumentsThread.RunWorkerAsync()
                End If

                ' entccMaster is read here because GetGarbeTixFileTypes later uses its LOANAMOUNT
                ' to pick a default file type.
                entccMaster = (New CcMasterDAL(Args(2), DbEngine)).GetRecord(Args(1))

                uxPendingCompletedGroupBox.Visible = True
                uxStateCountyGroupBox.Visible = True
                ' The credential is authenticated again, and this result replaces the value used
                ' for the button visibility above.
                CredsCollab = HelperFunctions.AuthenticateCollaborationCredentials(ClientId, Creds, Partner)

                ' Must setup partners login once
                If CredsCollab Is Nothing OrElse CredsCollab.Result <> 0 OrElse CredsCollab.Credential.CollabUserName = String.Empty OrElse CredsCollab.Credential.CollabPassword = String.Empty Then
                    ' The form closes when the result is Nothing, has a nonzero Result, or has an
                    ' empty collaboration user name or password. Exit Sub leaves before the
                    ' loading flag is set below, though the Using still disposes the cursor.
                    Me.Close()
                    Exit Sub
                End If

                ' A login that reports errors opens the credentials form, and CredsChanged is
                ' reset afterwards. The list loading below runs either way.
                If Not GetGarbeTixLogin() Then
                    OpenCredentialsForm()
                    CredsChanged = False
                End If

                ' Agents load first, so the agent drop-down has values for the dependent lookups.
                ' Transaction types then pick a default from the local property record.
                GetGarbeTixAgentsList()
                GetGarbeTixTransactionTypes()
                InvestorCPLAddress()

                'NOTE: WorkerThread for Jackets Dash
                If Not CplJacketsOrdersThread.IsBusy = True Then
                    CplJacketsOrdersThread.RunWorkerAsync()
                End If

                ' NOTE: Cpl & Jackets: Start Thread: Get Documents in their portal (No Filters)
                If Not CplJacketDocumentsThread.IsBusy Then
                    CplJacketDocumentsThread.RunWorkerAsync()
                End If

            Catch ex As Exception
                MessageBox.Show("Could Not load" + vbNewLine + ex.Message)
            End Try
            ' The loading flag is cleared whether or not the Try block threw, since exceptions are
            ' caught above.
            loading = False
        End Using
    End Sub

    ''' <summary>
    ''' Returns False only when a response was parsed and its hasErrors flag is set, after showing
    ''' errorDescription. A response that deserializes to Nothing counts as a valid login.
    ''' </summary>
    Private Function GetGarbeTixLogin() As Boolean
        Dim jsonString As String
        jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/ValidateLogin?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName), "")
        Dim validateLoginResponse As newGarbeTixValidateLoginResponse = jsonSerializer.Deserialize(Of newGarbeTixValidateLoginResponse)(jsonString)

        If validateLoginResponse IsNot Nothing AndAlso validateLoginResponse.hasErrors Then
            MessageBox.Show(validateLoginResponse.errorDescription)
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Both branches return the deserialized list, so a Nothing result reaches the caller as
    ''' Nothing. orderID is appended to the query without escaping.
    ''' </summary>
    Private Function GetGarbeTixOrderEndorsements(orderID As String) As List(Of tblGarbeTixOrderEndorsement)
        Dim jsonStringA As String
        jsonStringA = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetOrderEndorsements?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&orderID=" + orderID, "")
        Dim jacketOrderEndorsementsResponse As List(Of tblGarbeTixOrderEndorsement) = jsonSerializer.Deserialize(Of List(Of tblGarbeTixOrderEndorsement))(jsonStringA)

        If jacketOrderEndorsementsResponse IsNot Nothing Then
            Return jacketOrderEndorsementsResponse
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Builds the query from all five drop-downs. With &amp;, a SelectedValue of Nothing adds an
    ''' empty value, for example "&amp;stateID=".
    ''' </summary>
    Private Sub GetGarbeTixEndorsements()
        Try
            Dim parameters As String = String.Empty
            parameters += "CCMasterID=" + CcMasterId.ToString
            parameters += "&ClientID=" + ClientId.ToString
            parameters += "&emailAddress=" + Uri.EscapeDataString(Creds.userName)
            parameters &= "&agentID=" & uxAgentDropDown.SelectedValue
            parameters &= "&stateID=" & uxStateDropDown.SelectedValue
            parameters &= "&transactionTypeID=" & uxTransactionTypeDropDown.SelectedValue
            parameters &= "&fileTypeID=" & uxFileTypeDropDown.SelectedValue
            parameters &= "&productCategoryID=" & uxProductCategoryDropDown.SelectedValue

            Dim req As WebRequest
            ' This request bypasses CallBrariZaAPI and sets a 60-second timeout directly.
            req = WebRequest.Create(APIFunctions.MakeRequestPath("Client/New/CPLJacket/GarbeTix/GetEndorsements?" + parameters))
            req.Method = "Get"
            req.Timeout = 60000
            req.ContentType = "application/json"
            ' The shared serializer keeps this raised limit, so every later Deserialize in the
            ' form also accepts large payloads.
            jsonSerializer.MaxJsonLength = Integer.MaxValue
            Dim responseObject As newGarbeTixMenuResponse = Nothing

            Using resp As New StreamReader(req.GetResponse.GetResponseStream)
                Dim responseJson As String = resp.ReadToEnd()
                responseObject = jsonSerializer.Deserialize(Of newGarbeTixMenuResponse)(responseJson)
            End Using

            ' A response that deserializes to Nothing makes this line throw, which ends in the
            ' Catch and leaves the grid's earlier rows in place.
            uxJacketEndorsementsRadGridView.DataSource = responseObject.menuData

            ' The local endorsements are read only after the grid is bound, because the price
            ' cells are written into rows that must already exist.
            Dim tiendorsers As List(Of TIENDORSEMENT) = (New TiEndorsementsDAL(Args(2), DbEngine)).GetTiEndorsements(Args(1))

            ' A row takes an endorsement's prices when its Name equals ENDNAME, ignoring case, or
            ' when it is the only row whose Name contains ENDNAME, so an endorsement "ALTA 9" also
            ' fills a lone row named "ALTA 9-06". An empty ENDNAME matches nothing. When several
            ' endorsements match one row, the last one in tiendorsers wins.
            For Each endorser As TIENDORSEMENT In tiendorsers
                Dim matchedRow = GarbeTixUpdateOptions.EndorsementRow(uxJacketEndorsementsRadGridView.Rows, endorser.ENDNAME)
                If matchedRow IsNot Nothing Then
                    matchedRow.Cells("colNet").Value = endorser.PREMIUMDLR
                    matchedRow.Cells("colRemittance").Value = endorser.REMITDLR
                End If
            Next
        Catch ex As Exception
            MessageBox.Show("Could Not load Endorsements" + vbNewLine + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Agents are sorted by name and bound with agent_id as the value. If the response carries no
    ''' agentsList, OrderBy throws, and the exception reaches the Catch in the load handler.
    ''' </summary>
    Private Sub GetGarbeTixAgentsList()
        Dim jsonString As String
        jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetAgents?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName), "")
        Dim getAgentsResponse As newGarbeTixGetAgentsResponse = jsonSerializer.Deserialize(Of newGarbeTixGetAgentsResponse)(jsonString)

        If getAgentsResponse IsNot Nothing Then
            garbeTixAgentsList = (getAgentsResponse.agentsList.OrderBy(Function(x) x.agent)).ToList

            uxAgentDropDown.DisplayMember = "agent"
            uxAgentDropDown.ValueMember = "agent_id"
            uxAgentDropDown.DataSource = garbeTixAgentsList
        End If
    End Sub

    ''' <summary>
    ''' SelectedValue is an Object, so this comparison is late-bound, and an empty-string value
    ''' counts as no selection, the same as Nothing.
    ''' </summary>
    Private Sub GetGarbeTixBranches()
        If uxAgentDropDown.SelectedValue <> Nothing Then
            Dim jsonString As String
            jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetAgentBranches?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&agentID=" + uxAgentDropDown.SelectedValue.ToString, "")
            Dim getAgentBranchesResponse As newGarbeTixGetAgentBranchesResponse = jsonSerializer.Deserialize(Of newGarbeTixGetAgentBranchesResponse)(jsonString)

            If getAgentBranchesResponse IsNot Nothing Then
                garbeTixBranchList = (getAgentBranchesResponse.agentBranchesList.OrderBy(Function(x) x.branch)).ToList

                uxBranchesDropDown.DisplayMember = "branch"
                uxBranchesDropDown.ValueMember = "branch_id"
                uxBranchesDropDown.DataSource = garbeTixBranchList
            End If
        End If
    End Sub

    ''' <summary>
    ''' After binding, the default transaction type is chosen from the local property record. If the
    ''' response is Nothing, the list and the selection stay unchanged.
    ''' </summary>
    Private Sub GetGarbeTixTransactionTypes()
        Dim jsonString As String
        jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/TransactionType?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName), "")

        Dim transactionTypeResponse As newGarbeTixTransactionTypeResponse = jsonSerializer.Deserialize(Of newGarbeTixTransactionTypeResponse)(jsonString)

        If transactionTypeResponse IsNot Nothing Then
            garbeTixTransactionTypeList = (transactionTypeResponse.transactionTypeData.OrderBy(Function(x) x.transaction_type)).ToList

            uxTransactionTypeDropDown.DisplayMember = "transaction_type"
            uxTransactionTypeDropDown.ValueMember = "transaction_type_id"
            uxTransactionTypeDropDown.DataSource = garbeTixTransactionTypeList

            SelectDefaultTransactionTypeInDropDown()
        End If
    End Sub

    ''' <summary>
    ''' Assigns the shared prop field. A PROPTYPE of "Residential" or empty selects "Residential",
    ''' and any other value, such as "Condo", selects "Commercial". FindString matches the first
    ''' item that starts with the text, and when nothing matches, its -1 result clears the
    ''' selection.
    ''' </summary>
    Private Sub SelectDefaultTransactionTypeInDropDown()
        prop = New PropertyDAL(Args(2), DbEngine).GetRecord(Args(1).Trim, 1)

        If Not prop Is Nothing Then
            Dim propertyType As String = "Commercial"
            If prop.PROPTYPE = "Residential" Or prop.PROPTYPE = String.Empty Then
                propertyType = "Residential"
            End If

            Dim selectIndex As Integer = uxTransactionTypeDropDown.FindString(propertyType)
            uxTransactionTypeDropDown.SelectedIndex = selectIndex
        End If
    End Sub

    Private Sub GetGarbeTixFileTypes()
        ' Or does not short-circuit, so all three values are compared. If any one is missing, no
        ' request is made and the file-type list is not refreshed.
        If uxAgentDropDown.SelectedValue = Nothing Or uxStateDropDown.SelectedValue = Nothing Or uxTransactionTypeDropDown.SelectedValue = Nothing Then Exit Sub

        Dim jsonString As String
        jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetFileTypes?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&agentID=" + uxAgentDropDown.SelectedValue.ToString + "&stateID=" + uxStateDropDown.SelectedValue.ToString + "&transactionTypeID=" + uxTransactionTypeDropDown.SelectedValue.ToString, "")
        Dim fileTypeResponse As newGarbeTixFileTypeResponse = jsonSerializer.Deserialize(Of newGarbeTixFileTypeResponse)(jsonString)

        If fileTypeResponse IsNot Nothing Then
            garbeTixFileTypesList = (fileTypeResponse.fileTypeData.OrderBy(Function(x) x.file_type)).ToList

            uxFileTypeDropDown.DisplayMember = "file_type"
            uxFileTypeDropDown.ValueMember = "file_type_id"
            uxFileTypeDropDown.DataSource = garbeTixFileTypesList
        End If

        Dim jsonStringA As String
        ' After the list is bound, a file type already stored for this order is looked up, and it
        ' takes precedence over the defaults worked out below.
        jsonStringA = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetGarbeTixOrderFileType?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + ClientId.ToString, "")
        Dim fileTypeOld As String = jsonSerializer.Deserialize(Of String)(jsonStringA)
        ' In VB string comparison, Nothing equals String.Empty, so a null result also falls
        ' through to the coverage-based defaults.
        If fileTypeOld <> String.Empty Then
            Dim selectIndex As Integer = uxFileTypeDropDown.FindString(fileTypeOld)
            uxFileTypeDropDown.SelectedIndex = selectIndex
            Exit Sub
        End If

        ' These records fill the shared entTiOwner and entTiLender fields, which decide the
        ' default file type below.
        entTiOwner = (New TiOwnersDAL(Args(2), DbEngine)).GetRecord(Args(1).Trim)
        entTiLender = (New TiLendersDAL(Args(2), DbEngine)).GetRecord(Args(1).Trim)

        ' With neither an owner record nor a lender record, the default is "Residential
        ' Simultaneous".
        If entTiOwner Is Nothing And entTiLender Is Nothing Then
            Dim selectIndex As Integer = uxFileTypeDropDown.FindString("Residential Simultaneous")
            uxFileTypeDropDown.SelectedIndex = selectIndex
            Exit Sub
        End If

        ' Example: owner coverage 200000 and lender coverage 150000 select "Residential
        ' Simultaneous", while owner 200000 with lender 0 selects "Residential Owners" below. If
        ' both records exist but neither has coverage above 0, no default is set and the current
        ' selection stays.
        If (If(entTiOwner Is Nothing, False, entTiOwner.COVERAGE > 0)) AndAlso (If(entTiLender Is Nothing, False, entTiLender.COVERAGE > 0)) Then
            Dim selectIndex As Integer = uxFileTypeDropDown.FindString("Residential Simultaneous")
            uxFileTypeDropDown.SelectedIndex = selectIndex
            Exit Sub
        End If

        If If(entTiOwner Is Nothing, False, entTiOwner.COVERAGE > 0) Then
            Dim selectIndex As Integer = uxFileTypeDropDown.FindString("Residential Owners")
            uxFileTypeDropDown.SelectedIndex = selectIndex
            Exit Sub
        End If

        If If(entTiLender Is Nothing, False, entTiLender.COVERAGE > 0) Then
            ' LOANAMOUNT is checked for Nothing first. A lender-only file with LOANAMOUNT 0 gets
            ' the Refi option, and any other amount, or Nothing, gets the Sale option.
            If entccMaster.LOANAMOUNT IsNot Nothing AndAlso entccMaster.LOANAMOUNT = 0 Then
                Dim selectIndex As Integer = uxFileTypeDropDown.FindString("Residential Loan Policy ONLY for Refi")
                uxFileTypeDropDown.SelectedIndex = selectIndex
                Exit Sub
            End If

            Dim selectIndexB As Integer = uxFileTypeDropDown.FindString("Residential Loan Policy ONLY for Sale")
            uxFileTypeDropDown.SelectedIndex = selectIndexB
        End If
    End Sub

    Private Sub GetGarbeTixProductCategories()
        ' Product categories depend on the chosen file type, so all four earlier selections must
        ' be present. If any one is missing, the list keeps its previous contents.
        If uxAgentDropDown.SelectedValue = Nothing Or uxStateDropDown.SelectedValue = Nothing Or uxTransactionTypeDropDown.SelectedValue = Nothing Or uxFileTypeDropDown.SelectedValue = Nothing Then Exit Sub

        Dim jsonString As String
        jsonString = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetProductCategoriesByFileType?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + CStr(ClientId) + "&emailAddress=" + Uri.EscapeDataString(Creds.userName) + "&agentID=" + uxAgentDropDown.SelectedValue.ToString + "&stateID=" + uxStateDropDown.SelectedValue.ToString + "&transactionTypeID=" + uxTransactionTypeDropDown.SelectedValue.ToString + "&fileTypeID=" + uxFileTypeDropDown.SelectedValue.ToString, "")
        Dim productCategoryResponse As newGarbeTixProductCategoryResponse = jsonSerializer.Deserialize(Of newGarbeTixProductCategoryResponse)(jsonString)

        If productCategoryResponse IsNot Nothing Then
            ' Categories are sorted by name and bound with product_category_id as the value, which
            ' GetGarbeTixEndorsements later sends as productCategoryID.
            garbeTixProductCategoryList = (productCategoryResponse.productCategoryData.OrderBy(Function(x) x.product_category)).ToList

            uxProductCategoryDropDown.DisplayMember = "product_category"
            uxProductCategoryDropDown.ValueMember = "product_category_id"
            uxProductCategoryDropDown.DataSource = garbeTixProductCategoryList
        End If
    End Sub

End Class
