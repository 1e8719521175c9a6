' Loads the completed, rejected, canceled, check-down and review-for-cancelation order lists on
' BackgroundWorker threads and binds them to their grids, and shades rows for one specific client
' and on-behalf-of value. Each DoWork handler clears its list field, builds a GET request whose
' endpoint depends on oeSponsorsOnly and isAdmin, and replaces the field with the deserialized
' JSON. The matching RunWorkerCompleted handler then runs on the UI thread, reads that same field,
' and rebinds the grid with a fixed sort and the first row made current. Closing is refused while
' any of the eight listed workers is busy, so no completion handler touches a disposed grid.
Imports System.ComponentModel
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization
Imports welteTix.Models.Credentials
Imports Telerik.WinControls
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI

Partial Public Class OrderExpressOrders
    Inherits Telerik.WinControls.UI.RadForm

    'check down orders thread
    Private Sub _checkdownOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _checkdownOrdersThread.RunWorkerCompleted
        ' Raised after the check-down worker finishes. BeginUpdate suspends grid refreshes so
        ' clearing sorts, rebinding and selecting a row cause one redraw, and it must be paired
        ' with the EndUpdate below.
        uxCheckDownOrdersGrid.TableElement.BeginUpdate()
        ' Clearing first replaces any sort the user picked, so each reload shows rows by ascending
        ' FileNo.
        uxCheckDownOrdersGrid.SortDescriptors.Clear()
        uxCheckDownOrdersGrid.SortDescriptors.Add(New SortDescriptor("FileNo", ListSortDirection.Ascending))
        uxCheckDownOrdersGrid.EnableSorting = True
        uxCheckDownOrdersGrid.DataSource = checkDownOrders
        ' ChildRows is the sorted, visible view, so index 0 is the lowest FileNo. The second check
        ' guards against indexing an empty view.
        If checkDownOrders.Count > 0 AndAlso uxCheckDownOrdersGrid.ChildRows.Count > 0 Then
            uxCheckDownOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxCheckDownOrdersGrid.TableElement.EndUpdate()
        ' Column sizing runs after EndUpdate, once the new rows are bound.
        ResizeGridColumns(uxCheckDownOrdersGrid)
    End Sub

    'completed orders
    Private Sub _completedOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _completedOrdersThread.DoWork
        ' The list is emptied before the request. If any step below throws, the catch shows the
        ' error and this empty list is what the grid binds to, so a failed load shows no stale
        ' orders.
        completedOrders.Clear()
        ' Declared outside the branches because only one of them assigns it, and the shared setup
        ' below uses the result.
        Dim request As WebRequest = Nothing
        ' The WaitCursor lives for the whole request and is disposed when the Using ends,
        ' including when an exception is caught below.
        Using New WaitCursor
            Try
                ' Without the sponsors-only restriction, or for an admin, the request asks for all
                ' of the client's orders. Only a non-admin sponsors-only user gets the
                ' agent-filtered endpoint.
                If Not oeSponsorsOnly Then
                    request = WebRequest.Create(MakeRequestPath("client/orderexpress/getCompletedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                Else
                    If isAdmin Then
                        request = WebRequest.Create(MakeRequestPath("client/orderexpress/getCompletedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                    Else
                        request = WebRequest.Create(MakeRequestPath("client/orderexpress/getSponsorCompletedOrderExpressOrdersByAgentEmailAddress") & "?clientid=" & clientId.ToString & "&agentEmailAddress=" & Uri.EscapeDataString(creds.userName))
                    End If
                End If
                request.Method = "GET"
                ' The timeout is in milliseconds, so 60000 gives the server 60 seconds before
                ' GetResponse throws.
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' Json serializer
                Dim jss As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                    }
                ' GetResponse runs here, on the worker thread, so the UI stays responsive while
                ' waiting. Disposing the reader also closes the response stream.
                Using responseStream As New StreamReader(request.GetResponse.GetResponseStream)
                    Dim jsonResponse As String = responseStream.ReadToEnd()


                    ' The field is replaced with a new list rather than filled, so the completed
                    ' handler binds whatever object this assignment leaves in the field.
                    completedOrders = jss.Deserialize(Of List(Of tblTitlePlantRequest))(jsonResponse)
                End Using

            Catch ex As Exception
                ' MessageBox is posted to the form's UI thread with BeginInvoke. Because the
                ' exception is swallowed, the worker still ends normally and the completed handler
                ' binds the emptied list.
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try
        End Using

    End Sub

    Private Sub _completedOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _completedOrdersThread.RunWorkerCompleted
        ' Runs on the UI thread after the completed-orders worker ends, successfully or not,
        ' because the DoWork catch swallows errors.
        uxCompletedOrdersGrid.TableElement.BeginUpdate()
        uxCompletedOrdersGrid.SortDescriptors.Clear()
        uxCompletedOrdersGrid.SortDescriptors.Add(New SortDescriptor("FileNo", ListSortDirection.Ascending))
        uxCompletedOrdersGrid.EnableSorting = True
        ' Fast scrolling is enabled only on this grid among the ones bound in this file.
        uxCompletedOrdersGrid.EnableFastScrolling = True
        uxCompletedOrdersGrid.DataSource = completedOrders
        ' Selects the lowest FileNo row after sorting; both counts are checked so an empty result
        ' leaves no current row.
        If completedOrders.Count > 0 AndAlso uxCompletedOrdersGrid.ChildRows.Count > 0 Then
            uxCompletedOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxCompletedOrdersGrid.TableElement.EndUpdate()
        ResizeGridColumns(uxCompletedOrdersGrid)
    End Sub

    'rejected orders
    Private Sub _rejectedOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _rejectedOrdersThread.DoWork
        ' Emptied before the request, so a failure leaves no stale rejected orders behind.
        rejectedOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                If Not oeSponsorsOnly Then
                    request = WebRequest.Create(MakeRequestPath("client/orderexpress/getRejectedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                Else
                    If isAdmin Then
                        request = WebRequest.Create(MakeRequestPath("client/orderexpress/getRejectedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                    Else
                        ' Non-admin sponsors-only users get only rows for their own agent e-mail,
                        ' escaped as in the completed-orders request.
                        request = WebRequest.Create(MakeRequestPath("client/orderexpress/getSponsorRejectedOrderExpressOrdersByAgentEmailAddress") & "?clientid=" & clientId.ToString & "&agentEmailAddress=" & Uri.EscapeDataString(creds.userName))
                    End If
                End If
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' Json serializer
                Dim jss As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                    }
                Using responseStream As New StreamReader(request.GetResponse.GetResponseStream)
                    Dim jsonResponse As String = responseStream.ReadToEnd()


                    ' As with completed orders, the field is replaced by the deserialized list
                    ' that the completed handler binds.
                    rejectedOrders = jss.Deserialize(Of List(Of tblTitlePlantRequest))(jsonResponse)
                End Using

            Catch ex As Exception
                ' Unlike the other loaders, the error is rethrown. BackgroundWorker catches it and
                ' passes it to RunWorkerCompleted as e.Error, where it is shown.
                Throw
            End Try
        End Using

    End Sub

    Private Sub _rejectedOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _rejectedOrdersThread.RunWorkerCompleted
        ' e.Error holds the exception rethrown in DoWork. The message is shown on the UI thread,
        ' and binding still continues below with the cleared list.
        If e.Error IsNot Nothing Then
            RadMessageBox.Show("Rejected orders could not be loaded: " & e.Error.Message)
        End If
        uxRejectedOrdersGrid.TableElement.BeginUpdate()
        uxRejectedOrdersGrid.SortDescriptors.Clear()
        ' Rejected orders sort by OrderNumber with the highest number first, unlike the FileNo
        ' ascending sort of the other grids.
        uxRejectedOrdersGrid.SortDescriptors.Add(New SortDescriptor("OrderNumber", ListSortDirection.Descending))
        uxRejectedOrdersGrid.EnableSorting = True
        uxRejectedOrdersGrid.DataSource = rejectedOrders
        ' With the descending sort, the current row becomes the highest OrderNumber.
        If rejectedOrders.Count > 0 AndAlso uxRejectedOrdersGrid.ChildRows.Count > 0 Then
            uxRejectedOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxRejectedOrdersGrid.TableElement.EndUpdate()
        ResizeGridColumns(uxRejectedOrdersGrid)
    End Sub

    'canceled orders
    Private Sub _canceledOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _canceledOrdersThread.DoWork
        ' Cleared first, so both the early return and a failed request leave an empty list for the
        ' grid.
        canceledOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                If Not oeSponsorsOnly Then
                    request = WebRequest.Create(MakeRequestPath("client/orderexpress/getCanceledOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                Else
                    If isAdmin Then
                        request = WebRequest.Create(MakeRequestPath("client/orderexpress/getCanceledOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                    Else
                        ' Non-admin users in sponsors-only mode get no canceled orders. Return
                        ' inside the Try still disposes the WaitCursor, and the completed handler
                        ' binds the empty list.
                        Return
                    End If
                End If
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' Json serializer
                Dim jss As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                    }
                Using responseStream As New StreamReader(request.GetResponse.GetResponseStream)
                    Dim jsonResponse As String = responseStream.ReadToEnd()


                    ' Assigned only when a request was made, after the branch above.
                    canceledOrders = jss.Deserialize(Of List(Of tblTitlePlantRequest))(jsonResponse)
                End Using

            Catch ex As Exception
                ' Shown on the UI thread; the worker still completes normally and the grid binds
                ' the cleared list.
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try
        End Using
    End Sub

    Private Sub _canceledOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _canceledOrdersThread.RunWorkerCompleted
        ' Same binding sequence as the other grids: one suspended update, FileNo ascending, first
        ' row current, then column sizing.
        uxCanceledOrdersGrid.TableElement.BeginUpdate()
        uxCanceledOrdersGrid.SortDescriptors.Clear()
        uxCanceledOrdersGrid.SortDescriptors.Add(New SortDescriptor("FileNo", ListSortDirection.Ascending))
        uxCanceledOrdersGrid.EnableSorting = True
        uxCanceledOrdersGrid.DataSource = canceledOrders
        If canceledOrders.Count > 0 AndAlso uxCanceledOrdersGrid.ChildRows.Count > 0 Then
            uxCanceledOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxCanceledOrdersGrid.TableElement.EndUpdate()
        ResizeGridColumns(uxCanceledOrdersGrid)
    End Sub

    'review orders
    Private Sub _reviewOrdersThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _reviewOrdersThread.DoWork
        ' Emptied before loading so a failed request shows no old rows.
        reviewOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                ' Unlike the other loaders, this request ignores oeSponsorsOnly and isAdmin and
                ' always queries by clientId.
                request = WebRequest.Create(MakeRequestPath("client/orderexpress/getMarkedForCancelationOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                ' Json serializer
                Dim jss As New JavaScriptSerializer With {
                    .MaxJsonLength = Int32.MaxValue
                    }
                Using responseStream As New StreamReader(request.GetResponse.GetResponseStream)
                    Dim jsonResponse As String = responseStream.ReadToEnd()


                    ' Replaces the field read by the review grid's completed handler.
                    reviewOrders = jss.Deserialize(Of List(Of tblTitlePlantRequest))(jsonResponse)
                End Using

            Catch ex As Exception
                ' Errors are reported on the UI thread and swallowed, so the review grid is
                ' rebound to an empty list.
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try
        End Using
    End Sub

    Private Sub _reviewOrdersThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _reviewOrdersThread.RunWorkerCompleted
        ' Binds the review-for-cancelation grid in one suspended update, sorted by ascending
        ' FileNo.
        uxReviewCancelationGrid.TableElement.BeginUpdate()
        uxReviewCancelationGrid.SortDescriptors.Clear()
        uxReviewCancelationGrid.SortDescriptors.Add(New SortDescriptor("FileNo", ListSortDirection.Ascending))
        uxReviewCancelationGrid.EnableSorting = True
        uxReviewCancelationGrid.DataSource = reviewOrders
        ' Makes the first sorted row current only when rows exist.
        If reviewOrders.Count > 0 AndAlso uxReviewCancelationGrid.ChildRows.Count > 0 Then
            uxReviewCancelationGrid.ChildRows(0).IsCurrent = True
        End If
        uxReviewCancelationGrid.TableElement.EndUpdate()
        ResizeGridColumns(uxReviewCancelationGrid)
    End Sub

    ''' <summary>
    ''' Called for each row element as it is displayed. Rows bound to a tblTitlePlantRequest get a
    ''' flat light fill only under the condition below.
    ''' </summary>
    Private Sub uxInProgressOrdersGrid_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxInProgressOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        ' TryCast yields Nothing for rows whose data is not a tblTitlePlantRequest, which sends
        ' them to the reset branch.
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            ' Both conditions must hold: the request's RequestOnBehalfOf equals that exact string,
            ' and the form's clientId is 673.
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                ' DrawFill and a Solid gradient are both needed for BackColor to paint as one flat
                ' color, here RGB 240,240,240.
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' The grid reuses row elements while scrolling, so a recycled element could still
                ' carry the gray fill from an earlier row. Clearing the local values lets the
                ' theme styling apply again.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            ' Rows without tblTitlePlantRequest data are reset in the same way, so reused elements
            ' never keep the fill.
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule as the in-progress grid, applied to canceled orders.
    ''' </summary>
    Private Sub uxCanceledOrdersGrid_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxCanceledOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            ' Shaded only for the exact RequestOnBehalfOf value while clientId is 673.
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Resets are required because row elements are recycled between data rows.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule, applied to check-down rows.
    ''' </summary>
    Private Sub uxCheckDownOrdersGrid_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxCheckDownOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Clears locally set fill values left by an earlier use of this row element.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule, applied to completed-order rows.
    ''' </summary>
    Private Sub uxCompletedOrdersGrid_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxCompletedOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Local values are reset so theme colors return on reused elements.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule, applied to rejected-order rows.
    ''' </summary>
    Private Sub uxRejectedOrdersGrid_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxRejectedOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Prevents gray fill from carrying over to rows that do not match.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule, applied to the review-for-cancelation grid.
    ''' </summary>
    Private Sub uxReviewCancelationGrid_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxReviewCancelationGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Resets local fill values on recycled row elements.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' Same shading rule, applied to the update-orders grid.
    ''' </summary>
    Private Sub uxUpdateOrdersGrid_RowFormatting(sender As Object, e As Telerik.WinControls.UI.RowFormattingEventArgs) Handles uxUpdateOrdersGrid.RowFormatting
        Dim tpRequest As tblTitlePlantRequest
        tpRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If tpRequest IsNot Nothing Then
            If tpRequest.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = Telerik.WinControls.GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            Else
                ' Reused elements lose any earlier gray fill here.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    Private Sub uxImport_Click(sender As Object, e As EventArgs) Handles uxImport.Click
        ' ShowDialog blocks until the import window closes. A form shown with ShowDialog is not
        ' disposed on close, so the Using disposes it afterwards.
        Using impUI = New OrderExpressClassicImport()
            ' The form's args, clientId and dbEngine are handed to the import form before it is
            ' shown.
            impUI.args = args
            impUI.uwClientId = clientId
            impUI.dbEngine = dbEngine
            impUI.ShowDialog()
        End Using

    End Sub

    ''' <summary>
    ''' Called for each visible cell of the update-orders grid. It turns the Updates command cell
    ''' into an image button that depends on UpdateAvailable.
    ''' </summary>
    Private Sub uxUpdateOrdersGrid_CellFormatting(sender As Object, e As Telerik.WinControls.UI.CellFormattingEventArgs) Handles uxUpdateOrdersGrid.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Updates" Then
            Dim uRequest As tblTitlePlantRequest
            uRequest = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
            If uRequest IsNot Nothing Then
                ' A value of 1 shows the new-updates image and also forces the cell fill to draw;
                ' 2 shows the review image without setting DrawFill.
                If uRequest.UpdateAvailable = 1 Then
                    ' The command cell's first child is its button element, and DisplayStyle.Image
                    ' makes it draw only the image, without text.
                    Dim cell = CType(e.CellElement.Children.Item(0), RadButtonElement)
                    cell.DisplayStyle = DisplayStyle.Image
                    cell.Image = My.Resources.new_updates_available
                    e.CellElement.DrawFill = True
                    ' Visibility is set back to Visible because recycled cells may still be Hidden
                    ' from an earlier row with no update.
                    e.CellElement.Visibility = ElementVisibility.Visible
                ElseIf uRequest.UpdateAvailable = 2 Then
                    Dim cell = CType(e.CellElement.Children.Item(0), RadButtonElement)
                    cell.DisplayStyle = DisplayStyle.Image
                    cell.Image = My.Resources.review_updates
                    e.CellElement.Visibility = ElementVisibility.Visible
                Else
                    ' Any other UpdateAvailable value, such as 0, hides the whole cell, so no
                    ' button appears.
                    e.CellElement.Visibility = ElementVisibility.Hidden
                End If
            End If
        End If

        ' This check runs for every column, not only Updates. GetType equality matches only the
        ' exact GridCommandCellElement type, so subclasses skip this block.
        If e.CellElement.GetType = GetType(GridCommandCellElement) Then
            Dim cell As GridCommandCellElement
            cell = CType(e.CellElement, GridCommandCellElement)

            ' Only buttons that already have an image lose their fill and border, leaving the
            ' image alone on the cell background. Command cells without an image keep the normal
            ' button look.
            If cell IsNot Nothing AndAlso CType(e.CellElement.Children.Item(0), RadButtonElement).Image IsNot Nothing Then
                cell.CommandButton.ButtonFillElement.Visibility = ElementVisibility.Collapsed
                cell.CommandButton.BorderElement.Visibility = ElementVisibility.Collapsed
            End If
        End If

    End Sub

    ''' <summary>
    ''' Every load handler writes to a grid in RunWorkerCompleted, so closing is refused while any
    ''' of the eight workers is still running.
    ''' </summary>
    Private Sub OrderExpressOrders_Closing(sender As Object, e As CancelEventArgs) Handles Me.Closing
        If _canceledOrdersThread.IsBusy OrElse
            _checkdownOrdersThread.IsBusy OrElse
            _completedOrdersThread.IsBusy OrElse
            _inProgressOrdersThread.IsBusy OrElse
            _newOrdersThread.IsBusy OrElse
            _rejectedOrdersThread.IsBusy OrElse
            _reviewOrdersThread.IsBusy OrElse
            _updateOrdersThread.IsBusy Then

            ' Setting Cancel keeps the form open without a message. The user must try closing
            ' again after the loads finish.
            e.Cancel = True
        End If
    End Sub

    Private Sub uxInProgressOrdersGrid_Click(sender As Object, e As EventArgs) Handles uxInProgressOrdersGrid.Click
    End Sub

    Private Sub btnClosingCostEst_Click(sender As Object, e As EventArgs) Handles btnClosingCostEst.Click
        ' Sends a GET for the client's title-close orders with an empty third argument. No return
        ' value is kept here.
        APIFunctions.CallBrariZaAPI(WebMethods.GETMethod, "Client/TitleClose/GetTitleCloseOrders?ClientID=" & clientId, "")
        ' PerformClick raises the refresh button's Click handler as if the user pressed it, so the
        ' grids reload after the call above returns.
        uxRefreshData.PerformClick()
    End Sub
End Class
