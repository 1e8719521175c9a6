' Lets the user pick an agent, branch, state, county, transaction type, file type, product
' category, product type and endorsements for the file identified by CcMasterId and ClientId, then
' orders a CPL or policy jacket through the BrariZa web API. Each dropdown's SelectedIndexChanged
' handler calls loaders that GET a list, deserialize it with the shared jsonSerializer, store it
' in a garbeTix*List field and bind it to the next dropdown. uxGetCplJacket_Click gathers the
' selections into LocalParametersAsString, GetGarbeTixCPLJacket sends them to PostOrder or
' PostProduct, and a successful post reruns uxRefreshOrders_Click. That handler starts two
' BackgroundWorkers: their DoWork handlers fill the orders and docs fields off the UI thread, and
' their RunWorkerCompleted handlers bind those fields to the grids. Property data comes from
' PropertyDAL via Args(1) and Args(2), and the investor address comes from entccMaster.
Imports System.IO
Imports Telerik.WinControls.Data
Imports welteTix.ccLink
Imports welteTix.Models.Credentials
Imports System.Web.Script.Serialization
Imports Newtonsoft.Json
Imports System.Text

Partial Public Class GarbeTix
    Inherits Telerik.WinControls.UI.RadForm

#Region "Vars"


#End Region

    ''' <summary>
    ''' Needs all five earlier selections, and returns at the first missing one without touching
    ''' uxProductTypeDropDown, so the list bound last time stays. The email goes through
    ''' Uri.EscapeDataString because characters such as "@" or "+" must be encoded in a query
    ''' string, while the IDs are appended as their ToString text.
    ''' </summary>
    Private Sub GetGarbeTixProductType()
        If uxAgentDropDown.SelectedValue = Nothing Or uxStateDropDown.SelectedValue = Nothing Or
           uxTransactionTypeDropDown.SelectedValue = Nothing Or uxFileTypeDropDown.SelectedValue = Nothing Or
           uxProductCategoryDropDown.SelectedValue = Nothing Then
            Exit Sub
        End If

        Dim string_response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetProductTypesByFileTypeAndProductCategory?CCMasterID=" & CcMasterId.ToString() & "&ClientID=" & ClientId & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&agentID=" & uxAgentDropDown.SelectedValue.ToString() & "&stateID=" & uxStateDropDown.SelectedValue.ToString() & "&transactionTypeID=" & uxTransactionTypeDropDown.SelectedValue.ToString() & "&fileTypeID=" & uxFileTypeDropDown.SelectedValue.ToString() & "&productCategoryID=" & uxProductCategoryDropDown.SelectedValue.ToString(), "")
        ' A null result leaves the earlier product type list bound, the same as a missing
        ' selection.
        Dim productTypes = jsonSerializer.Deserialize(Of newGarbeTixProductTypeResponse)(string_response)
        If productTypes Is Nothing Then Exit Sub
        ' Sorting by product_type makes the dropdown alphabetical, and the sorted list is kept in
        ' garbeTixProductTypeList for the rest of the form to read.
        garbeTixProductTypeList = productTypes.productTypeData.OrderBy(Function(x) x.product_type).ToList()
        ' DisplayMember and ValueMember are set before DataSource, so the new binding shows
        ' product_type names at once and SelectedValue returns product_type_id.
        With uxProductTypeDropDown
            .DisplayMember = "product_type"
            .ValueMember = "product_type_id"
            .DataSource = garbeTixProductTypeList
        End With
    End Sub

    ''' <summary>
    ''' Gets every state from the API, keeps only those the selected agent covers, copies each into
    ''' a new StateListDatum sorted by name, binds them, and then preselects the property's state.
    ''' </summary>
    Private Sub GetGarbeTixStateList()
        Dim string_response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/StateList?CCMasterID=" & CcMasterId.ToString() & "&ClientID=" & ClientId & "&emailAddress=" & Uri.EscapeDataString(Creds.userName), "")
        Dim stateList = jsonSerializer.Deserialize(Of newGarbeTixStateListResponse)(string_response)
        If stateList IsNot Nothing Then
            ' States are kept only if the selected agent lists them. The agent is looked up by
            ' SelectedIndex, so uxAgentDropDown must be bound to garbeTixAgentsList in the
            ' same order and have an agent selected. An index of -1 would throw here.
            garbeTixStateList = stateList.stateList.data.Where(Function(u) garbeTixAgentsList(uxAgentDropDown.SelectedIndex).states.Contains(u.state_id)).Select(Function(u) New StateListDatum With {
                .state = u.state,
                .state_id = u.state_id,
                .abbreviation = u.abbreviation,
                .state_fips = u.state_fips
            }).OrderBy(Function(x) x.state).ToList()
            With uxStateDropDown
                .DisplayMember = "state"
                .ValueMember = "state_id"
                .DataSource = garbeTixStateList
            End With
            ' Runs after the new DataSource is bound, so FindString searches the filtered list and
            ' not the earlier one.
            SelectStateInDropDown()
        End If
    End Sub

    Private Sub SelectStateInDropDown()
        ' The property record is read afresh on each call with Args(2) and the trimmed Args(1),
        ' and it replaces the shared prop field.
        prop = New PropertyDAL(Args(2), DbEngine).GetRecord(Args(1).Trim, 1)
        ' VB's Len returns 0 for Nothing, so a missing PROPSTATE exits here just as an empty one
        ' does.
        If prop Is Nothing OrElse Len(prop.PROPSTATE) <= 0 Then Exit Sub
        ' FindString matches the display text, which is the state name ("state" DisplayMember), so
        ' PROPSTATE must hold the name as shown and not an abbreviation.
        Dim searchAuto = uxStateDropDown.FindString(prop.PROPSTATE)
        uxStateDropDown.SelectedIndex = searchAuto
    End Sub

    Private Sub SelectCountyInDropDown()
        ' Mirrors SelectStateInDropDown for counties: it reloads prop and matches PROPCOUNTY
        ' against the "county" display text.
        prop = New PropertyDAL(Args(2), DbEngine).GetRecord(Args(1).Trim, 1)
        If prop Is Nothing OrElse Len(prop.PROPCOUNTY) <= 0 Then Exit Sub
        Dim searchAuto = uxCountyDropDown.FindString(prop.PROPCOUNTY)
        uxCountyDropDown.SelectedIndex = searchAuto
    End Sub

    Private Sub GetGarbeTixCountyList()
        ' With no state selected, the county list and its selection are left as they are.
        If Not uxStateDropDown.SelectedValue = Nothing Then
            Dim string_response = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/CountyListByState?CCMasterID=" & CcMasterId.ToString() & "&ClientID=" & ClientId & "&emailAddress=" & Uri.EscapeDataString(Creds.userName) & "&stateID=" & uxStateDropDown.SelectedValue.ToString(), "")
            Dim countyList = jsonSerializer.Deserialize(Of newGarbeTixCountyListResponse)(string_response)
            If countyList IsNot Nothing Then
                ' The API is already asked for one state, but rows are also kept only when
                ' state_id equals the selected state, so another state's counties never reach the
                ' dropdown.
                garbeTixCountyList = countyList.countyList.data.Where(Function(u) u.state_id = uxStateDropDown.SelectedValue).Select(Function(u) New CountyListDatum With {
                    .county = u.county,
                    .county_fips = u.county_fips,
                    .county_id = u.county_id,
                    .state_id = u.state_id
                }).OrderBy(Function(x) x.county).ToList()
                With uxCountyDropDown
                    .DisplayMember = "county"
                    .ValueMember = "county_id"
                    .DataSource = garbeTixCountyList
                End With
            End If
            ' Runs even when the response was null, and then searches whatever county list is
            ' still bound.
            SelectCountyInDropDown()
        End If
    End Sub

    Private Sub btnCredentials_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCredentials.Click
        OpenCredentialsForm()
    End Sub

    Private Sub OpenCredentialsForm()
        ' Credentials cannot be changed while the orders worker is running, since that worker
        ' reads the current partner data.
        If CplJacketsOrdersThread.IsBusy Then Exit Sub
        CredsCollab = ChangeCollaborationCredentials(ClientId, Creds, CredsCollab, Partner)
        ' The authentication result replaces CredsCollab, and only a Result of 0 goes on, so a
        ' failed or null result keeps the form open.
        CredsCollab = AuthenticateCollaborationCredentials(ClientId, Creds, Partner)
        If CredsCollab Is Nothing OrElse CredsCollab.Result <> 0 Then Exit Sub
        uxPartnerLogin.Text = CredsCollab.Credential.CollabUserName
        ' CredsChanged is set before Close, so the flag is already true by the time the form
        ' shuts.
        CredsChanged = True
        Close()
    End Sub

    Private Sub uxRefreshOrders_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxRefreshOrders.Click
        ' Each worker starts only when idle, because BackgroundWorker.RunWorkerAsync throws
        ' InvalidOperationException if the worker is already busy.
        If Not CplJacketsOrdersThread.IsBusy = True Then
            CplJacketsOrdersThread.RunWorkerAsync()
        End If
        If Not CplJacketDocumentsThread.IsBusy = True Then
            ' The documents waiting bar is shown only for the GarbeTix partner, which is also the
            ' only partner the documents completion handler binds.
            If Partner = "GarbeTix" Then
                uxDocumentsGarbeTixWaitingBar.Visible = True
                uxDocumentsGarbeTixWaitingBar.StartWaiting()
            End If
            CplJacketDocumentsThread.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Runs on a worker thread and rebuilds the shared docs list, either from the cloud client or
    ''' from the PDFs in the file's ARCHIVE DOCUMENTS folder under Args(2). The completed handler
    ''' then binds docs.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketDocumentsThread.DoWork
        docs = New List(Of tblDocument)
        If DocsInCloud = True Then
            Using CloudSdk = New TelteNexClient
                docs = CloudSdk.GetCPLJacketDocumentsByCCMasterID(CcMasterId, ClientId).ToList
            End Using
        Else
            ' Get file list
            Dim docPath = Args(2) & "ARCHIVE DOCUMENTS\" & ValidFileName(Args(1).Trim)
            'remove invalid characters from the address in the property record
            If Directory.Exists(docPath) = True Then
                Dim dir As New DirectoryInfo(docPath)

                ' GetFiles with "*.pdf" reads only the top folder, not subfolders. With a
                ' three-letter extension, .NET also matches longer extensions that begin with
                ' "pdf".
                Dim fileArray = dir.GetFiles("*.pdf")
                If Not fileArray.Count = 0 Then
                    For Each doc In fileArray
                        ' The tokens are tested in the order CPL_, CSL_, Jacket_, Commitment_, and
                        ' the first match wins, so "CPL_Jacket_1.pdf" becomes a CPL. The test runs
                        ' on FullName, the whole path, not just the file name, and a PDF that
                        ' matches no token is not listed.
                        If doc.FullName.Contains("CPL_") Then
                            ' Local files have no DocumentID, their date is LastWriteTime, and
                            ' FileSize is the byte Length.
                            Dim adoc As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = doc.LastWriteTime,
                                .DocType = "CPL",
                                .DocumentID = Nothing,
                                .DocumentName = doc.Name,
                                .FileSize = doc.Length
                            }
                            docs.Add(adoc)
                        ElseIf doc.FullName.Contains("CSL_") Then
                            Dim adoc As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = doc.LastWriteTime,
                                .DocType = "CSL",
                                .DocumentID = Nothing,
                                .DocumentName = doc.Name,
                                .FileSize = doc.Length
                            }

                            docs.Add(adoc)
                        ElseIf doc.FullName.Contains("Jacket_") Then
                            Dim adoc As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = doc.LastWriteTime,
                                .DocType = "PolicyJacket",
                                .DocumentID = Nothing,
                                .DocumentName = doc.Name,
                                .FileSize = doc.Length
                            }

                            docs.Add(adoc)
                        ElseIf doc.FullName.Contains("Commitment_") Then
                            Dim adoc As New tblDocument With {
                                .Active = True,
                                .CreatedDateTime = doc.LastWriteTime,
                                .DocType = "Commitment",
                                .DocumentID = Nothing,
                                .DocumentName = doc.Name,
                                .FileSize = doc.Length
                            }

                            docs.Add(adoc)
                        End If

                    Next
                End If

            End If
        End If

        Try
            ' Newest first, the same order the grid's sort descriptor applies later. This
            ' MessageBox call runs on the worker thread.
            docs = docs.OrderByDescending(Function(d) d.CreatedDateTime).ToList
        Catch ex As Exception
            MessageBox.Show("An Error has occurred loading Documents." & vbNewLine & vbNewLine & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs after DoWork ends. Only the GarbeTix case binds the grid, so for any other partner docs
    ''' is loaded but never shown.
    ''' </summary>
    Private Sub CplJacketDocumentsThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketDocumentsThread.RunWorkerCompleted
        'this is where we load the grid
        Select Case Partner
            Case "GarbeTix"
                ' BeginUpdate and EndUpdate bracket the sort and rebind, so the grid redraws once.
                ' The descriptor sorts the grid itself, which lets the user re-sort by column.
                uxDocumentsGarbeTixGridView.TableElement.BeginUpdate()
                uxDocumentsGarbeTixGridView.SortDescriptors.Clear()
                uxDocumentsGarbeTixGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
                uxDocumentsGarbeTixGridView.EnableSorting = True
                uxDocumentsGarbeTixGridView.DataSource = docs
                ' Set first row to current as this drives the available actions
                If docs.Count > 0 Then
                    ' ChildRows(0) is the first row in the sorted view, which is the newest
                    ' document.
                    uxDocumentsGarbeTixGridView.ChildRows(0).IsCurrent = True
                End If
                uxDocumentsGarbeTixGridView.TableElement.EndUpdate()
                ' The columns are resized after EndUpdate, so the widths fit the rows just loaded.
                ResizeGridColumns(uxDocumentsGarbeTixGridView)
                uxDocumentsGarbeTixWaitingBar.Visible = False
                uxDocumentsGarbeTixWaitingBar.StopWaiting()
        End Select


    End Sub

    ''' <summary>The partner's CPLs and jackets on this file, for the orders list.</summary>
    Private Sub CplJacketsOrdersThread_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles CplJacketsOrdersThread.DoWork
        ' CPLs come first and jackets after in the list, and the grid's CreatedDateTime sort puts
        ' them in date order for display. An exception here reaches the completed handler as
        ' e.Error.
        Using client As New TelteNexClient
            orders = client.GetCPLsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner).Concat(client.GetJacketsByUnderwriterAndCCMasterID(CcMasterId, ClientId, Partner)).ToList
        End Using
    End Sub

    Private Sub CplJacketsOrdersThread_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles CplJacketsOrdersThread.RunWorkerCompleted
        ' The waiting bar stops before the error check, so it stops on a failed load as well.
        uxOrdersWaitingBar.Visible = False
        uxOrdersWaitingBar.StopWaiting()
        If e.Error IsNot Nothing Then
            MessageBox.Show("An Error has occurred loading Orders." & vbNewLine & vbNewLine & e.Error.Message)
            ' On error the grid keeps the rows it had before.
            Return
        End If
        uxOrdersGridView.TableElement.BeginUpdate()
        uxOrdersGridView.SortDescriptors.Clear()
        uxOrdersGridView.SortDescriptors.Add(New SortDescriptor("CreatedDateTime", System.ComponentModel.ListSortDirection.Descending))
        uxOrdersGridView.EnableSorting = True
        uxOrdersGridView.DataSource = orders
        ' Making the newest order current gives the grid a selected row right after the load.
        If orders.Count > 0 Then uxOrdersGridView.ChildRows(0).IsCurrent = True
        uxOrdersGridView.TableElement.EndUpdate()
        ResizeGridColumns(uxOrdersGridView)
    End Sub

    Private Sub uxGetCplJacket_Click(ByVal sender As Object, ByVal e As EventArgs) Handles uxGetCplJacket.Click

        ' All eight dropdowns must have a value before anything is sent, so neither post function
        ' is reached with a missing ID.
        If uxAgentDropDown.SelectedValue = Nothing Or uxBranchesDropDown.SelectedValue = Nothing Or uxStateDropDown.SelectedValue = Nothing _
            Or uxCountyDropDown.SelectedValue = Nothing Or uxTransactionTypeDropDown.SelectedValue = Nothing Or uxFileTypeDropDown.SelectedValue = Nothing Or
           uxProductTypeDropDown.SelectedValue = Nothing Or uxProductCategoryDropDown.SelectedValue = Nothing Then
            MessageBox.Show("Please select a value for all fields.")
            Exit Sub
        End If

        ' IDs come from SelectedValue, while FileType, ProductCategory and ProductType take the
        ' shown Text. CCMasterID and ClientID go in as strings and are turned back into numbers
        ' with CLng and CInt in the post functions.
        Dim params As New LocalParametersAsString With {
            .AgentID = uxAgentDropDown.SelectedValue,
            .BranchID = uxBranchesDropDown.SelectedValue,
            .CCMasterID = CcMasterId.ToString,
            .ClientID = ClientId.ToString,
            .CountyID = uxCountyDropDown.SelectedValue,
            .EmailAddress = Creds.userName,
            .FileType = uxFileTypeDropDown.Text,
            .FileTypeID = uxFileTypeDropDown.SelectedValue,
            .ProductCategory = uxProductCategoryDropDown.Text,
            .ProductCategoryID = uxProductCategoryDropDown.SelectedValue,
            .ProductType = uxProductTypeDropDown.Text,
            .ProductTypeID = uxProductTypeDropDown.SelectedValue,
            .StateID = uxStateDropDown.SelectedValue,
            .TransactionTypeID = uxTransactionTypeDropDown.SelectedValue,
            .UseCPLAddress = uxInvestorUseCPL.Checked,
            .EndorsementList = GetEndorsementList()
            }
        ' The second argument joins agent and branch with "~", so agent 12 and branch 7 give
        ' "12~7".
        GetGarbeTixCPLJacket(params, uxAgentDropDown.SelectedValue & "~" & uxBranchesDropDown.SelectedValue)
    End Sub

    ''' <summary>
    ''' Builds one agEndorsement for each checked row of the endorsements grid, taking the IDs and
    ''' prices from its cells. With no row checked, the result is an empty list and not Nothing.
    ''' </summary>
    Private Function GetEndorsementList() As List(Of agEndorsement)
        Dim endorsements As New List(Of agEndorsement)
        Dim endorsement As agEndorsement
        For Each row In uxJacketEndorsementsRadGridView.Rows
            ' A checked box holds True, which converts to -1 and so passes; False and an empty
            ' cell (Nothing) both count as 0 and are skipped.
            If row.Cells("colSelected").Value <> 0 Then
                endorsement = New agEndorsement With {
                    .product_type = row.Cells("Name").Value,
                    .product_id = row.Cells("colID").Value,
                    .product_type_id = row.Cells("colProductTypeID").Value,
                    .void = New agEndorsementVoid With {
                        .request = False
                    },
                    .tps_prices = New agEndorsementTpsPrices With {
                        .discount = row.Cells("colDiscount").Value,
                        .gross = row.Cells("colNet").Value,
                        .net = row.Cells("colNet").Value,
                        .remittance = row.Cells("colRemittance").Value,
                        .retained = row.Cells("colRetained").Value
                    }
                }
                endorsements.Add(endorsement)
            End If

        Next

        Return endorsements
    End Function

    ''' <summary>
    ''' Adds a product to an order the file already has. The request is serialized with Newtonsoft
    ''' and POSTed through CallBrariZaAPI. The response comes back only when hasErrors is false; a
    ''' null response, an error response or an exception all return Nothing, after a message box for
    ''' the last two.
    ''' </summary>
    Private Function PostProduct(ByVal params As LocalParametersAsString) As newGarbeTixProductResponse
        Try
            Dim req As New newGarbeTixPostProductRequest
            req.endorsementList = params.EndorsementList
            req.agentID = params.AgentID
            req.branchID = params.BranchID
            ' A CCMasterID or ClientID string that is not numeric throws here, and the Catch below
            ' reports it as a PostProduct error.
            req.CCMasterID = CLng(params.CCMasterID)
            req.ClientID = CInt(params.ClientID)
            req.countyID = params.CountyID
            req.emailAddress = params.EmailAddress
            req.fileType = params.FileType
            req.fileTypeID = params.FileTypeID
            req.productCategory = params.ProductCategory
            req.productCategoryID = params.ProductCategoryID
            req.productType = params.ProductType
            req.productTypeID = params.ProductTypeID
            req.stateID = params.StateID
            req.transactionTypeID = params.TransactionTypeID
            req.useCPLAddress = CBool(params.UseCPLAddress)
            Dim response = JsonConvert.DeserializeObject(Of newGarbeTixProductResponse)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Client/New/CPLJacket/GarbeTix/PostProduct", JsonConvert.SerializeObject(req)))
            If response IsNot Nothing Then
                If response.hasErrors Then
                    ' The server's errorDescription is shown with the form's Text as the caption,
                    ' and the function then falls through to return Nothing.
                    MsgBox(response.errorDescription, vbOKOnly + vbCritical, Text)
                Else
                    Return response
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("PostProduct Error:" & vbNewLine & ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' Creates a new order. It builds the same request fields as PostProduct but sends them over
    ''' its own WebRequest, serialized with the shared jsonSerializer, and it returns the response
    ''' only when hasErrors is false.
    ''' </summary>
    Private Function PostOrder(ByVal params As LocalParametersAsString) As newGarbeTixOrderResponse
        Try

            'create request object
            Dim req As System.Net.WebRequest = Nothing

            ' This call builds its own WebRequest instead of using CallBrariZaAPI. Timeout is in
            ' milliseconds, so 60000 allows 60 seconds before the request fails into the Catch
            ' below.
            req = System.Net.WebRequest.Create(MakeRequestPath("Client/New/CPLJacket/GarbeTix/PostOrder"))
            req.Method = "POST"
            req.Timeout = 60000
            req.ContentType = "application/json"

            'now write the params
            Dim reqData As New newGarbeTixPostOrderRequest
            reqData.endorsementList = params.EndorsementList
            reqData.agentID = params.AgentID
            reqData.branchID = params.BranchID
            reqData.CCMasterID = CLng(params.CCMasterID)
            reqData.ClientID = CInt(params.ClientID)
            reqData.countyID = params.CountyID
            reqData.emailAddress = params.EmailAddress
            reqData.fileType = params.FileType
            reqData.fileTypeID = params.FileTypeID
            reqData.productCategory = params.ProductCategory
            reqData.productCategoryID = params.ProductCategoryID
            reqData.productType = params.ProductType
            reqData.productTypeID = params.ProductTypeID
            reqData.stateID = params.StateID
            reqData.transactionTypeID = params.TransactionTypeID
            reqData.useCPLAddress = CBool(params.UseCPLAddress)

            ' jsonSerializer is a shared field, so this raised MaxJsonLength stays in force for
            ' every later Deserialize call on the form.
            jsonSerializer.MaxJsonLength = Integer.MaxValue

            Dim jsonData As String = jsonSerializer.Serialize(reqData)

            ' ContentLength must be the UTF-8 byte count, not the string length; "é" is one
            ' character but two bytes. It has to be set before GetRequestStream is called.
            Dim buf() As Byte = System.Text.UTF8Encoding.UTF8.GetBytes(jsonData)
            req.ContentLength = buf.Length

            ' The body is written and the stream closed before GetResponse, which is the call that
            ' sends the request and waits.
            Using post As Stream = req.GetRequestStream
                post.Write(buf, 0, buf.Length)
            End Using
            Dim ResponseString As String = String.Empty

            Dim returnData As New newGarbeTixOrderResponse
            ' GetResponse throws a WebException for a non-success HTTP status or a timeout, and
            ' the Catch reports it as a PostOrder error.
            Using context = New StreamReader(req.GetResponse.GetResponseStream)
                ResponseString = context.ReadToEnd()
                returnData = jsonSerializer.Deserialize(Of newGarbeTixOrderResponse)(ResponseString)
            End Using

            If returnData IsNot Nothing Then
                If returnData.hasErrors Then
                    MsgBox(returnData.errorDescription, vbOKOnly + vbCritical, Text)
                Else
                    Return returnData
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("PostOrder Error:" & vbNewLine & ex.Message)
        End Try
        Return Nothing
    End Function

    ''' <summary>
    ''' A file that already holds a GarbeTix order (the back end keeps its file type) gets the
    ''' product added with PostProduct; any other file gets a new order with PostOrder. A failed
    ''' post has shown its message already. After a post the orders and documents reload.
    ''' agentBranch is the "agentID~branchID" pair the order goes under; params carries both.
    ''' </summary>
    Private Sub GetGarbeTixCPLJacket(ByVal params As LocalParametersAsString, ByVal agentBranch As String)
        Dim posted As Boolean
        Using New WaitCursor
            ' The WaitCursor scope covers only this lookup and the post, so the normal cursor is
            ' back before the refresh starts the workers.
            Dim jsonString As String = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/New/CPLJacket/GarbeTix/GetGarbeTixOrderFileType?CCMasterID=" + CcMasterId.ToString + "&ClientID=" + ClientId.ToString, "")
            ' The body is a JSON string. JSON null gives Nothing and an empty string gives "", and
            ' both lead to PostOrder; any other text, such as "X", leads to PostProduct.
            If String.IsNullOrEmpty(jsonSerializer.Deserialize(Of String)(jsonString)) Then
                posted = PostOrder(params) IsNot Nothing
            Else
                posted = PostProduct(params) IsNot Nothing
            End If
        End Using
        ' Calls the click handler directly so the refresh goes through the same busy checks as a
        ' user click.
        If posted Then uxRefreshOrders_Click(uxRefreshOrders, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Each selection loads the lists that hang on it; every loader returns early until its own
    ''' selections are made. The agent gives its branches and states, the state its counties,
    ''' agent, state and transaction type the file types, the file type the product categories,
    ''' and the category the product types and endorsements.
    ''' </summary>
    Private Sub uxAgentDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxAgentDropDown.SelectedIndexChanged
        ' A negative index comes with a cleared selection. Exiting here also keeps
        ' GetGarbeTixStateList from reading garbeTixAgentsList at index -1.
        If uxAgentDropDown.SelectedIndex < 0 Then Exit Sub
        GetGarbeTixBranches()
        GetGarbeTixStateList()
        GetGarbeTixFileTypes()
    End Sub

    Private Sub uxStateDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxStateDropDown.SelectedIndexChanged
        ' There is no index guard here, because GetGarbeTixCountyList checks SelectedValue itself.
        GetGarbeTixCountyList()
        GetGarbeTixFileTypes()
    End Sub

    Private Sub uxTransactionTypeDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxTransactionTypeDropDown.SelectedIndexChanged
        GetGarbeTixFileTypes()
    End Sub

    Private Sub uxFileTypeDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxFileTypeDropDown.SelectedIndexChanged
        GetGarbeTixProductCategories()
    End Sub

    Private Sub uxProductCategoryDropDown_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxProductCategoryDropDown.SelectedIndexChanged
        ' Product types and endorsements both depend on the category, so a cleared category skips
        ' both loads.
        If uxProductCategoryDropDown.SelectedIndex < 0 Then Exit Sub
        GetGarbeTixProductType()
        GetGarbeTixEndorsements()
    End Sub

    ''' <summary>
    ''' Shows the file's CPL address when "Use CPL Address" is checked, else the lender's address,
    ''' from the record the Load read.
    ''' </summary>
    Private Sub InvestorCPLAddress() Handles uxInvestorUseCPL.ToggleStateChanged
        ' VB allows a handler with no parameters for ToggleStateChanged. If entccMaster has not
        ' been read yet, the address text is left unchanged.
        If entccMaster Is Nothing Then Exit Sub
        If uxInvestorUseCPL.Checked Then
            ' MakeAddress output can span several lines, so its line breaks become spaces to fit
            ' the address on one line after the name.
            uxInvestorCPLAddress.Text = entccMaster.CPLNAME & " " & MakeAddress(entccMaster.CPLSTRET1, entccMaster.CPLSTRET2, entccMaster.CPLCITY, entccMaster.CPLSTATE, entccMaster.CPLZIP).Replace(Environment.NewLine, " ")
        Else
            uxInvestorCPLAddress.Text = entccMaster.LENDNAME & " " & MakeAddress(entccMaster.LENDSTRET1, entccMaster.LENDSTRET2, entccMaster.LENDCITY, entccMaster.LENDSTATE, entccMaster.LENDZIP).Replace(Environment.NewLine, " ")
        End If
    End Sub

End Class
