' Loads a client's billing months into a dropdown and runs three web-API reports for this form:
' open files filtered by status and type, a past month's invoicing, and a current-month preview.
' Each report sends a synchronous request built with APIFunctions.MakeRequestPath, reads the JSON
' with JavaScriptSerializer, sorts the rows into a BindingList, binds it to a grid and then calls
' UpdateCounts. The load handler must run first, because it sets clientId, which every request
' sends after the "cc~" prefix. It also puts a preview entry at index 0 of the dropdown, which the
' invoice button treats specially.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports System.Web.Script.Serialization
Imports System.ComponentModel
Imports Telerik.WinControls.UI
Imports System.Web.UI.WebControls
Imports Telerik.WinControls.Data

Partial Public Class ccBillingReport
    Inherits Telerik.WinControls.UI.RadForm

    Private Sub ccBillingReport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim errorMessage As String = String.Empty

        Me.Text = "Invoice and File Report"
        ' Repaints the form so the new title shows before the blocking network calls below.
        Me.Refresh()

        Using client As New ccLink.TelteNexClient
            ' Turns clientNo into the clientId used by this request and by all three report
            ' handlers.
            clientId = client.GetClientIDByClientNo(clientNo)
        End Using

        Dim billingResponselist As New BillingDisplayResponse

        ' This GET has no Try, so a network or parse failure raises out of the Load handler
        ' instead of showing a message box.
        Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("BullsEye/GetBillingMonthDisplayByClient?clientid=" & "cc~" & clientId.ToString))
        request.Method = "GET"
        ' Timeout is in milliseconds: 60000 is 60 seconds.
        request.Timeout = 60000
        request.ContentType = "application/json"
        Dim serializer As New JavaScriptSerializer
        ' Raises the serializer's length limit so a large response is not rejected.
        serializer.MaxJsonLength = Int32.MaxValue
        Using response As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse.GetResponseStream)
            Dim responseData As String = response.ReadToEnd()
            billingResponselist = serializer.Deserialize(Of BillingDisplayResponse)(responseData)
        End Using

        Dim currentMonth As New BillingDisplay
        currentMonth.displayMonth = "Current Month Preview"
        currentMonth.billingMonth = Now
        ' The preview entry goes at index 0, ahead of the server's months, and
        ' uxInvoiceReportButton_Click checks that index rather than the value.
        billingResponselist.data.Insert(0, currentMonth)

        uxInvoicingDropDown.DisplayMember = "displayMonth"
        uxInvoicingDropDown.ValueMember = "billingMonth"
        ' DisplayMember and ValueMember are set before DataSource, so SelectedValue returns
        ' billingMonth, which the invoice report adds to its query string.
        uxInvoicingDropDown.DataSource = billingResponselist.data

    End Sub

    Private Sub uxRunReport_Click(sender As Object, e As EventArgs) Handles uxRunReport.Click
        ' The report runs only when both date pickers have text; otherwise the click does nothing.
        If uxNotificationFromDate.Text <> String.Empty AndAlso uxNotificationThruDate.Text <> String.Empty Then
            Try
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("Client/GetOpenFilesReportByClient"))
                request.Method = "POST"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim requestDto As New OpenFilesByClientRequest
                requestDto.clientId = clientId
                requestDto.fromDate = uxNotificationFromDate.Value
                requestDto.toDate = uxNotificationThruDate.Value

                Dim serializer As New JavaScriptSerializer
                serializer.MaxJsonLength = Int32.MaxValue

                Dim inputJson As String = serializer.Serialize(requestDto)

                Dim data = System.Text.Encoding.UTF8.GetBytes(inputJson)

                ' ContentLength must be the UTF-8 byte count, not the character count: "é" is one
                ' character but two bytes.
                request.ContentLength = data.Length

                ' The body is written and its stream closed before GetResponse sends the request.
                Using dataStream = request.GetRequestStream()
                    dataStream.Write(data, 0, data.Length)
                End Using

                Dim responseBatchList As New BindingList(Of OpenFilesReportByClientResponse)
                Using Response As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                    Dim responseData As String = Response.ReadToEnd()
                    ' Read as a List: Mono's JavaScriptSerializer makes no BindingList.
                    responseBatchList = New BindingList(Of OpenFilesReportByClientResponse)(serializer.Deserialize(Of List(Of OpenFilesReportByClientResponse))(responseData))
                End Using

                ' Rows are sorted by ORDMADEDAT in ascending order, and the filters below keep
                ' this order.
                recordsAllFiles = New BindingList(Of OpenFilesReportByClientResponse)(responseBatchList.Select(Function(d) d).OrderBy(Function(d) d.ccmaster.ORDMADEDAT).ToList())
                ' Rewrites each record in place. The first true flag sets fileType, so a file
                ' flagged both uninsured and quote becomes "Uninsured-Other".
                For Each f As OpenFilesReportByClientResponse In recordsAllFiles
                    If f.ccmaster.uninsured = True Then
                        f.ccmaster.fileType = "Uninsured-Other"
                    ElseIf f.ccmaster.emdFile = True Then
                        f.ccmaster.fileType = "Uninsured-EMD"
                    ElseIf f.ccmaster.quoteFile = True Then
                        f.ccmaster.fileType = "Quote"
                    ElseIf f.ccmaster.secondMtgFile = True Then
                        f.ccmaster.fileType = "2nd Mortgage"
                    Else
                        f.ccmaster.fileType = "Insured"
                    End If
                    ' Status codes are replaced by words, and "P" becomes "Closed". Any other code
                    ' is left unchanged and matches only the All filter.
                    Select Case f.ccmaster.FILESTATUS
                        Case "O"
                            f.ccmaster.FILESTATUS = "Opened"
                        Case "P"
                            f.ccmaster.FILESTATUS = "Closed"
                        Case "C"
                            f.ccmaster.FILESTATUS = "Canceled"
                    End Select
                Next

                ' Select Case on the constant On picks the first status option whose ToggleState
                ' is On. If none is on, recordsSortedFiles keeps its earlier value.
                Select Case Telerik.WinControls.Enumerations.ToggleState.On
                    Case uxFileStatusOpen.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Opened").ToList())
                    Case uxFileStatusClosed.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Closed").ToList())
                    Case uxFileStatusCanceled.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsAllFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.FILESTATUS = "Canceled").ToList())
                    Case uxFileStatusAll.ToggleState
                        ' All assigns the same BindingList, so both fields then refer to one list.
                        recordsSortedFiles = recordsAllFiles
                End Select

                ' The type filter narrows the status-filtered list. For example, Closed plus Quote
                ' keeps only rows that are both.
                Select Case Telerik.WinControls.Enumerations.ToggleState.On
                    Case uxFileTypeInsured.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Insured").ToList())
                    Case uxFileTypeUninsured.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Uninsured-Other").ToList())
                    Case uxFileTypeEmd.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Uninsured-EMD").ToList())
                    Case uxFileTypeQuote.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "Quote").ToList())
                    Case uxFileTypeSecongMtg.ToggleState
                        recordsSortedFiles = New BindingList(Of OpenFilesReportByClientResponse)(recordsSortedFiles.Select(Function(d) d).Where(Function(d) d.ccmaster.fileType = "2nd Mortgage").ToList())
                    ' All leaves the status-filtered list unchanged.
                    Case uxFileTypeAll.ToggleState
                End Select
                ' Clearing DataSource first makes the grid rebind even when recordsSortedFiles is
                ' the same list it already shows.
                uxFileGrid.DataSource = Nothing
                uxFileGrid.DataSource = recordsSortedFiles

                UpdateCounts()
            Catch ex As Exception
                ' Any failure, from the network, the JSON or a null ccmaster, is shown in a
                ' message box, and the grid keeps its earlier data.
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    Private Sub uxInvoiceReportButton_Click(sender As Object, e As EventArgs) Handles uxInvoiceReportButton.Click
        If uxInvoicingDropDown.SelectedItem IsNot Nothing Then
            ' Index 0 is the "Current Month Preview" entry added on load, and it goes to a
            ' different endpoint.
            If uxInvoicingDropDown.SelectedIndex = 0 Then
                RunCurrentMonthReport()
                Exit Sub
            End If

            Try
                ' The selected month's value is turned into a string and appended as the
                ' billingMonth query parameter.
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("BullsEye/GetBillingDataByClient?clientid=" & "cc~" & clientId.ToString & "&billingMonth=" & uxInvoicingDropDown.SelectedValue))
                request.Method = "GET"
                request.Timeout = 60000
                request.ContentType = "application/json"

                Dim serializer As New JavaScriptSerializer
                serializer.MaxJsonLength = Int32.MaxValue

                Dim responseBatchList As New BillingDataResponse
                Using Response As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                    Dim responseData As String = Response.ReadToEnd()
                    responseBatchList = serializer.Deserialize(Of BillingDataResponse)(responseData)
                End Using

                ' Rows are sorted by billableDate, and recordsSortedInvoicing refers to the same
                ' list with no filtering.
                recordsAllInvoicing = New BindingList(Of BillingData)(responseBatchList.data.Select(Function(d) d).OrderBy(Function(d) d.billableDate).ToList())
                recordsSortedInvoicing = recordsAllInvoicing
                uxInvoicingGrid.DataSource = Nothing
                uxInvoicingGrid.DataSource = recordsSortedInvoicing
                If recordsSortedInvoicing.Count > 0 Then
                    ' The note label shows only when the first row's billOnType, ignoring case, is
                    ' "on close". An empty result always hides it.
                    If recordsSortedInvoicing(0).billOnType.ToLower <> "on close" Then
                        uxInvoicingNoteLabel.Visible = False
                    Else
                        uxInvoicingNoteLabel.Visible = True
                    End If
                Else
                    uxInvoicingNoteLabel.Visible = False
                End If

                UpdateCounts()
            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the current-month preview. It fills its own record fields but shares uxInvoicingGrid
    ''' and the note label with the past-month report.
    ''' </summary>
    Private Sub RunCurrentMonthReport()
        Try
            ' Asks for the Detail form of the report, whose billingDetail rows are bound below.
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(APIFunctions.MakeRequestPath("BullsEye/GetbillingReportByClientCurrentMonth?clientid=" & "cc~" & clientId.ToString & "&detailVsSummary=Detail"))
            request.Method = "GET"
            request.Timeout = 60000
            request.ContentType = "application/json"

            Dim serializer As New JavaScriptSerializer
            serializer.MaxJsonLength = Int32.MaxValue

            Dim responseBillingReport As New BillingReportByClientCurrentMonth
            Using Response As System.IO.StreamReader = New System.IO.StreamReader(request.GetResponse.GetResponseStream)
                Dim responseData As String = Response.ReadToEnd()
                responseBillingReport = serializer.Deserialize(Of BillingReportByClientCurrentMonth)(responseData)
            End Using

            ' Sorted by billableDate to match the ordering of the past-month report.
            recordsAllInvoicingCurrent = New BindingList(Of BillingDetail)(responseBillingReport.billingDetail.Select(Function(d) d).OrderBy(Function(d) d.billableDate).ToList())
            recordsSortedInvoicingCurrent = recordsAllInvoicingCurrent
            uxInvoicingGrid.DataSource = Nothing
            uxInvoicingGrid.DataSource = recordsSortedInvoicingCurrent
            If recordsSortedInvoicingCurrent.Count > 0 Then
                ' Uses the same "on close" rule for the note label as the past-month report,
                ' applied to the first detail row.
                If recordsSortedInvoicingCurrent(0).billOnType.ToLower <> "on close" Then
                    uxInvoicingNoteLabel.Visible = False
                Else
                    uxInvoicingNoteLabel.Visible = True
                End If
            Else
                uxInvoicingNoteLabel.Visible = False
            End If

            ' Counts are refreshed after the grid is bound, so they reflect this report's rows.
            UpdateCounts()
        Catch ex As Exception
            ' As with the other two reports, a failure here is shown to the user in a message box.
            MessageBox.Show(ex.Message)
        End Try

    End Sub

End Class
