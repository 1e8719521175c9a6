' Builds and tracks DocuSign signing orders from a Windows form. The user picks documents and
' signers through a shared picker dialog, reorders or removes them in two grids, then posts them
' with the chosen account to a remote API. Load fetches the accounts and starts a background
' worker that loads the order history, and the completion handler binds it and picks the tab to
' show. The docs and signers lists are shared by every handler, and the add, remove and move code
' keeps Order/DocumentId and RecipientId as a 1-based sequence without gaps. Load reads
' creds.userName and fileNo, so both must be set before the form is shown.
Imports System.ComponentModel
Imports welteTix.Models
Imports welteTix.Models.DocuSign
Imports Newtonsoft.Json

Public Class DocuSign
    Public args() As String
    Public fileNo As String
    Public errorDesc As String = "**SUCCESS**"
    Public partner As String = String.Empty
    ''' <summary>
    ''' Used in every API call, where its userName is the account email.
    ''' </summary>
    Public creds As Credentials.LinkCredentials = Nothing
    ''' <summary>
    ''' Nothing hides the credentials button and the partner login items on Load.
    ''' </summary>
    Public credsCollab As Credentials.StoredCredentialResponse = Nothing
    Public docsInCloud As Boolean = False
    Private _docs As New List(Of AttachDocuments)
    Private _widestOrderTypes As Integer = 0
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing

    ''' <summary>
    ''' Created on Load. Each item's DocumentId is kept equal to its Order, so the ids sent to the
    ''' API follow the order shown in the grid.
    ''' </summary>
    Public docs As List(Of Models.DocuSign.Document)
    ''' <summary>
    ''' Created the first time a signer is added. RecipientId is both the signing order and the grid
    ''' sort key.
    ''' </summary>
    Public signers As List(Of Signer)

#Region "Background Work Threads"


    ''' <summary>
    ''' WithEvents lets the DoWork and RunWorkerCompleted handlers below attach through Handles. The
    ''' completion event comes back on the UI thread, so that handler can update the grids.
    ''' </summary>
    Private WithEvents _ordersThread As New BackgroundWorker

#End Region

#Region "Click Methods"

    ''' <summary>
    ''' Opens the picker in signer mode (screenType 1). New signers are numbered after the highest
    ''' current RecipientId: with signers 1, 2 and 3, two new picks get 4 and 5.
    ''' </summary>
    Private Sub btnAddSigner_Click(sender As Object, e As EventArgs) Handles btnAddSigner.Click
        Using win As New DocuSignDocsAndsigners()

            win.args = args
            win.ccMasterId = ccMasterId
            win.docsInCloud = docsInCloud
            win.clientId = clientId
            win.dbEngine = dbEngine
            win.screenType = 1
            win.creds = creds

            win.ShowDialog()
            ' The dialog's selection is read after ShowDialog returns but before the Using block
            ' disposes the dialog.
            If win.signer IsNot Nothing AndAlso win.signer.Count > 0 Then

                Dim order As Integer = 1

                If signers Is Nothing Then
                    signers = New List(Of Signer)
                End If

                If signers.Count > 0 Then
                    order = CInt(signers.Max(Function(i) i.RecipientId))
                    order += 1
                End If

                For Each s In win.signer
                    s.RecipientId = order
                    order += 1
                    signers.Add(s)
                Next

                ' Clearing the binding first makes the grid drop the old list before the new
                ' sorted copy is bound.
                uxSigners.DataSource = Nothing
                uxSigners.DataSource = signers.OrderBy(Function(i) i.RecipientId).ToList
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Opens the same picker in document mode (screenType 0). Picked documents are numbered after
    ''' the current highest Order.
    ''' </summary>
    Private Sub btnAddDocument_Click(sender As Object, e As EventArgs) Handles btnAddDocument.Click
        Dim order As Integer

        Using win As New DocuSignDocsAndsigners()
            win.args = args
            win.ccMasterId = ccMasterId
            win.docsInCloud = docsInCloud
            win.clientId = clientId
            win.dbEngine = dbEngine
            win.screenType = 0
            win.creds = creds
            win.ShowDialog()

            If docs Is Nothing Then
                docs = New List(Of Models.DocuSign.Document)
            End If

            If win.selDocs IsNot Nothing AndAlso win.selDocs.Count > 0 Then
                order = 1

                If docs.Count > 0 Then
                    order = CInt(docs.Max(Function(i) i.Order))
                    order += 1
                End If

                ' With documents at Order 1 and 2, two new picks become Order and DocumentId 3 and
                ' 4.
                For Each d In win.selDocs
                    d.Order = order
                    d.DocumentId = d.Order
                    order += 1
                Next

                docs.AddRange(win.selDocs)

                uxSelDocuments.DataSource = Nothing
                uxSelDocuments.DataSource = docs.OrderBy(Function(i) i.Order).ToList
            End If

        End Using
    End Sub

#End Region

#Region "Grid Methods"

    ''' <summary>
    ''' Removes the clicked document and closes the gap. Removing Order 2 from 1 to 4 shifts 3 and 4
    ''' down to 2 and 3.
    ''' </summary>
    Private Sub uxSelDocuments_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxSelDocuments.CommandCellClick
        Dim doc = DirectCast(e.Row.DataBoundItem, Models.DocuSign.Document)

        ' The grid is bound to a ToList copy, but the copy holds the same Document objects, so the
        ' bound item can be removed from docs.
        docs.Remove(doc)

        For Each s In docs
            If s.Order > doc.Order Then
                s.Order -= 1
                s.DocumentId = s.Order
            End If
        Next

        uxSelDocuments.DataSource = Nothing
        uxSelDocuments.DataSource = docs.OrderBy(Function(i) i.Order).ToList
    End Sub

    ''' <summary>
    ''' Same gap closing as for documents, applied to RecipientId. The loop variable is a Signer
    ''' despite its name.
    ''' </summary>
    Private Sub uxSigners_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxSigners.CommandCellClick
        Dim s = DirectCast(e.Row.DataBoundItem, Signer)

        signers.Remove(s)

        For Each doc In signers
            If doc.RecipientId > s.RecipientId Then
                doc.RecipientId -= 1
            End If
        Next

        uxSigners.DataSource = Nothing
        uxSigners.DataSource = signers.OrderBy(Function(i) i.RecipientId).ToList
    End Sub

#End Region

    ''' <summary>
    ''' Swaps the selected document with the one above it. Selected Order 3 becomes 2, and the
    ''' document at 2 becomes 3.
    ''' </summary>
    Private Sub cmdDocUp_Click(sender As Object, e As EventArgs) Handles cmdDocUp.Click
        Dim selectedDoc As Models.DocuSign.Document
        ' Declared as String, so the comparisons and the arithmetic below depend on VB converting
        ' it to a number.
        Dim selectedOrder As String
        Dim d As Models.DocuSign.Document

        If uxSelDocuments.SelectedRows Is Nothing OrElse uxSelDocuments.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        selectedDoc = DirectCast(uxSelDocuments.SelectedRows(0).DataBoundItem, Models.DocuSign.Document)

        ' Already first, so there is nothing above to swap with.
        If selectedDoc.Order = 1 Then
            Exit Sub
        End If

        selectedOrder = selectedDoc.Order

        ' Each item is visited once and only its own Order changes, so the swap works whichever of
        ' the two comes first in the list.
        For Each d In docs
            If d.Order = selectedOrder - 1 Then
                d.Order += 1
                d.DocumentId = d.Order
            ElseIf d.Order = selectedOrder Then
                d.Order = selectedOrder - 1
                d.DocumentId = d.Order
            End If
        Next

        uxSelDocuments.DataSource = Nothing
        uxSelDocuments.DataSource = docs.OrderBy(Function(i) i.Order).ToList
    End Sub


    ''' <summary>
    ''' Mirror of the move-up handler. It swaps the selected document with the one below it.
    ''' </summary>
    Private Sub cmdDocDown_Click(sender As Object, e As EventArgs) Handles cmdDocDown.Click
        Dim selectedDoc As Models.DocuSign.Document
        Dim selectedOrder As String
        Dim d As Models.DocuSign.Document

        If uxSelDocuments.SelectedRows Is Nothing OrElse uxSelDocuments.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        selectedDoc = DirectCast(uxSelDocuments.SelectedRows(0).DataBoundItem, Models.DocuSign.Document)

        ' Order equal to Count means the document is last, which holds only while the sequence has
        ' no gaps.
        If selectedDoc.Order = docs.Count Then
            Exit Sub
        End If

        selectedOrder = selectedDoc.Order

        For Each d In docs
            If d.Order = selectedOrder Then
                d.Order += 1
                d.DocumentId = d.Order
            ElseIf d.Order = selectedOrder + 1 Then
                d.Order = selectedOrder
                d.DocumentId = d.Order
            End If
        Next

        uxSelDocuments.DataSource = Nothing
        uxSelDocuments.DataSource = docs.OrderBy(Function(i) i.Order).ToList
    End Sub

    ''' <summary>
    ''' Swaps the selected signer with the previous RecipientId, in the same way as the document
    ''' move-up.
    ''' </summary>
    Private Sub cmdSignUp_Click(sender As Object, e As EventArgs) Handles cmdSignUp.Click
        Dim selectedSigner As Signer
        Dim selectedId As String

        If uxSigners.SelectedRows Is Nothing OrElse uxSigners.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        selectedSigner = DirectCast(uxSigners.SelectedRows(0).DataBoundItem, Signer)

        If selectedSigner.RecipientId = 1 Then
            Exit Sub
        End If

        selectedId = selectedSigner.RecipientId

        For Each s In signers
            If s.RecipientId = selectedId - 1 Then
                s.RecipientId += 1
            ElseIf s.RecipientId = selectedId Then
                s.RecipientId -= 1
            End If
        Next

        uxSigners.DataSource = Nothing
        uxSigners.DataSource = signers.OrderBy(Function(i) i.RecipientId).ToList
    End Sub

    ''' <summary>
    ''' Swaps the selected signer with the next RecipientId. It stops when the signer is last, as
    ''' RecipientId = Count.
    ''' </summary>
    Private Sub cmdSignDown_Click(sender As Object, e As EventArgs) Handles cmdSignDown.Click
        Dim selectedSigner As Signer
        Dim selectedId As String

        If uxSigners.SelectedRows Is Nothing OrElse uxSigners.SelectedRows.Count = 0 Then
            Exit Sub
        End If

        selectedSigner = DirectCast(uxSigners.SelectedRows(0).DataBoundItem, Signer)

        If selectedSigner.RecipientId = signers.Count Then
            Exit Sub
        End If

        selectedId = selectedSigner.RecipientId

        For Each s In signers
            If s.RecipientId = selectedId Then
                s.RecipientId += 1
            ElseIf s.RecipientId = selectedId + 1 Then
                s.RecipientId -= 1
            End If
        Next

        uxSigners.DataSource = Nothing
        uxSigners.DataSource = signers.OrderBy(Function(i) i.RecipientId).ToList
    End Sub

    ''' <summary>
    ''' Sends the current docs and signers as one order under the selected account. On success it
    ''' reloads the history so the new order appears.
    ''' </summary>
    Private Sub btnCreateOrder_Click(sender As Object, e As EventArgs) Handles btnCreateOrder.Click
        If uxDocuSignAccount.SelectedItem Is Nothing Then
            MsgBox("Please select an account", vbCritical, Me.Text)
            Exit Sub
        End If

        Dim OrderRequest As New DocusignRequest

        Dim selectedAccount = DirectCast(uxDocuSignAccount.SelectedItem.DataBoundItem, Account)

        OrderRequest.docs = docs
        OrderRequest.signers = signers
        OrderRequest.ClientID = clientId
        OrderRequest.ccMasterID = ccMasterId
        OrderRequest.emailAddress = creds.userName
        ' The combo's value is the AccountID because Load sets ValueMember. The base URL comes
        ' from the bound Account object.
        OrderRequest.AccountID = CStr(uxDocuSignAccount.SelectedItem.Value)
        OrderRequest.baseurl = selectedAccount.baseURL

        Dim atResp As Response

        ' The request is serialized to JSON and posted, and the reply's success flag decides
        ' between reloading and showing the error.
        atResp = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "DocuSign/CreateOrder", JsonConvert.SerializeObject(OrderRequest)))

        If atResp.success Then
            uxordersWaitingBar.Visible = True
            uxordersWaitingBar.StartWaiting()
            ' This reloads the history so the new order appears. RunWorkerAsync throws if the
            ' worker is still busy with an earlier load, so it is only started when idle.
            If Not _ordersThread.IsBusy Then
                _ordersThread.RunWorkerAsync()
            End If
        Else
            MsgBox(atResp.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

#Region "Miscellaneous"
    ''' <summary>
    ''' Loads the DocuSign accounts for the user, sets the toolbar labels, and starts the first
    ''' history load.
    ''' </summary>
    Private Sub DocuSign_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim accResult As String
        Dim accountsResp As Accounts

        docs = New List(Of Models.DocuSign.Document)

        popUpSessionURL.Hide()

        ' The email is escaped because it goes into the query string.
        accResult = APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"DocuSign/GetAccounts?emailAddress={Uri.EscapeDataString(creds.userName)}&ClientID={clientId}", "")

        accountsResp = JsonConvert.DeserializeObject(Of Accounts)(accResult)
        Me.Text = "Services Gateway - DocuSign - " & fileNo.Trim

        ' On failure the combo stays unbound and order creation is disabled. The CompletedDocs
        ' lookup then finds no account.
        If accountsResp.success = False Then
            MsgBox("Error getting DocuSign Account: " & accountsResp.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            btnCreateOrder.Enabled = False
        Else
            uxDocuSignAccount.DisplayMember = "AccountName"
            uxDocuSignAccount.ValueMember = "AccountID"
            uxDocuSignAccount.DataSource = accountsResp.accounts
        End If

        'Call up Closers' Link credentials
        btnCredentials.Visible = (credsCollab IsNot Nothing)

        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        ' The docs-in-cloud value is still written into the label, but the label and its separator
        ' are collapsed.
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        'Collab credentials
        If btnCredentials.Visible = False Then
            uxPartnerLoginSep.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLoginLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            uxPartnerLogin.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        Else
            uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
        End If

        ' Hides the tab close buttons and shows scroll buttons on the tab strip.
        RadPageView1.ViewElement.ShowItemCloseButton = False
        DirectCast(RadPageView1.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll

        uxordersWaitingBar.Visible = True
        uxordersWaitingBar.StartWaiting()
        ' No IsBusy check is needed here because the worker has not run before on this form.
        _ordersThread.RunWorkerAsync()
    End Sub


#End Region

#Region "Method Items"

    ''' <summary>
    ''' Runs on a worker thread and only fetches the orders. If the call or deserialization throws,
    ''' a message box is shown and e.Result stays Nothing, so the completion handler just hides the
    ''' waiting bar.
    ''' </summary>
    Private Sub _ordersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _ordersThread.DoWork
        Try

            ' The partner argument is fixed to DocuSign.
            e.Result = JsonConvert.DeserializeObject(Of Models.Nexsys.OrdersResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"RemoteSigning/GetOrders?ccMasterID={ccMasterId}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}&partner={"DocuSign"}", ""))

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Binds the history grid and picks the tab. The second page is enabled and selected only if at
    ''' least one order's status does not start with "Cancel".
    ''' </summary>
    Private Sub _ordersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _ordersThread.RunWorkerCompleted
        If e.Result IsNot Nothing Then
            Dim result As Models.Nexsys.OrdersResponse = e.Result

            If result.success = True Then
                ' The grid gets every order, cancelled ones included. Only the tab choice ignores
                ' cancelled orders.
                uxOrdersGrid.DataSource = result.orders

                If result IsNot Nothing Then
                    If result.orders IsNot Nothing AndAlso result.orders.Count > 0 Then
                        Dim orders As New Dictionary(Of String, String)
                        For Each oRow In result.orders
                            If Not oRow.OrderStatus.StartsWith("Cancel") Then
                                ' Dictionary.Add throws on a duplicate key, so two non-cancelled
                                ' rows with the same OrderID raise an exception here.
                                orders.Add(oRow.OrderID, "Order: " & oRow.OrderID)
                            End If
                        Next

                        ' If both orders have status Cancelled, the count is 0, so page 2 is
                        ' disabled and page 1 is selected.
                        If orders.Count = 0 Then
                            RadPageViewPage2.Enabled = False
                            RadPageView1.SelectedPage = RadPageViewPage1
                        Else
                            RadPageViewPage2.Enabled = True
                            RadPageView1.SelectedPage = RadPageViewPage2
                        End If
                    Else
                        RadPageViewPage2.Enabled = False
                        RadPageView1.SelectedPage = RadPageViewPage1
                    End If
                End If
            Else
                MsgBox(result.errormessage)
            End If
        End If

        ' Runs on every path, including a failed or empty fetch, so the waiting bar always stops.
        uxordersWaitingBar.Visible = False
        uxordersWaitingBar.StopWaiting()
    End Sub


#End Region

#Region "Messaging/Clipboard"
    ''' <summary>
    ''' Acts on an order row by column: show the participant URL in the popup, download the
    ''' completed documents, or open the URL.
    ''' </summary>
    Private Sub uxOrdersGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOrdersGrid.CommandCellClick
        Dim nxtOrder = DirectCast(e.Row.DataBoundItem, Models.Nexsys.tblRemoteSigningOrder)
        If e.Column.Name = "ParticipantURL" Then
            txtSessionURL.Text = nxtOrder.ParticipantURL
            popUpSessionURL.Show()
        ElseIf e.Column.Name = "CompletedDocs" Then

            ' The base URL comes from the loaded accounts that match the order's AccountID. If
            ' Load failed, DataSource is not a list, and the ?. chain yields Nothing.
            Dim account = TryCast(uxDocuSignAccount.DataSource, List(Of Account))?.Where(Function(i) i.AccountID = nxtOrder.AccountID).FirstOrDefault
            If account Is Nothing Then
                MsgBox("DocuSign account not found for this order", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            Dim OrderRequest As New DocusignRequest

            OrderRequest.ccMasterID = ccMasterId
            OrderRequest.ClientID = clientId
            OrderRequest.emailAddress = creds.userName
            OrderRequest.AccountID = nxtOrder.AccountID
            OrderRequest.orderID = nxtOrder.OrderID
            OrderRequest.baseurl = account.baseURL


            Dim resp As CompletedPackage

            ' Fetches the finished package for this order, using the same request type as order
            ' creation.
            resp = JsonConvert.DeserializeObject(Of CompletedPackage)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "DocuSign/GetCompletedPackage", JsonConvert.SerializeObject(OrderRequest)))

            If resp.success Then
                ' This local list hides the docs field, so the order being built is not touched.
                Dim docs As New List(Of Documentbyte)

                For Each doc In resp.docs
                    Dim fadoc As New Documentbyte

                    ' The Base64 text is passed on as-is. Names get the order id as a prefix, so
                    ' order A1's Contract.pdf becomes A1_Contract.pdf.
                    fadoc.docBytes = doc.DocumentBase64
                    fadoc.documentName = nxtOrder.OrderID & "_" & doc.Name


                    docs.Add(fadoc)
                Next

                Dim win As New JalsaLorDocuments With {.args = args,
                                                                          .partnerName = "DocuSign",
                                                                          .isXChangeClient = False,
                                                                          .creds = creds,
                                                                          .docsInCloud = docsInCloud,
                                                                          .documents = docs,
                                                                          .clientId = clientId,
                                                                          .ccMasterId = ccMasterId,
                                                                          .dbEngine = dbEngine}

                win.ShowDialog()
                win = Nothing

            Else
                MsgBox(resp.ErrorMessage, MsgBoxStyle.Critical, Me.Text)
            End If
        ElseIf e.Column.Name = "Digitize" Then
            Dim sessionUrl As String

            If String.IsNullOrEmpty(nxtOrder.ParticipantURL) Then
                System.Windows.Forms.MessageBox.Show("Session URL not found")
                Exit Sub
            End If

            sessionUrl = nxtOrder.ParticipantURL

            ' With UseShellExecute, the URL opens in the default handler. If that throws, the
            ' fallback starts iExplore.exe with the URL.
            Dim psi As New ProcessStartInfo(sessionUrl)
            psi.UseShellExecute = True
            psi.Verb = "open"

            Try
                System.Diagnostics.Process.Start(psi)
            Catch ex As Exception
                System.Diagnostics.Process.Start("iExplore.exe", sessionUrl)
            End Try

        End If

    End Sub

    ''' <summary>
    ''' Opens the email form with the popup's session URL as the message body.
    ''' </summary>
    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        Dim Branch As String = String.Empty

        ' Branch is always empty at this point, so the branch always comes from the saved
        ' MRUCompany setting.
        If String.IsNullOrEmpty(Branch) Then
            Branch = dalreZa.TelteNex.GetSettings.MRUCompany
        End If

        Using win As New EmailForm()
            ' Passes a copy of the args array, so the email form cannot change this form's array.
            win.args = args.ToArray
            win.MRUBranch = Branch
            win.DocsInCloud = docsInCloud
            win.EmailDoc = String.Empty
            win.EmailType = EmailType.Normal
            win.Attachments = Nothing
            win.Subject = Nothing
            win.Message = txtSessionURL.Text
            win.UseCompanyInfo = True
            win.ToAddress = String.Empty
            win.ShowDialog()
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        popUpSessionURL.Hide()
    End Sub

    ''' <summary>
    ''' Copies whatever is in the popup's URL box, which is the last URL shown.
    ''' </summary>
    Private Sub btnCopyToClip_Click(sender As Object, e As EventArgs) Handles btnCopyToClip.Click
        Clipboard.SetText(txtSessionURL.Text)
        MsgBox("Copied")
    End Sub
#End Region

#Region "Credentials"

    ''' <summary>
    ''' Runs the change-credentials step, then authenticates again; the second call's result
    ''' replaces the first. The partner login shows a user name only when the result is Connected
    ''' and stays blank otherwise.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        uxPartnerLogin.Text = String.Empty

        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, partner)
        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(clientId, creds, partner)

        If credsCollab IsNot Nothing Then
            If credsCollab.Result = Models.Credentials.AgentConnectionsResult.Connected Then
                uxPartnerLogin.Text = credsCollab.Credential.CollabUserName
            End If
        End If
    End Sub

#End Region

End Class
