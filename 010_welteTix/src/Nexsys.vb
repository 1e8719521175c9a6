' Manages remote online notarization orders for one file by calling a remote web API and showing
' the results in grids and pickers. On load the form fills its pickers from database records and
' starts a background fetch of orders. That fetch fills the order list, the orders grid, the
' participants grid and the documents grid. Each create, update, cancel, participant or document
' action makes a synchronous API call and then refreshes through the orders worker, the
' participants worker or LoadOrder. Most calls are keyed by the order selected in uxOrders.
' Callers must set args (at least three elements), fileNo, creds, credsCollab, clientId and
' ccMasterId before the form loads.
Imports System.Net.WebRequestMethods
Imports System.Text
Imports Newtonsoft.Json
Imports TXTextControl
Imports Spire.Pdf
Imports welteTix.Models.Credentials
Imports welteTix.ccLink
Imports welteTix.Models.Nexsys

Public Class Nexsys
    ''' <summary>
    ''' Only element 2 is read here, passed to the DAL constructors and the saved-documents helper;
    ''' the whole array is forwarded to child forms.
    ''' </summary>
    Public args As String()
    Public fileNo As String
    ''' <summary>
    ''' Reset to the success marker on every load; nothing else in this class reads or changes it.
    ''' </summary>
    Public errorDesc As String = "**SUCCESS**"
    Public partner As String = String.Empty
    Public creds As LinkCredentials = Nothing
    Public credsCollab As StoredCredentialResponse = Nothing
    ''' <summary>
    ''' Forwarded to the document helper and the child dialogs; also shown in a toolbar item that
    ''' Load collapses.
    ''' </summary>
    Public docsInCloud As Boolean = False
    ''' <summary>
    ''' Filled by _savedDocumentsThread on its worker thread from the saved-documents helper.
    ''' </summary>
    Dim _docs As New List(Of AttachDocuments)
    Dim _widestOrderTypes As Integer = 0
    Public ccMasterId As Long = 0
    Public clientId As Integer = 0
    Public dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Loaded once in LoadScreen and handed to the participant dialog for both adding and updating.
    ''' </summary>
    Dim bsInfoRecords As List(Of BSINFO)
    ''' <summary>
    ''' Read in LoadScreen only to default the scheduled date to the file's close date.
    ''' </summary>
    Dim ccMasterRecord As CCMASTER
    ''' <summary>
    ''' Raised while uxOrders is rebound so that uxOrders_SelectedIndexChanged does not call
    ''' LoadOrder for each selection the rebinding passes through.
    ''' </summary>
    Dim bLoading As Boolean = False
    ''' <summary>
    ''' True only after the orders load finds at least one order that is not cancelled.
    ''' </summary>
    Dim orderExists As Boolean = False
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach to whichever worker instance the field
    ''' holds, including one assigned later.
    ''' </summary>
    Dim WithEvents _savedDocumentsThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _ordersThread As New System.ComponentModel.BackgroundWorker
    Private WithEvents _ReloadParticipantThread As New System.ComponentModel.BackgroundWorker
    Dim participants As List(Of Participant)


    ''' <summary>
    ''' Load sets up the UI, starts the asynchronous orders fetch and then runs LoadScreen on the UI
    ''' thread, so the worker's completion handler runs after LoadScreen has bound the pickers.
    ''' </summary>
    Private Sub Nexsys_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Services Gateway - " & partner & " - " & fileNo.Trim
        errorDesc = "**SUCCESS**"

        popUpSessionURL.Hide()

        ' Only client admins see the button that changes the partner login.
        If HelperFunctions.IsUserClientAdmin(clientId, creds.userName) Then
            btnCredentials.Visible = True
        Else
            btnCredentials.Visible = False
        End If

        uxUser.Text = creds.userName
        uxUserLabel.Text = "Closers' Link User:"
        uxDocsInCloud.Text = docsInCloud.ToString
        uxDocsInCloudLabel.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        CommandBarSeparator1.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
        uxDocsInCloud.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        uxPartnerLogin.Text = credsCollab.Credential.CollabUserName

        ' Hides the per-tab close buttons and uses scroll buttons when the tabs overflow the
        ' strip.
        CType(RadPageView1.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).ShowItemCloseButton = False
        CType(RadPageView1.ViewElement, Telerik.WinControls.UI.RadPageViewStripElement).StripButtons = Telerik.WinControls.UI.StripViewButtons.Scroll

        ' A fresh worker replaces the field; because the field is WithEvents, the DoWork and
        ' RunWorkerCompleted handlers attach to the new instance.
        _ordersThread = New System.ComponentModel.BackgroundWorker
        _ordersThread.RunWorkerAsync()
        ' Defaults to now; LoadScreen, which runs next, may replace the date with the file's close
        ' date.
        uxScheduledDate.Value = Date.Now
        uxScheduledTime.Value = Date.Now
        LoadScreen()
    End Sub

    ''' <summary>
    ''' Both order-type combos offer a single entry whose value "RemoteSigning" is what gets sent as
    ''' orderType.
    ''' </summary>
    Private Sub LoadScreen()
        uxOrderType.Items.Clear()
        uxOrderType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Remote Online Notarization", "RemoteSigning"))

        uxUpdateOrderType.Items.Clear()
        uxUpdateOrderType.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Remote Online Notarization", "RemoteSigning"))

        uxOrderType.SelectedIndex = 0

        ' Participant records for the file, later passed to the participant dialog.
        bsInfoRecords = New BsInfoDAL(args(2), dbEngine).GetRecord(fileNo)

        ' The DataSource is cleared before the members are changed so that the new list binds with
        ' "name" shown and "abbreviation" as the value.
        uxSigningState.DataSource = Nothing
        uxSigningState.DisplayMember = "name"
        uxSigningState.ValueMember = "abbreviation"
        uxSigningState.DataSource = StateRoutinesClass.LoadStates(True)

        uxUpdateSignState.DataSource = Nothing
        uxUpdateSignState.DisplayMember = "name"
        uxUpdateSignState.ValueMember = "abbreviation"
        uxUpdateSignState.DataSource = StateRoutinesClass.LoadStates(True)


        ccMasterRecord = New CcMasterDAL(args(2), dbEngine).GetRecord(fileNo)

        ' The close date is used only when it has a value and is not Date.MinValue; otherwise the
        ' date stays at today.
        If ccMasterRecord.CLOSEDATE.HasValue AndAlso ccMasterRecord.CLOSEDATE <> Date.MinValue Then
            uxScheduledDate.Value = ccMasterRecord.CLOSEDATE.Value
        End If

        ' The time is always reset to the current time, whatever time part the close date carries.
        uxScheduledTime.Value = Date.Now
        ' Property record 1 for the file; its full state name is converted to initials to match
        ' the combo's abbreviation ValueMember.
        Dim pvData = New PropertyDAL(args(2), dbEngine).GetRecord(fileNo, 1)

        If pvData IsNot Nothing Then

            If pvData.PROPSTATE IsNot Nothing Then
                uxSigningState.SelectedValue = HelperFunctions.StateNameToInitials(pvData.PROPSTATE)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shows a file-type icon before the document name. Each extension's small icon is fetched once
    ''' and cached in ImageList1 under that key, so "a.pdf" and "b.pdf" share the ".pdf" image.
    ''' </summary>
    Private Sub uxAttachDocumentsGridView_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs)
        If e.Column.Name = "DocName" Then
            Dim ex As String = System.IO.Path.GetExtension(e.CellElement.Text)

            ' Path.GetExtension returns a leading dot or an empty string; an empty result becomes
            ' "." so there is still a usable key.
            If ex.IndexOf(".") = -1 Then
                ex = "." & ex
            End If
            If Not ImageList1.Images.ContainsKey(ex) Then
                ImageList1.Images.Add(ex, IconClass.GetSmallIconFromExtension(ex).ToBitmap)
            End If
            e.CellElement.Image = ImageList1.Images(ex)
            e.CellElement.ImageAlignment = ContentAlignment.MiddleLeft
            e.CellElement.TextImageRelation = TextImageRelation.ImageBeforeText
        Else
            ' Other columns clear the locally set image values, because the grid reuses cell
            ' elements and would otherwise keep an icon from a DocName cell.
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.ImageAlignmentProperty, Telerik.WinControls.ValueResetFlags.Local)
            e.CellElement.ResetValue(Telerik.WinControls.UI.LightVisualElement.TextImageRelationProperty, Telerik.WinControls.ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Runs off the UI thread and only assigns _docs; no UI is touched here.
    ''' </summary>
    Private Sub _savedDocumentsThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _savedDocumentsThread.DoWork
        _docs = HelperFunctions.GetSavedDocuments(clientId, ccMasterId, args(2), fileNo.Trim, docsInCloud, Nothing)
    End Sub


    ''' <summary>
    ''' Refetches participants for the selected order. The selection is read through Invoke because
    ''' DoWork runs off the UI thread. On an exception e.Result stays Nothing, so the completion
    ''' handler does nothing.
    ''' </summary>
    Private Sub _ReloadParticipantThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _ReloadParticipantThread.DoWork
        Try
            Dim response As ParticipantsResponse
            Dim tempOrderid As String = CStr(uxOrders.Invoke(New Func(Of Object)(Function() uxOrders.SelectedItem.Value)))
            response = JsonConvert.DeserializeObject(Of ParticipantsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/GetParticipants?OrderID={tempOrderid}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))
            e.Result = response
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread; it binds the participants only when the fetch produced a result and
    ''' the API reported success.
    ''' </summary>
    Private Sub _ReloadParticipantThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _ReloadParticipantThread.RunWorkerCompleted
        If e.Result IsNot Nothing Then
            Dim response As ParticipantsResponse = DirectCast(e.Result, ParticipantsResponse)
            If response.success Then
                uxParticipants.DataSource = response.particpants
            Else
                MsgBox(response.ErrorMessage, vbCritical, Me.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fetches every order for this file and client with partner=Nexsys. On an exception e.Result
    ''' stays Nothing and the completion handler skips all UI updates.
    ''' </summary>
    Private Sub _ordersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _ordersThread.DoWork
        Dim response As OrdersResponse
        Try
            response = JsonConvert.DeserializeObject(Of OrdersResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"RemoteSigning/GetOrders?ccMasterID={ccMasterId}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}&partner=Nexsys", ""))
            e.Result = response
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Binds the full order list to the grid, but the dropdown gets only orders whose status does
    ''' not start with "Cancel". A Dictionary is keyed by OrderID, so a repeated OrderID would make
    ''' Add throw. Display text uses the format MM/dd/yyyy hh:mm tt, a 12-hour clock with AM or PM.
    ''' </summary>
    Private Sub _ordersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _ordersThread.RunWorkerCompleted
        If e.Result IsNot Nothing Then
            Dim items As New Dictionary(Of String, String)
            Dim data As OrdersResponse = CType(e.Result, OrdersResponse)

            If data.success Then

                uxOrdersGrid.DataSource = data.orders
                ' Base address kept for the digitize and copy buttons, which append the selected
                ' order ID to it.
                NexsysURI = data.NexsysURI

                If data IsNot Nothing AndAlso data.orders IsNot Nothing AndAlso data.orders.Count > 0 Then
                    For Each order In data.orders
                        If Not order.OrderStatus.StartsWith("Cancel") Then
                            items.Add(order.OrderID, "Order: " & order.OrderID & " - Scheduled Date:" & order.ScheduleDate.Value.ToString("MM/dd/yyyy hh:mm tt"))
                        End If
                    Next

                    ' Rebinding fires selection changes; the flag stops each one from making a
                    ' synchronous LoadOrder call.
                    bLoading = True
                    uxOrders.DisplayMember = "Value"
                    uxOrders.ValueMember = "Key"
                    uxOrders.DataSource = items

                    ' Selects the order the server marks as current; if that order is cancelled it
                    ' is not in items and the selection does not move to it.
                    uxOrders.SelectedValue = data.orderID
                    bLoading = False

                    ' Orders exist but all are cancelled: the order-detail page is disabled and
                    ' the create page is shown.
                    If items.Count() = 0 Then
                        RadPageViewPage2.Enabled = False
                        RadPageView1.SelectedPage = RadPageViewPage1
                        orderExists = False
                        Exit Sub
                    End If

                    orderExists = True
                    RadPageViewPage2.Enabled = True
                    RadPageView1.SelectedPage = RadPageViewPage2
                    ' Both grids are cleared first so that a response without a participants or
                    ' documents section does not leave another order's rows visible.
                    uxParticipants.DataSource = Nothing
                    uxDocuments.DataSource = Nothing

                    ' A missing section is skipped silently; only a present section that reports
                    ' failure shows an error.
                    If data.participants IsNot Nothing AndAlso data.participants.success Then
                        uxParticipants.DataSource = data.participants.particpants
                    ElseIf data.participants IsNot Nothing AndAlso Not data.participants.success Then
                        MsgBox($"Error loading participants: {data.participants.ErrorMessage}", vbCritical, Me.Text)
                    End If

                    If data.documents IsNot Nothing AndAlso data.documents.success Then
                        uxDocuments.DataSource = data.documents.documents
                    ElseIf data.documents IsNot Nothing AndAlso Not data.documents.success Then
                        MsgBox($"Error loading documents: {data.documents.ErrorMessage}", vbCritical, Me.Text)
                    End If

                    ' data.orderID decides which order the edit popup shows. Without a match the
                    ' Edit Order link is hidden.
                    Dim tempOrder = data.orders.Where(Function(i) i.OrderID = data.orderID).FirstOrDefault

                    ' Copies the current order into the edit controls. btnUpdateOrder.Tag carries
                    ' the OrderID that btnUpdateOrder_Click sends back.
                    If tempOrder IsNot Nothing Then
                        uxUpdateOrderType.SelectedValue = tempOrder.OrderType
                        uxUpdateScheduledDate.Value = tempOrder.ScheduleDate.Value.Date
                        uxUpdatescheduledTime.Value = tempOrder.ScheduleDate
                        uxUpdateSignState.SelectedValue = tempOrder.signingState
                        btnUpdateOrder.Tag = tempOrder.OrderID
                        uxEditOrder.Visible = True
                    Else
                        uxEditOrder.Visible = False
                    End If

                Else
                    ' No orders at all, so the form stays on the create page with the detail page
                    ' disabled.
                    RadPageViewPage2.Enabled = False
                    RadPageView1.SelectedPage = RadPageViewPage1
                    orderExists = False
                End If

            Else
                ' The API answered but reported failure; its error message is shown.
                MsgBox(CType(e.Result, OrdersResponse).errormessage)
            End If

        End If

    End Sub

    Private Sub uxCreateOrder_Click(sender As Object, e As EventArgs) Handles uxCreateOrder.Click

        ' Any time part of the date picker is dropped because only .Date is used before the time
        ' picker's TimeOfDay is added.
        Dim tempDate As Date = uxScheduledDate.Value
        ' The picked date and time are joined and then converted to UTC for scheduledDateTime,
        ' while scheduledDateTimeTZClient keeps the local wall-clock values. At UTC-5, with
        ' 12/11/2019 00:00 and 11:15:17 picked, this sends 12/11/2019 16:15:17 and 12/11/2019
        ' 11:15:17. Milliseconds are dropped.
        tempDate = tempDate.Date.Add(uxScheduledTime.Value.Value.TimeOfDay).ToUniversalTime()
        Dim orderDate As Date = tempDate.Date
        Dim orderTime As Date = tempDate

        ' Rebuilt from whole seconds, so sub-second parts of the UTC value never reach the
        ' request.
        Dim SelectedRow As Date = New Date(orderDate.Year, orderDate.Month, orderDate.Day, orderTime.Hour, orderTime.Minute, orderTime.Second)
        ' The anonymous object is serialized to JSON with these property names as keys; orderType
        ' and signingStateCode come from the combos' selected values.
        Dim lenderRequest = New With {.fileNo = fileNo, .ccMasterID = ccMasterId, .ClientID = clientId, .orderType = uxOrderType.SelectedItem.Value, .signingStateCode = uxSigningState.SelectedItem.Value, .scheduledDateTime = SelectedRow, .scheduledDateTimeTZClient = New Date(uxScheduledDate.Value.Year, uxScheduledDate.Value.Month, uxScheduledDate.Value.Day, uxScheduledTime.Value.Value.Hour, uxScheduledTime.Value.Value.Minute, uxScheduledTime.Value.Value.Second), .emailAddress = creds.userName}
        ' Synchronous call on the UI thread. On success the orders worker is restarted to reload
        ' the grid and dropdown; RunWorkerAsync requires that worker not to be busy.
        Dim response As Resp = JsonConvert.DeserializeObject(Of Resp)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Nexsys/CreateOrder", JsonConvert.SerializeObject(lenderRequest)))

        If response.success Then
            _ordersThread.RunWorkerAsync()

        Else
            MsgBox(response.errormessage, vbCritical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Handles the Update and Delete buttons of the participants grid. Both end by restarting the
    ''' participants worker, which reloads participants for the selected order.
    ''' </summary>
    Private Sub uxParticipants_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxParticipants.CommandCellClick


        If e.Column.Name = "Update" Then

            ' The dialog edits the bound participant; a non-Nothing selected after it closes is
            ' sent as UpdateParticipant.
            Using fm As New NexsysParticipant
                fm.bsinfo = bsInfoRecords
                fm.dbEngine = dbEngine
                fm.args = args
                fm.selected = e.Row.DataBoundItem
                fm.ClientID = clientId
                fm.creds = creds
                fm.ccMasterID = ccMasterId
                fm.orderID = uxOrders.SelectedValue
                fm.ShowDialog()

                If fm.selected IsNot Nothing Then
                    Dim request = New ParticipantRequest
                    request.UpdateParticipant = fm.selected
                    request.emailAddress = creds.userName
                    request.ClientID = clientId
                    request.ccMasterID = ccMasterId

                    Dim response As Resp = JsonConvert.DeserializeObject(Of Resp)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Nexsys/UpdateParticipant", JsonConvert.SerializeObject(request)))

                    If response.success Then
                        _ReloadParticipantThread.RunWorkerAsync()

                    Else
                        MsgBox(response.errormessage, vbCritical, Me.Text)
                    End If
                End If

            End Using

        ElseIf e.Column.Name = "Delete" Then

            ' Any answer other than Yes cancels the delete.
            If MsgBox("Are you sure you want to delete this participant?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
            Dim selected As Participant = e.Row.DataBoundItem
            ' The API returns a JSON string. An empty string means success; any other text is
            ' treated as the error message.
            Dim response As String = JsonConvert.DeserializeObject(Of String)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Nexsys/DeleteParticipant?participantID=" & CStr(selected.Id) & "&emailAddress=" & Uri.EscapeDataString(creds.userName) & "&ClientID=" & CStr(clientId), ""))

            If String.IsNullOrEmpty(response) Then
                _ReloadParticipantThread.RunWorkerAsync()
            Else
                MsgBox(response, vbCritical, Me.Text)
            End If

        End If

    End Sub

    ''' <summary>
    ''' Adds a participant through the same dialog and places it after the existing ones. The dialog
    ''' here gets no dbEngine or args, unlike the update path.
    ''' </summary>
    Private Sub uxAddParticipants_Click(sender As Object, e As EventArgs) Handles uxAddParticipant.Click
        Using fm As New NexsysParticipant
            fm.bsinfo = bsInfoRecords
            fm.ClientID = clientId
            fm.creds = creds
            fm.ccMasterID = ccMasterId
            fm.orderID = uxOrders.SelectedValue
            fm.ShowDialog()

            If fm.selected IsNot Nothing Then
                Dim request = New ParticipantRequest
                request.AddParticipant = fm.selected
                request.emailAddress = creds.userName
                request.ClientID = clientId
                request.ccMasterID = ccMasterId
                request.orderID = uxOrders.SelectedItem.Value
                Dim currentParticipants As List(Of Participant) = CType(uxParticipants.DataSource, List(Of Participant))

                ' Numbering starts at 1 for an empty or unbound grid; otherwise it is the highest
                ' existing sequenceNumber plus one, so 1, 2 and 4 give 5.
                If currentParticipants Is Nothing OrElse currentParticipants.Count = 0 Then
                    request.AddParticipant.sequenceNumber = 1
                Else
                    request.AddParticipant.sequenceNumber = currentParticipants.Max(Function(i) i.sequenceNumber) + 1

                End If

                Dim response As Resp = JsonConvert.DeserializeObject(Of Resp)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Nexsys/AddParticipant", JsonConvert.SerializeObject(request)))

                If response.success Then
                    _ReloadParticipantThread.RunWorkerAsync()

                Else
                    MsgBox(response.errormessage, vbCritical, Me.Text)
                End If
            End If

        End Using

    End Sub

    ''' <summary>
    ''' Opens the document dialog for the selected order, then reloads that order's participants and
    ''' documents however the dialog was closed.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click
        Using fm As New NexsysDocument
            fm.args = args
            fm.ccMasterId = ccMasterId
            fm.clientId = clientId
            fm.dbEngine = dbEngine
            fm.docsInCloud = docsInCloud
            fm.fileNo = fileNo
            fm.creds = creds
            fm.orderID = uxOrders.SelectedItem.Value

            fm.ShowDialog()
            LoadOrder()
        End Using
    End Sub

    ''' <summary>
    ''' User-driven selection changes reload the order; changes made while bLoading is set or that
    ''' leave no selection are ignored.
    ''' </summary>
    Private Sub uxOrders_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles uxOrders.SelectedIndexChanged
        If bLoading Then Exit Sub

        If uxOrders.SelectedItem IsNot Nothing Then
            LoadOrder()
        End If


    End Sub

    ''' <summary>
    ''' Synchronously fetches one order's participants and documents and rebinds both grids. Unlike
    ''' the orders completion handler, it leaves a grid unchanged when its section is missing.
    ''' </summary>
    Private Sub LoadOrder()

        Dim data As OrdersResponse = JsonConvert.DeserializeObject(Of OrdersResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"RemoteSigning/GetOrderDetail?orderID={uxOrders.SelectedItem.Value}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))

        If data.success Then

            If data.participants IsNot Nothing AndAlso data.participants.success Then
                uxParticipants.DataSource = data.participants.particpants
            ElseIf data.participants IsNot Nothing Then
                MsgBox($"Error loading participants: {data.participants.ErrorMessage}", vbCritical, Me.Text)
            End If

            If data.documents IsNot Nothing AndAlso data.documents.success Then
                uxDocuments.DataSource = data.documents.documents
            ElseIf data.documents IsNot Nothing Then
                MsgBox($"Error loading documents: {data.documents.ErrorMessage}", vbCritical, Me.Text)
            End If

        Else
            MsgBox($" Error getting order details: {data.errormessage}", vbCritical, "Nexsys")
        End If
    End Sub

    ''' <summary>
    ''' Only the Delete column acts, and only for documents with a positive id; there is no
    ''' confirmation before the API call.
    ''' </summary>
    Private Sub uxDocuments_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxDocuments.CommandCellClick

        If e.Column.Name = "Delete" Then
            Dim selected As Models.Nexsys.document = CType(e.Row.DataBoundItem, Models.Nexsys.document)
            If selected.id > 0 Then
                Dim result As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/DeleteDocument?DocumentID={selected.id}&emailAddress={Uri.EscapeDataString(creds.userName)}&ClientID={clientId}", ""))

                If result.success Then
                    LoadOrder()
                Else
                    MsgBox($"Error : {result.ErrorMessage}", vbCritical, Me.Text)
                End If


            End If
        End If
    End Sub

    ''' <summary>
    ''' For the URL column, the button text set in uxOrdersGrid_CellFormatting picks the source.
    ''' "View URL" parses the URLs stored on the order row, and any other text fetches fresh URLs
    ''' from the API.
    ''' </summary>
    Private Sub uxOrdersGrid_CommandCellClick(sender As Object, e As Telerik.WinControls.UI.GridViewCellEventArgs) Handles uxOrdersGrid.CommandCellClick
        If e.Column.Name = "ParticipantURL" Then
            Dim cellElement As Telerik.WinControls.UI.GridCommandCellElement = CType(sender, Telerik.WinControls.UI.GridCommandCellElement)
            Dim selected As tblRemoteSigningOrder = CType(e.Row.DataBoundItem, tblRemoteSigningOrder)
            If cellElement.CommandButton.Text = "View URL" Then
                ShowuRL(JsonConvert.DeserializeObject(Of SessionURL)(selected.ParticipantURL), selected.OrderID)
            Else
                Dim response As SessionURL = JsonConvert.DeserializeObject(Of SessionURL)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/GetsessionURL?OrderID={selected.OrderID}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))

                If response.success Then
                    ShowuRL(response, selected.OrderID)
                Else
                    MsgBox($"Error getting URL - {response.errormessage}", vbCritical, Me.Text)
                End If
            End If
        ElseIf e.Column.Name = "Cancel" Then
            Dim selected As tblRemoteSigningOrder = CType(e.Row.DataBoundItem, tblRemoteSigningOrder)
            ' Cancels without confirmation. On success the orders worker is restarted, which
            ' removes the order from the dropdown because of its "Cancel" status prefix.
            Dim result As Response = JsonConvert.DeserializeObject(Of Response)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/CancelOrder?OrderID={selected.OrderID}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))

            If result.success Then
                _ordersThread.RunWorkerAsync()
                MsgBox("Order Cancelled successfully", vbInformation, Me.Text)
            Else
                MsgBox($"Error cancelling order : {result.ErrorMessage}", vbCritical, Me.Text)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Builds one line per participant as name, role and URL, each preceded by a newline and
    ''' followed by one. The order ID is kept on the refresh button's Tag so btnGetLatestURL_Click
    ''' can refetch.
    ''' </summary>
    Private Sub ShowuRL(session As SessionURL, orderID As String)

        Dim links As New StringBuilder

        For Each link In session.participantUrls
            links.Append(Environment.NewLine)
            links.Append(link.firstName).Append(" ").Append(link.lastName).Append(" - ").Append(link.participantRole).Append(" - ").Append(link.url).Append(Environment.NewLine)
        Next
        btnGetLatestURL.Tag = orderID
        txtSessionURL.Text = links.ToString

        popUpSessionURL.Show()
    End Sub

    ''' <summary>
    ''' A URL cell is disabled for cancelled orders, and also when no URL is stored and the status
    ''' is not exactly "READY". A READY order without a stored URL keeps the default button, and
    ''' clicking it fetches the URL.
    ''' </summary>
    Private Sub uxOrdersGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxOrdersGrid.CellFormatting
        If e.Column.Name = "ParticipantURL" Then
            Dim selected As tblRemoteSigningOrder = CType(e.Row.DataBoundItem, tblRemoteSigningOrder)
            If selected.OrderStatus.StartsWith("Cancel") Then
                e.CellElement.Enabled = False
            End If

            If Not String.IsNullOrEmpty(selected.ParticipantURL) Then
                CType(e.CellElement, Telerik.WinControls.UI.GridCommandCellElement).CommandButton.Text = "View URL"
            ElseIf selected.OrderStatus <> "READY" Then
                e.CellElement.Enabled = False
            End If
        ElseIf e.Column.Name = "Cancel" Then
            Dim selected As tblRemoteSigningOrder = CType(e.Row.DataBoundItem, tblRemoteSigningOrder)
            If selected.OrderStatus.StartsWith("Cancel") Then
                e.CellElement.Enabled = False
            End If
        End If
    End Sub

    Private Sub btnEmail_Click(sender As Object, e As EventArgs) Handles btnEmail.Click
        ' The branch starts empty, so it is always taken from the MRUCompany setting.
        Dim mruBranch As String = String.Empty

        If String.IsNullOrEmpty(mruBranch) Then mruBranch = dalreZa.TelteNex.GetSettings().MRUCompany

        ' Opens a normal email prefilled with the session URL text as the message; no recipient,
        ' subject or attachments are set.
        Using ef As New EmailForm
            ef.args = args.ToArray
            ef.MRUBranch = mruBranch
            ef.DocsInCloud = docsInCloud

            ef.EmailDoc = String.Empty

            ef.EmailType = EmailType.Normal
            ef.Attachments = Nothing
            ef.Subject = Nothing
            ef.Message = txtSessionURL.Text
            ef.UseCompanyInfo = True
            ef.ToAddress = String.Empty

            ef.ShowDialog()
        End Using
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        popUpSessionURL.Hide()
    End Sub

    ''' <summary>
    ''' Downloads the selected order's files as a name-to-bytes map. Each entry is wrapped in a
    ''' Documentbyte and the list is handed to the document dialog, which runs with the partner name
    ''' "Nexsys".
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Dim response As DownloadDocsResponse = JsonConvert.DeserializeObject(Of DownloadDocsResponse)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/DownloadDocuments?OrderID={uxOrders.SelectedValue}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))

        If response.success Then
            Dim documents As New List(Of Documentbyte)

            For Each fileName In response.files.Keys
                Dim tempdoc As New Documentbyte
                tempdoc.documentName = fileName
                tempdoc.docBytes = response.files(fileName)
                documents.Add(tempdoc)

            Next

            Using fad As New JalsaLorDocuments()
                fad.args = args
                fad.partnerName = "Nexsys"
                fad.isXChangeClient = False
                fad.creds = creds
                fad.docsInCloud = docsInCloud
                fad.documents = documents

                fad.clientId = clientId
                fad.ccMasterId = ccMasterId
                fad.dbEngine = dbEngine
                fad.ShowDialog()

            End Using

        Else
            MsgBox($"Error downloading files : {response.ErrorMessage}", MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Refetches the session URLs for the order stored in the Tag by ShowuRL and redraws the popup.
    ''' </summary>
    Private Sub btnGetLatestURL_Click(sender As Object, e As EventArgs) Handles btnGetLatestURL.Click
        Dim response As SessionURL = JsonConvert.DeserializeObject(Of SessionURL)(APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, $"Nexsys/GetsessionURL?OrderID={btnGetLatestURL.Tag}&ClientID={clientId}&emailAddress={Uri.EscapeDataString(creds.userName)}", ""))

        If response.success Then
            ShowuRL(response, btnGetLatestURL.Tag)
        Else
            MsgBox($"Error getting URL - {response.errormessage}", vbCritical, Me.Text)
        End If
    End Sub

    Private Sub btnUpdateOrder_Click(sender As Object, e As EventArgs) Handles btnUpdateOrder.Click
        'update order

        Dim tempDate As Date = uxUpdateScheduledDate.Value
        ' This uses the same UTC conversion as order creation. The request goes to the
        ' CreateOrder endpoint with updateOrder set and the OrderID that the orders load stored in
        ' btnUpdateOrder.Tag.
        tempDate = tempDate.Date.Add(uxUpdatescheduledTime.Value.Value.TimeOfDay).ToUniversalTime()
        Dim orderDate As Date = tempDate.Date
        Dim orderTime As Date = tempDate

        Dim SelectedRow As Date = New Date(orderDate.Year, orderDate.Month, orderDate.Day, orderTime.Hour, orderTime.Minute, orderTime.Second)
        ' Same request as uxCreateOrder_Click plus updateOrder = True and the OrderID, built from
        ' the edit-page controls.
        Dim lenderRequest = New With {.fileNo = fileNo, .ccMasterID = ccMasterId, .ClientID = clientId, .orderType = uxUpdateOrderType.SelectedItem.Value, .signingStateCode = uxUpdateSignState.SelectedItem.Value, .scheduledDateTimeTZClient = New Date(uxUpdateScheduledDate.Value.Year, uxUpdateScheduledDate.Value.Month, uxUpdateScheduledDate.Value.Day, uxUpdatescheduledTime.Value.Value.Hour, uxUpdatescheduledTime.Value.Value.Minute, uxUpdatescheduledTime.Value.Value.Second), .scheduledDateTime = SelectedRow, .emailAddress = creds.userName, .updateOrder = True, .OrderID = btnUpdateOrder.Tag}
        Dim response As Resp = JsonConvert.DeserializeObject(Of Resp)(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Nexsys/CreateOrder", JsonConvert.SerializeObject(lenderRequest)))

        If response.success Then
            _ordersThread.RunWorkerAsync()
            MsgBox("Order has been updated", MsgBoxStyle.Information, Me.Text)
        Else
            MsgBox(response.errormessage, vbCritical, Me.Text)
        End If
    End Sub

    Private Sub btnCancelUpdate_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Filled from the orders response; the selected order ID is joined to it directly with no
    ''' separator added.
    ''' </summary>
    Dim NexsysURI As String = String.Empty

    ''' <summary>
    ''' Opens the order's address with the shell's default handler; if starting that fails, it
    ''' starts iExplore.exe with the same address.
    ''' </summary>
    Private Sub btnDigitizeDoc_Click(sender As Object, e As EventArgs) Handles btnDigitizeDoc.Click
        Dim startInfo As New ProcessStartInfo(NexsysURI & uxOrders.SelectedValue)
        startInfo.UseShellExecute = True
        startInfo.Verb = "open"

        Try
            Process.Start(startInfo)
        Catch ex As Exception
            Process.Start("iExplore.exe", NexsysURI & uxOrders.SelectedValue)
        End Try

    End Sub

    Private Sub btnCopytoClipboard_Click(sender As Object, e As EventArgs) Handles btnCopytoClipboard.Click
        Clipboard.SetText(NexsysURI & uxOrders.SelectedValue)
        MsgBox("Copied")
    End Sub

    Private Sub btnCopyToClip_Click(sender As Object, e As EventArgs) Handles btnCopyToClip.Click
        Clipboard.SetText(txtSessionURL.Text)
        MsgBox("Copied")
    End Sub

    ''' <summary>
    ''' Changes the collaboration login for partner "Nexsys", records the change in credsChanged and
    ''' closes the form.
    ''' </summary>
    Private Sub btnCredentials_Click(sender As Object, e As EventArgs) Handles btnCredentials.Click
        credsCollab = HelperFunctions.ChangeCollaborationCredentials(clientId, creds, credsCollab, "Nexsys")
        credsChanged = True

        Me.Close()
    End Sub

    ''' <summary>
    ''' Set to True only by btnCredentials_Click, just before the form closes.
    ''' </summary>
    Private credsChanged As Boolean = False
End Class
