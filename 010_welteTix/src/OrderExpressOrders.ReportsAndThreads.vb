' Builds the behaviour of the order express form's grids, reports and background loads. Each order
' list is fetched on its own BackgroundWorker from a web API endpoint as JSON, stored in a shared
' list field, then bound to its grid with a default sort by the worker's RunWorkerCompleted
' handler on the UI thread. Double-clicking an order records its first cell in fileToOpen and
' hides the form, and closing is refused while any worker is busy. The reports tab fetches one of
' four date-range reports into the report list, which printing and CSV export then reuse. The
' review grid's command cells reopen or cancel orders and then restart the workers so all grids
' reload.
Imports System.ComponentModel
Imports welteTix.ccLink
Imports dalreZa
Imports Telerik.WinControls
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.UI.Docking
Imports Telerik.WinControls.UI.Export
Imports System.Net
Imports System.IO
Imports System.Runtime.Serialization.Json
Imports System.Web.Script.Serialization

Partial Public Class OrderExpressOrders
    Inherits RadForm

    ''' <summary>
    ''' Grid row elements are reused for different data rows as the grid scrolls, so every branch
    ''' that does not apply a colour clears the local fill values; otherwise a gray or yellow fill
    ''' would carry over onto unrelated rows.
    ''' </summary>
    Private Sub uxNewOrdersGrid_RowFormatting(sender As Object, e As RowFormattingEventArgs) Handles uxNewOrdersGrid.RowFormatting
        Dim row As tblTitlePlantRequest = TryCast(e.RowElement.Data.DataBoundItem, tblTitlePlantRequest)
        If row IsNot Nothing Then
            ' The gray fill for GarbeTix orders under client 673 is checked first, so it
            ' wins over the yellow high-priority fill when both apply.
            If row.RequestOnBehalfOf = "GarbeTix" AndAlso clientId = 673 Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = GradientStyles.Solid
                e.RowElement.BackColor = Color.FromArgb(240, 240, 240)
            ElseIf row.HighPriority IsNot Nothing AndAlso row.HighPriority Then
                e.RowElement.DrawFill = True
                e.RowElement.GradientStyle = GradientStyles.Vista
                e.RowElement.BackColor = Color.Yellow
            Else
                ' Only values set locally are reset, so the theme's normal row styling shows
                ' again.
                e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
                e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
            End If
        Else
            ' Rows whose bound item is not a tblTitlePlantRequest, such as rows with no data item,
            ' get the same reset so they never keep another row's fill.
            e.RowElement.ResetValue(LightVisualElement.BackColorProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.GradientStyleProperty, ValueResetFlags.Local)
            e.RowElement.ResetValue(LightVisualElement.DrawFillProperty, ValueResetFlags.Local)
        End If
    End Sub

    ''' <summary>
    ''' The first cell's value is taken as the file to open; the form is hidden rather than closed,
    ''' so this instance and its fileToOpen value stay alive. Rows with an empty first cell are
    ''' ignored.
    ''' </summary>
    Private Sub uxInProgressOrdersGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxInProgressOrdersGrid.CellDoubleClick
        If e.Row IsNot Nothing AndAlso e.Row.Cells(0).Value IsNot Nothing Then
            Me.fileToOpen = e.Row.Cells(0).Value
            Me.Hide()
        End If
    End Sub
    Private Sub uxUpdateOrdersGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxUpdateOrdersGrid.CellDoubleClick
        If e.Row IsNot Nothing AndAlso e.Row.Cells(0).Value IsNot Nothing Then
            Me.fileToOpen = e.Row.Cells(0).Value
            Me.Hide()
        End If
    End Sub
    Private Sub uxCheckDownOrdersGrid_CellDoubleClick(sender As Object, e As GridViewCellEventArgs) Handles uxCheckDownOrdersGrid.CellDoubleClick
        If e.Row IsNot Nothing AndAlso e.Row.Cells(0).Value IsNot Nothing Then
            Me.fileToOpen = e.Row.Cells(0).Value
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Closing is blocked outright while any of the eight workers is still running, so a worker
    ''' never finishes against a closed form.
    ''' </summary>
    Private Sub OrderExpressOrders_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If _newOrdersThread.IsBusy OrElse _inProgressOrdersThread.IsBusy OrElse _updateOrdersThread.IsBusy OrElse _checkdownOrdersThread.IsBusy OrElse _completedOrdersThread.IsBusy OrElse _rejectedOrdersThread.IsBusy OrElse _canceledOrdersThread.IsBusy OrElse _reviewOrdersThread.IsBusy Then
            e.Cancel = True
        Else
            ' A close started by the user becomes a hide with fileToOpen cleared, which tells
            ' apart a plain dismissal from a double-click choice; closes for other reasons, such
            ' as application shutdown, go ahead.
            If e.CloseReason = CloseReason.UserClosing Then
                e.Cancel = True
                Me.fileToOpen = String.Empty
                Me.Hide()
            End If
        End If
    End Sub
    ''' <summary>
    ''' This leaves out the new-orders worker. A worker that is still running from an earlier
    ''' call is not started again.
    ''' </summary>
    Private Sub RefreshAllGrids()

        ' The workers run concurrently, so their grids refresh in whatever order their requests
        ' finish.
        If Not _inProgressOrdersThread.IsBusy Then _inProgressOrdersThread.RunWorkerAsync()
        If Not _updateOrdersThread.IsBusy Then _updateOrdersThread.RunWorkerAsync()
        If Not _checkdownOrdersThread.IsBusy Then _checkdownOrdersThread.RunWorkerAsync()
        If Not _completedOrdersThread.IsBusy Then _completedOrdersThread.RunWorkerAsync()
        If Not _rejectedOrdersThread.IsBusy Then _rejectedOrdersThread.RunWorkerAsync()
        If Not _canceledOrdersThread.IsBusy Then _canceledOrdersThread.RunWorkerAsync()
        If Not _reviewOrdersThread.IsBusy Then _reviewOrdersThread.RunWorkerAsync()

    End Sub
    Private Sub OrderExpressOrders_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Console.WriteLine("Closed")
    End Sub

    ''' <summary>
    ''' Fetches the selected date-range report into the shared report list and binds it to the
    ''' reports grid. The list is cleared first, so a failed request leaves an empty grid rather
    ''' than the previous report.
    ''' </summary>
    Private Sub uxRunReportButton_Click(sender As Object, e As EventArgs) Handles uxRunReportButton.Click
        Dim request As WebRequest = Nothing
        report.Clear()
        Using New WaitCursor
            Try
                ' Each Case compares a radio's state with On, so the first radio that is on picks
                ' the endpoint and report name. If none is on, request stays Nothing, the next
                ' line throws, and the catch shows that message while Finally still binds the
                ' empty list.
                Select Case Enumerations.ToggleState.On
                    Case uxCheckDownOrdersReportRadio.ToggleState
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/titleplant/getcheckdownordersbydaterange") & "?underwriterclientid=" & clientId.ToString & "&fromDate=" & uxFromDate.Value.ToString & "&toDate=" & uxThruDate.Value.ToString)
                        reportName = "Check Down Orders Report"
                    Case uxUpdateOrdersReportRadio.ToggleState
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/titleplant/getupdateordersbydaterange") & "?underwriterclientid=" & clientId.ToString & "&fromDate=" & uxFromDate.Value.ToString & "&toDate=" & uxThruDate.Value.ToString)
                        reportName = "Update Orders Report"
                    Case uxCompletedOrdersReportRadio.ToggleState
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/titleplant/getcompletedordersbydaterange") & "?underwriterclientid=" & clientId.ToString & "&fromDate=" & uxFromDate.Value.ToString & "&toDate=" & uxThruDate.Value.ToString)
                        reportName = "Completed Orders Report"
                    Case uxCanceledOrdersReportRadio.ToggleState
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/titleplant/getcanceledordersbydaterange") & "?underwriterclientid=" & clientId.ToString & "&fromDate=" & uxFromDate.Value.ToString & "&toDate=" & uxThruDate.Value.ToString)
                        reportName = "Canceled Orders Report"
                End Select
                ' The same GET settings are used by every fetch in this form: a 60000 ms (60
                ' second) timeout and a JSON content type.
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"
                ' MaxJsonLength is raised to Int32.MaxValue because the serializer's default limit
                ' would reject large order lists.
                Dim jsSerializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Using sr As New StreamReader(request.GetResponse.GetResponseStream())
                    Dim json As String = sr.ReadToEnd()
                    report = jsSerializer.Deserialize(Of List(Of tblTitlePlantRequest))(json)
                End Using
            Catch ex As Exception
                MsgBox(ex.Message)
            Finally
                ' The binding runs in Finally so the grid shows the current contents of report
                ' whether the fetch worked or not. Sorting is reset to FileNo ascending on every
                ' run.
                uxReportsGridView.TableElement.BeginUpdate()
                uxReportsGridView.SortDescriptors.Clear()
                uxReportsGridView.SortDescriptors.Add(New Data.SortDescriptor("FileNo", System.ComponentModel.ListSortDirection.Ascending))
                uxReportsGridView.EnableSorting = True
                uxReportsGridView.DataSource = report
                ' The first row is made current only when both the list and the grid's visible
                ' rows are non-empty, so an empty report leaves no current row.
                If report.Count > 0 AndAlso uxReportsGridView.ChildRows.Count > 0 Then
                    uxReportsGridView.ChildRows(0).IsCurrent = True
                End If
                uxReportsGridView.TableElement.EndUpdate()

                HelperFunctions.ResizeGridColumns(uxReportsGridView)
            End Try
        End Using
    End Sub
    ''' <summary>
    ''' Prints the reports grid with a header built from the last report name and the date boxes.
    ''' The header reads the boxes' text at print time, so it shows whatever dates are in them now,
    ''' even if they changed after the report was run.
    ''' </summary>
    Private Sub uxPrintReport_Click(sender As Object, e As EventArgs) Handles uxPrintReport.Click
        Dim radPrintDocument1 As RadPrintDocument = New RadPrintDocument()

        radPrintDocument1.MiddleHeader = reportName & vbNewLine & _
            "From " & uxFromDate.Text & " thru " & uxThruDate.Text & vbNewLine & vbNewLine
        radPrintDocument1.Margins.Top = 50
        radPrintDocument1.Margins.Bottom = 50
        radPrintDocument1.Margins.Left = 50
        radPrintDocument1.Margins.Right = 50
        radPrintDocument1.HeaderHeight = 60

        radPrintDocument1.HeaderFont = New Font("Segoe UI", 12, FontStyle.Bold)

        ' The order count is the grid's row count at print time.
        radPrintDocument1.LeftFooter = uxReportsGridView.RowCount.ToString & " orders"
        ' The bracketed tokens are RadPrintDocument placeholders, replaced on each page with the
        ' page number, total pages and the print date and time.
        radPrintDocument1.MiddleFooter = "Page [Page #] of [Total Pages]"
        radPrintDocument1.RightFooter = "[Date Printed] [Time Printed]"

        radPrintDocument1.DocumentName = reportName
        ' Passing True shows the print dialog first, so the user can cancel or pick a printer.
        uxReportsGridView.Print(True, radPrintDocument1)
    End Sub

    ''' <summary>
    ''' Writes the rows of the report list to a user-chosen CSV file with five quoted columns. It
    ''' reads the list itself, not the grid, so rows come out in list order and not in the grid's
    ''' sorted order.
    ''' </summary>
    Private Sub uxExport_Click(sender As Object, e As EventArgs) Handles uxExport.Click
        Dim outputFile As String = String.Empty
        Try
            Using sfd As New SaveFileDialog
                sfd.DefaultExt = ".csv"
                sfd.InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory)
                sfd.FileName = String.Empty
                sfd.OverwritePrompt = True
                sfd.Filter = "CSV files (*.csv)|*.csv"
                ' Cancelling the save dialog leaves without creating any file.
                If sfd.ShowDialog <> DialogResult.OK Then
                    Exit Sub
                End If
                outputFile = sfd.FileName
            End Using
            ' StreamWriter overwrites an existing file; the dialog's OverwritePrompt has already
            ' asked the user to confirm that.
            Using sw As New StreamWriter(outputFile)
                Dim columns As New List(Of String)
                columns.Add("""File Number""")
                columns.Add("""Received Date""")
                columns.Add("""Due Date""")
                columns.Add("""Searcher""")
                columns.Add("""Property Address""")
                Dim columnsOutput As String = String.Join(",", columns.ToArray)
                sw.WriteLine(columnsOutput)
                For Each row In report
                    Dim rowItem As New List(Of String)
                    ' Prefixing an empty string turns a Nothing value into an empty field, and
                    ' each embedded double quote is doubled as CSV quoting requires; for example,
                    ' the value 12"A is written as "12""A".
                    rowItem.Add("""" & ("" & row.AgentFileNum).Replace("""", """""") & """")
                    ' The two date fields are wrapped in quotes but not escaped; they are written
                    ' in the default string form of their values.
                    rowItem.Add("""" & row.CreatedDateTime & """")
                    rowItem.Add("""" & row.dueDate & """")
                    rowItem.Add("""" & ("" & row.searchersName).Replace("""", """""") & """")
                    rowItem.Add("""" & ("" & row.PropertyAddress).Replace("""", """""") & """")
                    Dim rowOutput As String = String.Join(",", rowItem.ToArray)
                    sw.WriteLine(rowOutput)
                Next
            End Using
            MessageBox.Show("Data successfully exported." & vbNewLine & vbNewLine & outputFile)
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Handles the two command columns of the review grid by column name; clicks on any other
    ''' column do nothing.
    ''' </summary>
    Private Sub uxReviewCancelationGrid_CommandCellClick(sender As Object, e As GridViewCellEventArgs) Handles uxReviewCancelationGrid.CommandCellClick
        Select Case e.Column.Name
            Case "Reopen"
                Dim currentRow As tblTitlePlantRequest = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
                If currentRow IsNot Nothing Then
                    ' Reopening is handed to ReopenOrder with the row's order number, file number
                    ' and client id, and the grids are then reloaded so the row moves to its new
                    ' list.
                    ReopenOrder(currentRow.OrderNumber, currentRow.AgentFileNum, currentRow.UnderWriterClientID)
                    RefreshAllGrids()
                End If
            ' Cancelling first asks for a reason through RejectForm in cancel mode; the grids are
            ' reloaded after the dialog whether the user confirmed, dismissed it or the request
            ' failed.
            Case "Cancel"
                Using rf As New RejectForm
                    rf.isCancelOrder = True
                    rf.ShowDialog()
                    If rf.cancel = False Then
                        ' An empty or blank reason is sent as "N/A", so the request always carries
                        ' some text.
                        Dim reason As String = rf.reason.Trim
                        If reason = String.Empty Then
                            reason = "N/A"
                        End If

                        Dim currentRow As tblTitlePlantRequest = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
                        If currentRow IsNot Nothing Then
                            Using New WaitCursor
                                Try
                                    ' The reason and the user name are URL-escaped because they
                                    ' are free text; the request is a GET that marks the order
                                    ' Canceled by the title plant.
                                    Dim request As WebRequest = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/updateOrderExpressCancelWithReason?orderNumber=" & currentRow.OrderNumber & "&clientId=" & currentRow.UnderWriterClientID & "&orderStatus=Canceled&cancelReason=" & Uri.EscapeDataString(reason) & "&actedByUser=" & Uri.EscapeDataString(creds.userName) & "&isCanceledByTitlePlant=true"))
                                    request.Method = "GET"
                                    request.Timeout = 60000
                                    request.ContentType = "application/json"
                                    ' The response body is read and discarded; only a thrown
                                    ' error, shown in the message box, tells the user the cancel
                                    ' did not go through.
                                    Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                                        sr.ReadToEnd()
                                    End Using
                                Catch ex As Exception
                                    MessageBox.Show(ex.Message)
                                End Try
                            End Using
                        End If
                    End If
                    RefreshAllGrids()

                End Using
        End Select

    End Sub

    ''' <summary>
    ''' Enables the Reopen and Cancel cells only for title requests whose underwriter client does
    ''' title searches, and hides the button chrome of image command cells. Formatting runs for each
    ''' visible cell on every repaint, so the client lookup result is cached.
    ''' </summary>
    Private Sub uxReviewCancelationGrid_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxReviewCancelationGrid.CellFormatting
        If (e.Column.Name = "Reopen" OrElse e.Column.Name = "Cancel") Then
            Dim currentRow As tblTitlePlantRequest = DirectCast(e.Row.DataBoundItem, tblTitlePlantRequest)
            If currentRow IsNot Nothing Then
                Dim value As Boolean = False
                ' _completedOrdersDict maps an underwriter client id to that client's
                ' DoesClientDoTitleSearch flag, so the service is called at most once per client
                ' id.
                If _completedOrdersDict.ContainsKey(currentRow.UnderWriterClientID) Then
                    value = _completedOrdersDict(currentRow.UnderWriterClientID)
                Else
                    Using cc As New ccLink.TelteNexClient
                        Dim foundClient As ccLink.tblClient = Nothing
                        foundClient = cc.GetClientByClientID(currentRow.UnderWriterClientID)
                        If foundClient IsNot Nothing Then
                            value = foundClient.DoesClientDoTitleSearch.GetValueOrDefault(False)
                        End If
                        ' A client that is not found, or whose flag is Nothing, is cached as
                        ' False, so its rows keep both buttons disabled without a second lookup.
                        _completedOrdersDict.Add(currentRow.UnderWriterClientID, value)
                    End Using
                End If

                ' Both conditions must hold; for example, a title request whose client has the
                ' flag False gets both buttons disabled.
                If value = True AndAlso currentRow.isTitleRequest Then
                    e.CellElement.Enabled = True
                Else
                    e.CellElement.Enabled = False
                End If
            End If
        End If

        ' The exact type test skips cells whose element is of any other type, including subclasses
        ' of the command cell element.
        If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
            Dim commandCell = CType(e.CellElement, GridCommandCellElement)
            ' Only buttons that show an image lose their fill and border, so they draw as plain
            ' icons; text buttons keep the normal button look.
            If commandCell IsNot Nothing AndAlso CType(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                commandCell.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                commandCell.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
            End If
        End If
    End Sub

    ''' <summary>
    ''' Starts with the new-orders tab emphasised, because SelectedPageChanging only runs when the
    ''' selection changes and so does not style the page shown first.
    ''' </summary>
    Private Sub OrderExpressOrders_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim boldFont As New Font(uxNewOrdersPageViewPage.Font, FontStyle.Bold)
        uxNewOrdersPageViewPage.Item.Font = boldFont
        ' Tag marks a page as having been selected; SelectedPageChanging sets it the same way for
        ' each page the user moves to.
        uxNewOrdersPageViewPage.Tag = True

        uxNewOrdersGrid.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Holds the bold and regular tab fonts already created, keyed by base font and style, so
    ''' switching tabs reuses the same Font objects instead of creating a new one on each change.
    ''' </summary>
    Private ReadOnly _tabFonts As New Dictionary(Of Tuple(Of Font, FontStyle), Font)

    ''' <summary>
    ''' Returns the cached font for this base font and style, creating and storing it the first time
    ''' that pair is asked for.
    ''' </summary>
    Private Function GetTabFont(baseFont As Font, style As FontStyle) As Font
        Dim key As Tuple(Of Font, FontStyle) = Tuple.Create(baseFont, style)
        Dim tabFont As Font = Nothing
        If Not _tabFonts.TryGetValue(key, tabFont) Then
            tabFont = New Font(baseFont, style)
            _tabFonts.Add(key, tabFont)
        End If
        Return tabFont
    End Function

    Private Sub uxMainPageView_SelectedPageChanging(sender As Object, e As RadPageViewCancelEventArgs) Handles uxMainPageView.SelectedPageChanging
        ' With On Error Resume Next, an error in any statement moves on to the next statement, so
        ' one bad page does not stop the others being restyled.
        On Error Resume Next
        Dim pageEnumerator As IEnumerator(Of RadPageViewPage) = uxMainPageView.Pages.GetEnumerator
        While pageEnumerator.MoveNext
            Dim currentPage As RadPageViewPage = pageEnumerator.Current
            ' Pages with an empty Name are left untouched, because the match against the incoming
            ' page is by name.
            If currentPage.Name <> String.Empty Then
                If currentPage.Name = e.Page.Name Then
                    Dim boldFont As Font = GetTabFont(currentPage.Font, FontStyle.Bold)
                    currentPage.Item.Font = boldFont
                    ' Only the page being moved to is marked in Tag; the pages being left keep
                    ' their marks and are set back to the regular font.
                    If currentPage.Tag = False Then
                        currentPage.Tag = True
                    End If
                Else
                    Dim regularFont As Font = GetTabFont(currentPage.Font, FontStyle.Regular)
                    currentPage.Item.Font = regularFont
                End If
            End If
        End While
        ' The enumerator is disposed by hand because the loop is a manual While and not a For
        ' Each.
        If pageEnumerator IsNot Nothing Then
            pageEnumerator.Dispose()
        End If
    End Sub

#Region "New Orders"
    ''' <summary>
    ''' Runs on a worker thread: clears newOrders, then replaces it with the deserialized unworked
    ''' orders. On failure the list stays empty, so the grid binds no rows.
    ''' </summary>
    Private Sub _newOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _newOrdersThread.DoWork
        newOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                ' The whole client's list is fetched when the sponsor-only setting is off or the
                ' user is an admin; otherwise only the orders tied to the signed-in user's address
                ' are fetched, with that name URL-escaped.
                If oeSponsorsOnly = False Then
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getUnworkedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                Else
                    If isAdmin Then
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getUnworkedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                    Else
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getSponsorUnworkedOrderExpressOrdersByAgentEmailAddress") & "?clientid=" & clientId.ToString & "&agentEmailAddress=" & Uri.EscapeDataString(creds.userName))
                    End If
                End If

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim jsSerializer As JavaScriptSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                    Dim json As String = sr.ReadToEnd()
                    newOrders = jsSerializer.Deserialize(Of List(Of tblTitlePlantRequest))(json)
                End Using
            Catch ex As Exception
                ' DoWork runs off the UI thread, so the error message is posted to the form's
                ' thread with BeginInvoke instead of being shown here.
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try

        End Using
    End Sub
    ''' <summary>
    ''' Runs on the UI thread after the fetch and rebinds the grid to the newOrders list that DoWork
    ''' assigned. BeginUpdate and EndUpdate bracket the sort, bind and row selection so the grid
    ''' redraws once, and columns are sized after that.
    ''' </summary>
    Private Sub _newOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _newOrdersThread.RunWorkerCompleted
        uxNewOrdersGrid.TableElement.BeginUpdate()
        uxNewOrdersGrid.SortDescriptors.Clear()
        ' New orders are the only list sorted by OrderNumber descending, so the newest orders come
        ' first; the other lists sort by FileNo ascending.
        uxNewOrdersGrid.SortDescriptors.Add(New Data.SortDescriptor("OrderNumber", System.ComponentModel.ListSortDirection.Descending))
        uxNewOrdersGrid.EnableSorting = True
        uxNewOrdersGrid.DataSource = newOrders
        ' The first row is made current only when there are rows to select.
        If newOrders.Count > 0 AndAlso uxNewOrdersGrid.ChildRows.Count > 0 Then
            uxNewOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxNewOrdersGrid.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxNewOrdersGrid)
    End Sub
#End Region

#Region "In Progress"
    ''' <summary>
    ''' Fetches accepted orders on the worker thread into inProgressOrders, choosing the client-wide
    ''' or sponsor endpoint by the same rule as the new-orders fetch. Any failure is posted to the
    ''' UI thread and leaves the list empty.
    ''' </summary>
    Private Sub _inProgressOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _inProgressOrdersThread.DoWork
        inProgressOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                If oeSponsorsOnly = False Then
                    request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getAcceptedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                Else
                    If (isAdmin) Then
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getAcceptedOrderExpressOrdersByClientID") & "?clientid=" & clientId)
                    Else
                        request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getSponsorAcceptedOrderExpressOrdersByAgentEmailAddress") & "?clientid=" & clientId.ToString & "&agentEmailAddress=" & Uri.EscapeDataString(creds.userName))
                    End If
                End If

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim jsSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                    Dim json As String = sr.ReadToEnd()
                    inProgressOrders = jsSerializer.Deserialize(Of List(Of tblTitlePlantRequest))(json)
                End Using

            Catch ex As Exception
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try

        End Using
    End Sub
    ''' <summary>
    ''' Binds inProgressOrders, sorted by FileNo ascending, on the UI thread once the fetch
    ''' finishes, then makes the first row current when there is one and sizes the columns.
    ''' </summary>
    Private Sub _inProgressOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _inProgressOrdersThread.RunWorkerCompleted
        uxInProgressOrdersGrid.TableElement.BeginUpdate()
        uxInProgressOrdersGrid.SortDescriptors.Clear()
        uxInProgressOrdersGrid.SortDescriptors.Add(New Data.SortDescriptor("FileNo", System.ComponentModel.ListSortDirection.Ascending))
        uxInProgressOrdersGrid.EnableSorting = True
        uxInProgressOrdersGrid.DataSource = inProgressOrders
        If inProgressOrders.Count > 0 AndAlso uxInProgressOrdersGrid.ChildRows.Count > 0 Then
            uxInProgressOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxInProgressOrdersGrid.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxInProgressOrdersGrid)
    End Sub
#End Region

#Region "Update Status"
    ''' <summary>
    ''' Fetches the orders awaiting a status update into updateOrders. Unlike the new and
    ''' in-progress fetches, it ignores the sponsor-only setting and always requests the whole
    ''' client's list.
    ''' </summary>
    Private Sub _updateOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _updateOrdersThread.DoWork
        updateOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getInProgressOrderExpressOrdersUpdateStatusByClientID") & "?clientid=" & clientId)

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim jsSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                    Dim json As String = sr.ReadToEnd()
                    updateOrders = jsSerializer.Deserialize(Of List(Of tblTitlePlantRequest))(json)
                End Using

            Catch ex As Exception
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try

        End Using
    End Sub
    ''' <summary>
    ''' Binds updateOrders, sorted by FileNo ascending, on the UI thread; double-clicking a row in
    ''' this grid sets fileToOpen and hides the form.
    ''' </summary>
    Private Sub _updateOrdersThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _updateOrdersThread.RunWorkerCompleted
        uxUpdateOrdersGrid.TableElement.BeginUpdate()
        uxUpdateOrdersGrid.SortDescriptors.Clear()
        uxUpdateOrdersGrid.SortDescriptors.Add(New Data.SortDescriptor("FileNo", System.ComponentModel.ListSortDirection.Ascending))
        uxUpdateOrdersGrid.EnableSorting = True
        uxUpdateOrdersGrid.DataSource = updateOrders
        If updateOrders.Count > 0 AndAlso uxUpdateOrdersGrid.ChildRows.Count > 0 Then
            uxUpdateOrdersGrid.ChildRows(0).IsCurrent = True
        End If
        uxUpdateOrdersGrid.TableElement.EndUpdate()

        HelperFunctions.ResizeGridColumns(uxUpdateOrdersGrid)
    End Sub
#End Region

#Region "Check Down Orders"
    ''' <summary>
    ''' Fetches the check-down orders for the whole client into checkDownOrders, with no sponsor
    ''' filter. Any failure is posted to the UI thread and leaves the list empty.
    ''' </summary>
    Private Sub _checkdownOrdersThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _checkdownOrdersThread.DoWork
        checkDownOrders.Clear()
        Dim request As WebRequest = Nothing
        Using New WaitCursor
            Try
                request = WebRequest.Create(APIFunctions.MakeRequestPath("client/orderexpress/getInProgressOrderExpressCheckDownStatusOrdersByClientID") & "?clientid=" & clientId)

                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"
                Dim jsSerializer = New JavaScriptSerializer With {.MaxJsonLength = Int32.MaxValue}
                Using sr As New System.IO.StreamReader(request.GetResponse.GetResponseStream())
                    Dim json As String = sr.ReadToEnd()
                    checkDownOrders = jsSerializer.Deserialize(Of List(Of tblTitlePlantRequest))(json)
                End Using

            Catch ex As Exception
                Me.BeginInvoke(New Action(Sub() MessageBox.Show(ex.Message)))
            End Try

        End Using
    End Sub
#End Region


End Class
