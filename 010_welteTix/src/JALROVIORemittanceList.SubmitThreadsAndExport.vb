' Submits remittance files to a partner service on background workers and shows the outcome in a
' result grid, with Excel export and two formatting helpers. Each DoWork handler serializes a
' RemittanceRequest to JSON, posts it to the JALROVIO or WestCor endpoint according to partner,
' and passes the deserialized RemitResponse on through e.Result. The matching RunWorkerCompleted
' handlers run on the UI thread. They re-enable the buttons, match response rows to ExportExcel
' rows by FileNo, switch the view from uxFilesList to rgMessage, and show Submit when any file is
' ready. SetDataSource binds rows to rgMessage with a child level of remit lines joined on FileNo
' and a totals row, and the export writes whichever grid is visible.
Imports Newtonsoft.Json
Imports System.ComponentModel
Imports Telerik.WinControls.Export

Imports Telerik.WinControls.UI.Export

Imports welteTix.Models.JALROVIO
Imports welteTix.Models.Credentials

Imports dalreZa
Imports Telerik.WinControls.Data


Partial Public Class JALROVIORemittanceList
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' The request is built from args(0), the signed-in user name and the full remittanceFiles
    ''' list. Any exception is turned into a RemitResponse with success False and the exception
    ''' text, so a failure reaches the completed handler as data rather than through e.Error.
    ''' </summary>
    Private Sub _submitremittanceThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _submitremittanceThread.DoWork
        Try
            Dim request As New RemittanceRequest
            request.ClientNo = args(0)
            request.emailID = creds.userName

            request.remittanceFiles = remittanceFiles
            Dim result As String = String.Empty
            ' Only the JALROVIO request carries cplRemits here, while the partial submit sends
            ' them for either partner.
            If partner = "JALROVIO" Then
                request.cplRemits = cplremits
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                       "Remittance\JALROVIOSubmitRemittanceRequest",
                       JsonConvert.SerializeObject(request))
            ElseIf partner = "WestCor" Then
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                        "Remittance\WestCorSubmitRemittanceRequest",
                        JsonConvert.SerializeObject(request))
            End If
            ' Json.NET reads the raw response string straight into RemitResponse, so a response
            ' that cannot be parsed throws here and is caught below.
            Dim resp As RemitResponse = JsonConvert.DeserializeObject(Of RemitResponse)(result)

            e.Result = resp
        Catch ex As Exception
            e.Result = New RemitResponse With {.success = False, .ErrorMessage = ex.Message}
        End Try
    End Sub

    ''' <summary>
    ''' SetButtons(True) comes first so the buttons are re-enabled on both the success and the error
    ''' path. e.Result is read late-bound, so it relies on DoWork having stored a RemitResponse
    ''' there.
    ''' </summary>
    Private Sub _submitremittanceThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _submitremittanceThread.RunWorkerCompleted
        SetButtons(True)

        If e.Result.success = True Then
            Dim rlist As List(Of RemittanceResponse) = e.Result.response

            For Each r In rlist
                ' Rows are matched on FileNo and updated in place in data, so every response row
                ' needs a FileNo that exists in data.
                Dim rm As ExportExcel = data.Find(Function(f) f.FileNo = r.fileNo)
                rm.Message = r.Message
                rm.readyToRemit = r.readyToRemit
                rm.orderNumber = r.orderNumber
            Next

            ' Once the rows in data are updated, the grid is rebound and the view switches from
            ' the file list to the result grid.
            SetDataSource(Nothing, rgMessage, False)
            rgMessage.Visible = True
            btnReview.Visible = False
            uxFilesList.Visible = False
            ' Submit is only ever made visible here, never hidden. For example, with three
            ' responses of which one has readyToRemit True, the count is 1 and the button appears
            ' with its tooltip.
            If rlist.Where(Function(i) i.readyToRemit = True).Count > 0 Then
                btnSubmit.Visible = True
                btnSubmit.ButtonElement.ToolTipText = "Submit files that are ready to Remit"
            End If
        Else
            MessageBox.Show("Error submitting remittance-" & vbCrLf & e.Result.ErrorMessage)
        End If
        ' The file-list waiting bar is stopped on both the success and the error path.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    ''' <summary>
    ''' Builds the same request as the full submit, but with partialFiles. cplRemits is set before
    ''' the partner check, so both the JALROVIO and WestCor endpoints receive it.
    ''' </summary>
    Private Sub _submitremittancePartialThread_DoWork(sender As Object, e As DoWorkEventArgs) Handles _submitremittancePartialThread.DoWork
        Try
            Dim request As New RemittanceRequest
            request.ClientNo = args(0)
            request.emailID = creds.userName

            request.remittanceFiles = partialFiles
            request.cplRemits = cplremits
            Dim result As String = String.Empty
            If partner = "JALROVIO" Then
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                           "Remittance\JALROVIOSubmitRemittanceRequest",
                           JsonConvert.SerializeObject(request))
            ElseIf partner = "WestCor" Then
                result = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod,
                           "Remittance\WestCorSubmitRemittanceRequest",
                           JsonConvert.SerializeObject(request))

            End If

            Dim resp As RemitResponse = JsonConvert.DeserializeObject(Of RemitResponse)(result)

            e.Result = resp
        Catch ex As Exception
            e.Result = New RemitResponse With {.success = False, .ErrorMessage = ex.Message}
        End Try

    End Sub

    ''' <summary>
    ''' Unlike the full submit, rows are built from the response itself rather than updated in data.
    ''' Each RemittanceResponse becomes a new ExportExcel, and the results are shown whenever the
    ''' response list has rows, even if success is False.
    ''' </summary>
    Private Sub _submitremittancePartialThread_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles _submitremittancePartialThread.RunWorkerCompleted
        SetButtons(True)

        Dim resp As RemitResponse = e.Result
        If resp.response IsNot Nothing AndAlso resp.response.Count > 0 Then
            Dim rlist As List(Of RemittanceResponse) = e.Result.response
            ' The cast needs uxFilesList.DataSource to be a List(Of ExportExcel). It supplies the
            ' columns that the response lacks.
            Dim source As List(Of ExportExcel) = uxFilesList.DataSource
            Dim dsource As New List(Of ExportExcel)
            For Each r In rlist
                Dim ex As New ExportExcel
                ex.FileNo = r.fileNo
                ex.Message = r.Message
                ex.orderNumber = r.orderNumber
                ex.readyToRemit = r.readyToRemit

                ex.RemitAmount = r.TotalRemitAmount
                ' Premium, address, policy date and tracking number are copied from the file-list
                ' row with the same FileNo. A response file with no match keeps those fields at
                ' their defaults.
                Dim s As ExportExcel = source.Where(Function(f) f.FileNo = r.fileNo).FirstOrDefault
                If s IsNot Nothing Then
                    ex.TotalPremium = s.TotalPremium
                    ex.PropertyAddress = s.PropertyAddress
                    ex.PolicyDate = s.PolicyDate
                    ex.TrackingNo = s.TrackingNo
                End If
                dsource.Add(ex)
            Next
            SetDataSource(dsource)
            rgMessage.Visible = True
            btnReview.Visible = False
            uxFilesList.Visible = False
            ' A non-empty ErrorMessage is always shown. It carries the "Error Remitting" prefix
            ' when success is False and appears as a plain notice beside the results otherwise.
            If Not String.IsNullOrEmpty(resp.ErrorMessage) Then
                If Not resp.success Then
                    MessageBox.Show("Error Remitting -" & vbCrLf & e.Result.ErrorMessage)

                Else
                    MessageBox.Show(e.Result.ErrorMessage)

                End If
            End If
            If resp.response.Where(Function(i) i.readyToRemit = True).Count > 0 Then
                btnSubmit.Visible = True
                btnSubmit.ButtonElement.ToolTipText = "Submit files that are ready to Remit"
            End If
        Else
            ' A null or empty response list is treated as a failure whatever the value of success.
            MessageBox.Show("Error Remitting -" & vbCrLf & e.Result.ErrorMessage)
        End If
        ' The bar to stop follows which grid is on screen. After results are shown rgMessage is
        ' visible, so ResultWaitingBar stops; on the error path the file-list bar stops instead,
        ' unless rgMessage was already showing.
        If rgMessage.Visible Then
            ResultWaitingBar.StopWaiting()
            ResultWaitingBar.Visible = False
        Else
            uxFilesWaitingBar.StopWaiting()
            uxFilesWaitingBar.Visible = False
        End If

    End Sub


    ''' <summary>
    ''' Writes whichever grid is showing to an xlsx file chosen by the user, then opens that file.
    ''' </summary>
    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim sfd As SaveFileDialog = New SaveFileDialog()
        sfd.FileName = "filesList"
        sfd.Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"

        If sfd.ShowDialog() = DialogResult.OK Then

            Dim renderer As SpreadExportRenderer = New SpreadExportRenderer()

            Dim gridExporter As GridViewSpreadExport
            If rgMessage.Visible = True Then
                gridExporter = New GridViewSpreadExport(rgMessage)
            Else
                If uxFilesList.Visible Then
                    ' For the file list only checked rows are exported. Rows whose first cell is
                    ' False, and the first column itself, are hidden before the export and shown
                    ' again after it.
                    For Each r In uxFilesList.Rows
                        If r.Cells(0).Value = False Then r.IsVisible = False
                    Next
                    uxFilesList.Columns(0).IsVisible = False
                End If
                gridExporter = New GridViewSpreadExport(uxFilesList)
            End If
            ' ExportHierarchy also writes the child remit rows under each result row. SheetMaxRows
            ' of 1048576 matches the xlsx row limit, and CreateOrOverrideFile replaces any
            ' existing file of the same name.
            gridExporter.ExportHierarchy = True
            gridExporter.FreezeHeaderRow = True
            gridExporter.FreezePinnedColumns = True
            gridExporter.FreezePinnedRows = True
            gridExporter.ExportVisualSettings = True
            gridExporter.SheetMaxRows = ExcelMaxRows._1048576
            gridExporter.ExportFormat = SpreadExportFormat.Xlsx
            gridExporter.FileExportMode = FileExportMode.CreateOrOverrideFile
            gridExporter.RunExport(sfd.FileName, renderer)
            If uxFilesList.Visible Then
                For Each r In uxFilesList.Rows
                    If r.Cells(0).Value = False Then r.IsVisible = True
                Next
                uxFilesList.Columns(0).IsVisible = True

            End If
            ' Process.Start on a file path opens it with whatever application is registered for
            ' xlsx files.
            Process.Start(sfd.FileName)

        End If
    End Sub

    ''' <summary>
    ''' Binds files to rgMessage as parent rows and rebuilds, on every call, a child level of remit
    ''' lines and a bottom summary row. BeginUpdate and EndUpdate bracket the rebuild so the grid
    ''' does not redraw after each step.
    ''' </summary>
    Private Sub SetDataSource(files As List(Of ExportExcel))
        rgMessage.TableElement.BeginUpdate()
        dataSource = files
        rgMessage.DataSource = dataSource
        ' The first column and Submit are shown together only when at least one file is ready to
        ' remit. With none ready, both are hidden.
        If files.Where(Function(i) i.readyToRemit = True).Count = 0 Then
            btnSubmit.Visible = False
            rgMessage.Columns(0).IsVisible = False
        Else
            btnSubmit.Visible = True
            rgMessage.Columns(0).IsVisible = True
        End If
        rgMessage.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill

        ' Relations, templates and summary rows are cleared first so that calling this again does not stack a
        ' second child level or totals row.
        rgMessage.Relations.Clear()
        rgMessage.MasterTemplate.Templates.Clear()
        ' allR gathers every entry in remits whose FileNo matches a bound file. Remits for other
        ' files are left out, and a FileNo listed twice in files adds its remits twice.
        Dim allR As New List(Of remittance)

        For Each f In files
            allR.AddRange(remits.Where(Function(i) i.FileNo = f.FileNo).ToList)
        Next

        Dim cTemplate = New Telerik.WinControls.UI.GridViewTemplate()
        cTemplate.AllowAddNewRow = False
        cTemplate.EnableGrouping = False
        cTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill
        ' This unbound column has no header and a width of 2.
        Dim numberColumn As New Telerik.WinControls.UI.GridViewTextBoxColumn()
        numberColumn.Width = 2
        numberColumn.HeaderText = String.Empty
        cTemplate.Columns.Add(numberColumn)

        Dim Rtype As New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Rtype.FieldName = "RemitType"
        Rtype.HeaderText = "Remit Type"
        cTemplate.Columns.Add(Rtype)

        Dim Premium As New Telerik.WinControls.UI.GridViewTextBoxColumn()
        Premium.FieldName = "Premium"
        Premium.HeaderText = "Premium"
        Premium.FormatString = "{0:C}"
        Premium.TextAlignment = ContentAlignment.MiddleRight

        cTemplate.Columns.Add(Premium)

        Dim Amount As New Telerik.WinControls.UI.GridViewDecimalColumn
        Amount.FieldName = "RemitAmount"
        Amount.HeaderText = "Remit Amount"
        Amount.FormatString = "{0:C}"
        cTemplate.Columns.Add(Amount)

        ' The hidden FileNo column stays in the child template because the relation below joins on
        ' it.
        Dim fileGRP As New Telerik.WinControls.UI.GridViewDecimalColumn
        fileGRP.FieldName = "FileNo"
        fileGRP.IsVisible = False
        cTemplate.Columns.Add(fileGRP)
        ' With AutoGenerateColumns False, only the columns added above appear, whatever other
        ' properties remittance has.
        cTemplate.AutoGenerateColumns = False
        cTemplate.DataSource = allR
        rgMessage.MasterTemplate.Templates.Add(cTemplate)

        ' The relation joins parent FileNo to child FileNo, so expanding a result row shows only
        ' that file's remit lines.
        Dim viewRelation As New Telerik.WinControls.UI.GridViewRelation(rgMessage.MasterTemplate)
        viewRelation.ChildTemplate = cTemplate
        viewRelation.RelationName = "MsgFileToRemits"
        viewRelation.ParentColumnNames.Add("FileNo")
        viewRelation.ChildColumnNames.Add("FileNo")

        rgMessage.Relations.Add(viewRelation)

        ' The three summary items are matched to grid columns by Name. The premium and remit items
        ' pass the valuetoReturn keys TotalPremium and TotalRemit, while the file-count item sets
        ' none.
        Dim sum1 As CustomSummaryItem = New CustomSummaryItem()

        sum1.Name = "FileNo"
        sum1.FormatString = " No of Files:" + Environment.NewLine + " {0}"
        Dim sump As CustomSummaryItem = New CustomSummaryItem()

        sump.Name = "TotalPremium"
        sump.FormatString = "Premium Amount: " + Environment.NewLine + "{0:C}"
        sump.valuetoReturn = "TotalPremium"

        Dim custom As CustomSummaryItem = New CustomSummaryItem()
        custom.Name = "RemitAmount"
        custom.FormatString = "Remittance Amount: " + Environment.NewLine + "{0:C}"
        custom.valuetoReturn = "TotalRemit"


        Dim item As Telerik.WinControls.UI.GridViewSummaryRowItem
        item = New Telerik.WinControls.UI.GridViewSummaryRowItem()

        item.Add(sum1)
        item.Add(sump)
        item.Add(custom)
        rgMessage.MasterTemplate.SummaryRowsBottom.Clear()

        rgMessage.MasterTemplate.SummaryRowsBottom.Add(item)

        'init First Child
        If data.Count > 0 Then rgMessage.ChildRows(0).IsCurrent = True
        rgMessage.TableElement.EndUpdate()
        ' Column sizing runs after EndUpdate, once the columns, relation and summary row are all
        ' in place.
        HelperFunctions.ResizeGridColumns(rgMessage)

    End Sub
    ''' <summary>
    ''' effTime is read as digits HHMMSS: 93015 is padded to 093015 and becomes 09:30:15 AM, and
    ''' 3015 becomes 00:30:15. -1 and 0 give midnight. A null or empty effDate returns an empty
    ''' string.
    ''' </summary>
    Private Function GetDateTime(effDate As String, effTime As Integer) As String
        Dim result As DateTime = DateTime.MinValue
        Dim dateVal As String = String.Empty
        If effDate IsNot Nothing AndAlso effDate <> String.Empty Then
            ' CDate parses effDate under the current culture, and the result is rewritten as
            ' MM/dd/yyyy so the invariant-culture parses below read it the same way.
            dateVal = CDate(effDate).ToString("MM/dd/yyyy")
            result = DateTime.MinValue
            Dim timeVal As String = "-1"
            timeVal = effTime.ToString()
            If timeVal = "-1" Then
                result = Date.Parse(dateVal, Globalization.CultureInfo.InvariantCulture)
            Else
                ' Fewer than six digits means the leading zeros were lost, so they are put back
                ' to keep the hour in the first two characters.
                If timeVal.Length < 6 Then timeVal = timeVal.PadLeft(6, "0"c)
                ' For example, 143000 becomes 14:30:00, and the final hh and tt format turns it
                ' into 02:30:00 PM.
                timeVal = Mid(timeVal, 1, 2) & ":" & Mid(timeVal, 3, 2) & ":" & Mid(timeVal, 5)
                result = Date.Parse(dateVal & " " & timeVal, Globalization.CultureInfo.InvariantCulture)
            End If
            dateVal = result.ToString("MM/dd/yyyy hh:mm:ss tt")
        End If
        Return dateVal

    End Function
    ''' <summary>
    ''' A missing value returns Nothing, which for Decimal is 0, so null and zero come back the
    ''' same.
    ''' </summary>
    Private Function GetValue(ByVal val As Nullable(Of Decimal)) As Decimal
        If Not val.HasValue Then
            Return Nothing
        End If
        Return val.Value
    End Function

End Class
