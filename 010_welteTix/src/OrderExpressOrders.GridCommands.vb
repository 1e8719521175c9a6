' Drives the order-express form's grids and tabs. Each status tab has its own BackgroundWorker
' that loads that tab's data. A command-cell click reads the row's bound tblTitlePlantRequest. It
' then either opens a modal dialog, filled with the form's shared creds, args, dbEngine and
' docs-in-cloud flag, or sends a GET request that moves the order to another status; most paths
' then call RefreshAllGrids. The HTTP calls build their URL through MakeRequestPath, wait up to 60
' seconds and parse with JavaScriptSerializer. Switching tabs loads a tab only while its
' collection is empty, but the refresh button always reloads the selected tab.
Imports System.Web.Script.Serialization
Imports welteTix.APIFunctions
Imports welteTix.WebMethods
Imports System.Windows
Imports System.ComponentModel
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The column name is never checked here, so a click on any command cell of the new-orders grid
    ''' opens the OrderExpress dialog for that row.
    ''' </summary>
    Private Sub uxNewOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxNewOrdersGrid.CommandCellClick
        ' CType only allows a row bound to a tblTitlePlantRequest or to nothing. This cast is
        ' outside the Try, so another bound type would throw before any request is made.
        Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
        If myOrder Is Nothing Then
            'nothing to process
        Else
            Try
                Dim myResponse As TitlePlantCreate = Nothing
                ' The query string is made from the order's number and its underwriter client ID,
                ' not its own ClientID. Later steps use both IDs.
                Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath("TitlePlant/GetRequestContentByOrderNumber") & "?orderNumber=" & myOrder.OrderNumber & "&clientID=" & myOrder.UnderWriterClientID)
                request.Method = "GET"
                ' Timeout is in milliseconds, so 60000 lets GetResponse wait up to 60 seconds
                ' before it throws into the Catch below.
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim ser As New Web.Script.Serialization.JavaScriptSerializer()
                ' Integer.MaxValue removes the serializer's default length limit, which a large
                ' order payload could otherwise exceed.
                ser.MaxJsonLength = Integer.MaxValue
                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                    Dim item As String = reader.ReadToEnd
                    ' The body is a JSON string literal whose text is itself JSON. The first
                    ' Deserialize removes that outer layer and returns the inner JSON, which the
                    ' next line turns into a TitlePlantCreate.
                    Dim json As String = ser.Deserialize(Of String)(item)
                    myResponse = ser.Deserialize(Of TitlePlantCreate)(json)
                End Using
                ' ShowDialog is modal, so this handler waits until the user closes OrderExpress.
                ' The Using then disposes the form before the refresh code below runs.
                Using f As New OrderExpress
                    f.myResponse = myResponse
                    f.orderNumber = myOrder.OrderNumber
                    f.uwClientId = myOrder.UnderWriterClientID
                    f.clientId = myOrder.ClientID
                    f.ccMasterId = myOrder.CCMasterID
                    f.email = myOrder.CreatedBy
                    f.creds = Me.creds
                    f.args = Me.args
                    f.dbEngine = dbEngine
                    f.docsInCloud = _docsInCloud
                    f.isTitleRequest = myOrder.isTitleRequest
                    ' The property count costs one more web request, so it is fetched only for
                    ' title requests. Other orders pass 0.
                    If (myOrder.isTitleRequest = True) Then
                        f.TitleRequestPropertyCount = GetTitleRequestPropertyCountByOrderNumber(myOrder.OrderNumber)
                    Else
                        f.TitleRequestPropertyCount = 0
                    End If
                    ' When ClosingSoftware is Nothing, the dialog's closingSoftware is left at
                    ' whatever the form holds by default.
                    If myOrder.ClosingSoftware.HasValue Then
                        f.closingSoftware = myOrder.ClosingSoftware.Value
                    End If
                    f.requestOnBehalfof = myOrder.RequestOnBehalfOf

                    ' Any non-empty Zoccam transaction ID marks the order. This only ever sets
                    ' True, so an order without one keeps the form's default value.
                    If (Not String.IsNullOrEmpty(myOrder.ZoccamTransactionID)) Then
                        f.bZoccamOrder = True
                    End If
                    f.ShowDialog()
                End Using
            Catch ex As Exception
                ' Failures in the request, in either deserialization, in the property-count call
                ' or inside the dialog all end up here as one message. Execution then continues to
                ' the reload below.
                MessageBox.Show(ex.Message)
            End Try
        End If
        ' This runs whether or not the dialog opened or the request failed. A new load starts
        ' only when this worker is not still busy from an earlier load.
        If Not _newOrdersThread.IsBusy Then
            _newOrdersThread.RunWorkerAsync()
        End If
        RefreshAllGrids()
    End Sub

    ''' <summary>
    ''' Unlike the callers' requests, this one has no Try. A network or parse failure goes back to
    ''' the caller; from the new-orders click it lands in that Catch, and the dialog is not opened.
    ''' </summary>
    Private Function GetTitleRequestPropertyCountByOrderNumber(OrderNumber As String) As Integer
        Dim NumberOfProperties As Integer = 0

        Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath("/client/orderexpress/GetNumberOfPropertiesByOrderID") & "?orderNumber=" & OrderNumber)
        request.Method = "GET"
        request.Timeout = 60000
        request.ContentType = "application/json"
        Dim ser As New Web.Script.Serialization.JavaScriptSerializer()
        ser.MaxJsonLength = Integer.MaxValue
        Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
            Dim item As String = reader.ReadToEnd
            ' The count comes back wrapped as a JSON string, as in the order request. For example,
            ' a body holding the quoted text "3" becomes "3" and then the Integer 3.
            Dim json As String = ser.Deserialize(Of String)(item)
            NumberOfProperties = ser.Deserialize(Of Integer)(json)
        End Using

        Return NumberOfProperties

    End Function

    ''' <summary>
    ''' The user list is opened for the form's own clientId, not for any order's client, and it is
    ''' filled from the same shared args, creds and dbEngine.
    ''' </summary>
    Private Sub uxManageUsers_Click(sender As Object, e As EventArgs) Handles uxManageUsers.Click
        Using f As New UserList
            f.args = args
            f.creds = Me.creds
            f.clientId = Me.clientId
            f.dbEngine = dbEngine
            f.ShowDialog()
        End Using
    End Sub

    ''' <summary>
    ''' Returns the AspNetUser for an email, or Nothing if the request or parse fails, after showing
    ''' a message box.
    ''' </summary>
    Private Function GetUserInfo(ByVal userEmail As String) As AspNetUser
        Dim retUser As AspNetUser = Nothing
        Try
            Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath($"user/getUserByEmail?useremailAddress={Uri.EscapeDataString(userEmail)}"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim ser As New Web.Script.Serialization.JavaScriptSerializer()
            ser.MaxJsonLength = Integer.MaxValue
            Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim item As String = reader.ReadToEnd
                ' Unlike the order and count calls, this body is parsed once, as a plain JSON
                ' object.
                retUser = ser.Deserialize(Of AspNetUser)(item)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return retUser
    End Function

    ''' <summary>
    ''' Asks whether this form's clientId shows order express to sponsors only. It returns False
    ''' when the request fails or the body is not a boolean.
    ''' </summary>
    Private Function ViewForSponsorsOnly() As Boolean
        Dim response As Boolean = False
        Try
            Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath($"client/doesClientHaveOrderExpressVisibleForSponsorsOnly?clientiD={clientId}"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim ser As New Web.Script.Serialization.JavaScriptSerializer()
            ser.MaxJsonLength = Integer.MaxValue
            Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                ' CBool converts the raw body text, so "true" or "True" gives True and "false"
                ' gives False. Any other text throws, is caught below, and leaves False.
                response = CBool(reader.ReadToEnd)
            End Using
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        Return response
    End Function

    ''' <summary>
    ''' Loads a tab's data the first time it is shown. A tab whose collection already has rows is
    ''' left as it is until the refresh button is used. A tab whose last load returned no rows
    ''' starts its worker again on each visit.
    ''' </summary>
    Private Sub uxOrderExpressOrderPageView_SelectedPageChanged(sender As Object, e As EventArgs) Handles uxMainPageView.SelectedPageChanged
        Dim name As String = Me.uxMainPageView.SelectedPage.Name
        Select Case name
            ' The new-orders tab does nothing on selection; its worker is started by the
            ' new-orders grid click and the refresh button.
            Case "uxNewOrdersPageViewPage"
            Case "uxInProgressOrdersPageViewPage"
                If inProgressOrders.Count = 0 Then
                    _inProgressOrdersThread.RunWorkerAsync()
                End If
            Case "uxUpdateOrdersPageViewPage"
                If updateOrders.Count = 0 Then
                    _updateOrdersThread.RunWorkerAsync()
                End If
            Case "uxCheckDownOrderPageViewPage"
                If checkDownOrders.Count = 0 Then
                    _checkdownOrdersThread.RunWorkerAsync()
                End If
            Case "uxCompletedOrdersPageViewPage"
                If completedOrders.Count = 0 Then
                    _completedOrdersThread.RunWorkerAsync()
                End If
            Case "uxRejectedOrdersPageViewPage"
                If rejectedOrders.Count = 0 Then
                    _rejectedOrdersThread.RunWorkerAsync()
                End If
            Case "uxCanceledOrdersPageViewPage"
                If canceledOrders.Count = 0 Then
                    _canceledOrdersThread.RunWorkerAsync()
                End If
            Case "uxReviewCancelationPageViewPage"
                If reviewOrders.Count = 0 Then
                    _reviewOrdersThread.RunWorkerAsync()
                End If
            ' A page whose Name matches none of these cases starts no load, so renaming a page in
            ' the designer breaks its loading without an error.
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Reloads whichever tab is selected, whether or not its collection already holds rows. Page
    ''' names must match the tab-switch handler above.
    ''' </summary>
    Private Sub uxRefreshData_Click(sender As Object, e As EventArgs) Handles uxRefreshData.Click
        Dim name As String = Me.uxMainPageView.SelectedPage.Name
        Select Case name
            Case "uxNewOrdersPageViewPage"
                _newOrdersThread.RunWorkerAsync()
            Case "uxInProgressOrdersPageViewPage"
                _inProgressOrdersThread.RunWorkerAsync()
            Case "uxUpdateOrdersPageViewPage"
                _updateOrdersThread.RunWorkerAsync()
            Case "uxCheckDownOrderPageViewPage"
                _checkdownOrdersThread.RunWorkerAsync()
            Case "uxCompletedOrdersPageViewPage"
                _completedOrdersThread.RunWorkerAsync()
            Case "uxRejectedOrdersPageViewPage"
                _rejectedOrdersThread.RunWorkerAsync()
            Case "uxCanceledOrdersPageViewPage"
                _canceledOrdersThread.RunWorkerAsync()
            Case "uxReviewCancelationPageViewPage"
                _reviewOrdersThread.RunWorkerAsync()
            Case Else
        End Select
    End Sub

    Private Sub uxRejectedOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxRejectedOrdersGrid.CommandCellClick
        ' Only the Revert column does anything on the rejected grid. Clicks on other command
        ' columns are ignored, and nothing is refreshed.
        If e.Column.Name = "Revert" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If Not myOrder Is Nothing Then
                Try
                    ' The order is moved from rejected back to created. The call has an empty body
                    ' and its result is not used; only an exception counts as failure.
                    Dim myResponse = CallBrariZaAPI(GETMethod, $"client/orderexpress/revertOrderFromRejectedToCreated?orderNumber={myOrder.OrderNumber}", "")
                    ' The grids are refreshed only when the revert call did not throw. On failure
                    ' the message is shown with a prefix and the grids keep their current rows.
                    RefreshAllGrids()
                Catch ex As Exception
                    MessageBox.Show("Error Reverting the order : " + ex.Message)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' The in-progress grid has three command columns: Upload opens document submission, Updates
    ''' opens the updates dialog, and Cancel cancels the order with a reason.
    ''' </summary>
    Private Sub uxInProgressOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxInProgressOrdersGrid.CommandCellClick
        If e.Column.Name = "Upload" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                Using f As New OrderExpressSubmitDocuments
                    f.args = Me.args
                    f.emailId = creds.userName
                    f.fileNo = myOrder.AgentFileNum
                    f.orderNo = myOrder.OrderNumber
                    f.creds = creds
                    f.dbEngine = dbEngine
                    Dim Software As String = String.Empty
                    If myOrder.ClosingSoftware.HasValue Then
                        ' ClosingSoftware is passed to this dialog as text, as the ToString of its
                        ' value, or as an empty string when there is none. The new-orders dialog
                        ' instead gets the value itself.
                        Software = myOrder.ClosingSoftware.Value.ToString
                    End If
                    f.closingSoftware = Software
                    ' The upload dialog's clientId is the underwriter client ID, not the order's
                    ' own ClientID.
                    f.clientId = myOrder.UnderWriterClientID
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Updates" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                ' This CC master ID is looked up fresh by underwriter client ID and agent file
                ' number, not taken from the order's CCMasterID as in the new-orders path. It
                ' stays 0 only if the lookup returns 0.
                Dim zccmasterId As Long = 0
                Using zclink As New ccLink.TelteNexClient
                    zccmasterId = zclink.GetCCMasterIdByClientIdAndFileNo(myOrder.UnderWriterClientID, myOrder.AgentFileNum)
                End Using
                Using f As New OrderExpressUpdates
                    f.args = Me.args
                    f.dbEngine = dbEngine
                    f.fileNo = myOrder.AgentFileNum
                    f.TitlePlantRequestID = myOrder.TitlePlantRequestID
                    f.docsInCloud = Me._docsInCloud
                    f.clientId = myOrder.UnderWriterClientID
                    f.ccMasterId = zccmasterId
                    f.creds = Me.creds
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Cancel" Then
            ' The reason is asked for before the row's order is read. So the prompt appears even
            ' when the row has no bound order, and in that case nothing is sent.
            Using f As New RejectForm
                f.isCancelOrder = True
                f.ShowDialog()
                ' cancel and reason are read after ShowDialog returns but before the Using
                ' disposes the form, so its values are still available.
                If Not f.cancel Then
                    Dim reason As String = f.reason.Trim
                    ' A reason that is blank or only whitespace becomes "N/A", so the request
                    ' never carries an empty cancelReason.
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
                    If Not myOrder Is Nothing Then
                        Using w As New WaitCursor
                            Try
                                ' Only the reason is escaped: "late fee" is sent as "late%20fee".
                                ' The status is fixed to Canceled and the cancellation is always
                                ' flagged as made by the title plant.
                                Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & myOrder.OrderNumber & "&clientId=" & myOrder.UnderWriterClientID & "&orderStatus=Canceled&cancelReason=" & Uri.EscapeDataString(reason) & "&actedByUser=" & creds.userName & "&isCanceledByTitlePlant=true"))
                                request.Method = "GET"
                                request.Timeout = 60000
                                request.ContentType = "application/json"

                                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                                    ' The response body is read and discarded. Success means only
                                    ' that no exception was thrown.
                                    Dim item As String = reader.ReadToEnd
                                End Using
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End Using
                    End If
                End If
            End Using
        End If
        ' This runs after every click on this grid, including clicks on unhandled columns and
        ' cancelled dialogs.
        RefreshAllGrids()
    End Sub

    ''' <summary>
    ''' The update grid has the same Upload, Updates and Cancel branches as the in-progress grid. It
    ''' also has a Revert column that sends the order back to in progress.
    ''' </summary>
    Private Sub uxUpdateOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxUpdateOrdersGrid.CommandCellClick
        If e.Column.Name = "Upload" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                Using f As New OrderExpressSubmitDocuments
                    f.args = Me.args
                    f.emailId = creds.userName
                    f.fileNo = myOrder.AgentFileNum
                    f.orderNo = myOrder.OrderNumber
                    f.creds = creds
                    f.dbEngine = dbEngine
                    Dim Software As String = String.Empty
                    If myOrder.ClosingSoftware.HasValue Then
                        Software = myOrder.ClosingSoftware.Value.ToString
                    End If
                    f.closingSoftware = Software
                    f.clientId = myOrder.UnderWriterClientID
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Updates" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                Dim zccmasterId As Long = 0
                Using zclink As New ccLink.TelteNexClient
                    zccmasterId = zclink.GetCCMasterIdByClientIdAndFileNo(myOrder.UnderWriterClientID, myOrder.AgentFileNum)
                End Using
                Using f As New OrderExpressUpdates
                    f.args = Me.args
                    f.dbEngine = dbEngine
                    f.fileNo = myOrder.AgentFileNum
                    f.TitlePlantRequestID = myOrder.TitlePlantRequestID
                    f.docsInCloud = Me._docsInCloud
                    f.clientId = myOrder.UnderWriterClientID
                    f.ccMasterId = zccmasterId
                    f.creds = Me.creds
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Cancel" Then
            Using f As New RejectForm
                f.isCancelOrder = True
                f.ShowDialog()
                If Not f.cancel Then
                    Dim reason As String = f.reason.Trim
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
                    If Not myOrder Is Nothing Then
                        Using w As New WaitCursor
                            Try
                                Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & myOrder.OrderNumber & "&clientId=" & myOrder.UnderWriterClientID & "&orderStatus=Canceled&cancelReason=" & Uri.EscapeDataString(reason) & "&actedByUser=" & creds.userName & "&isCanceledByTitlePlant=true"))
                                request.Method = "GET"
                                request.Timeout = 60000
                                request.ContentType = "application/json"
                                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                                    Dim item As String = reader.ReadToEnd
                                End Using
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End Using
                    End If
                End If
            End Using
        ElseIf e.Column.Name = "Revert" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If Not myOrder Is Nothing Then
                ' The revert result is not inspected. Whatever the call returns, the grids are
                ' refreshed below.
                Dim myResponse = CallBrariZaAPI(GETMethod, $"client/orderexpress/revertOrderToInProgress?orderNumber={myOrder.OrderNumber}", "")
            End If

        End If
        RefreshAllGrids()
    End Sub

    ''' <summary>
    ''' The check-down grid has the same four branches as the update grid. Its Revert also returns
    ''' the order to in progress, not to the check-down status.
    ''' </summary>
    Private Sub uxCheckDownOrdersGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxCheckDownOrdersGrid.CommandCellClick
        If e.Column.Name = "Upload" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                Using f As New OrderExpressSubmitDocuments
                    f.args = Me.args
                    f.emailId = creds.userName
                    f.fileNo = myOrder.AgentFileNum
                    f.orderNo = myOrder.OrderNumber
                    f.creds = creds
                    f.dbEngine = dbEngine
                    Dim Software As String = String.Empty
                    If myOrder.ClosingSoftware.HasValue Then
                        Software = myOrder.ClosingSoftware.Value.ToString
                    End If
                    f.closingSoftware = Software
                    f.clientId = myOrder.UnderWriterClientID
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Updates" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If myOrder IsNot Nothing Then
                Dim zccmasterId As Long = 0
                Using zclink As New ccLink.TelteNexClient
                    zccmasterId = zclink.GetCCMasterIdByClientIdAndFileNo(myOrder.UnderWriterClientID, myOrder.AgentFileNum)
                End Using
                Using f As New OrderExpressUpdates
                    f.args = Me.args
                    f.dbEngine = dbEngine
                    f.fileNo = myOrder.AgentFileNum
                    f.TitlePlantRequestID = myOrder.TitlePlantRequestID
                    f.docsInCloud = Me._docsInCloud
                    f.clientId = myOrder.UnderWriterClientID
                    f.ccMasterId = zccmasterId
                    f.creds = Me.creds
                    f.ShowDialog()
                End Using
            End If
        ElseIf e.Column.Name = "Cancel" Then
            Using f As New RejectForm
                f.isCancelOrder = True
                f.ShowDialog()
                If Not f.cancel Then
                    Dim reason As String = f.reason.Trim
                    If reason = String.Empty Then
                        reason = "N/A"
                    End If
                    Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
                    If Not myOrder Is Nothing Then
                        Using w As New WaitCursor
                            Try
                                Dim request As Net.WebRequest = Net.WebRequest.Create(MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & myOrder.OrderNumber & "&clientId=" & myOrder.UnderWriterClientID & "&orderStatus=Canceled&cancelReason=" & Uri.EscapeDataString(reason) & "&actedByUser=" & creds.userName & "&isCanceledByTitlePlant=true"))
                                request.Method = "GET"
                                request.Timeout = 60000
                                request.ContentType = "application/json"

                                Using reader As New IO.StreamReader(request.GetResponse.GetResponseStream)
                                    Dim item As String = reader.ReadToEnd
                                End Using
                            Catch ex As Exception
                                MessageBox.Show(ex.Message)
                            End Try
                        End Using
                    End If
                End If
            End Using
        ElseIf e.Column.Name = "Revert" Then
            Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
            If Not myOrder Is Nothing Then
                Dim myResponse = CallBrariZaAPI(GETMethod, $"client/orderexpress/revertOrderToInProgress?orderNumber={myOrder.OrderNumber}", "")
            End If
        End If
        RefreshAllGrids()
    End Sub

    ''' <summary>
    ''' Runs for each cell the rejected grid formats, so the same rules apply again whenever a cell
    ''' is redrawn.
    ''' </summary>
    Private Sub uxRejectedOrdersGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxRejectedOrdersGrid.CellFormatting
        Try
            If e.CellElement.ColumnInfo.Name = "CreatedBy" Then
                Dim myOrder As tblTitlePlantRequest = CType(e.Row.DataBoundItem, tblTitlePlantRequest)
                ' A row without CreatedBy is left with the grid's own text for this column.
                If Not myOrder Is Nothing AndAlso Not myOrder.CreatedBy Is Nothing Then
                    If Not myOrder.AncillaryUserCompanyName Is Nothing Then
                        If Not myOrder.AncillaryUserCompanyName = String.Empty Then
                            e.CellElement.Text = myOrder.AncillaryUserCompanyName & vbNewLine & myOrder.CreatedBy
                        Else
                            e.CellElement.Text = myOrder.CreatedBy
                        End If
                    Else
                        e.CellElement.Text = myOrder.CreatedBy
                    End If
                End If
            End If

            ' GetType equality matches only this exact element type, not subclasses. The cast
            ' below assumes the cell's first child is the RadButtonElement.
            If e.CellElement.GetType = GetType(GridCommandCellElement) Then
                Dim cell As GridCommandCellElement = CType(e.CellElement, GridCommandCellElement)
                If Not cell Is Nothing Then
                    ' Hiding the fill and border of a button that has an image leaves only the
                    ' image visible in the command cell. Buttons without an image keep their
                    ' normal look.
                    If CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        cell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        cell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If
        Catch ex As Exception
            ' Any exception raised while formatting is shown as a message box from inside the
            ' grid's formatting event.
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "Orders_Grid_Threads"

    ''' <summary>
    ''' Every attempt to remove a page from the main page view is cancelled, so the pages named by
    ''' the tab-switch and refresh handlers stay present.
    ''' </summary>
    Private Sub RadPageView1_PageRemoving(sender As Object, e As Telerik.WinControls.UI.RadPageViewCancelEventArgs) Handles uxMainPageView.PageRemoving
        e.Cancel = True
    End Sub

#End Region

End Class
