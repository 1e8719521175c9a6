' Loads a client's remittance files for a date range and shows them in Telerik grids, with a way
' to select files for submission. On load the form sets up the database engine, client ID and
' credentials from the startup arguments, then starts the same background listing that the List
' button runs. The worker posts the date range, client and partner as JSON and hands the
' deserialized response to the completion handler on the UI thread, which binds the grid or
' reports an error. SetDataSource builds a master-detail view: each file row expands into its
' matching remits entries, with a summary row of totals.
Imports Telerik.WinControls.UI
Imports Telerik.WinControls.Enumerations

Partial Public Class TheFundRemittance
    Inherits Telerik.WinControls.UI.RadForm

    ''' <summary>
    ''' args(0) is the client number and args(2) configures both the codebase and the credentials.
    ''' The default range runs from the first of the current month to today, so on the 17th it
    ''' covers the 1st through the 17th.
    ''' </summary>
    Private Sub TheFundRemittance_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        If dbEngine Is Nothing Then
            dbEngine = New DbRoutines
            ' The engine is created only when it is missing, so an existing instance is reused.
            dbEngine.InitializeCodebase(args(2))
        End If


        Using cl = New ccLink.TelteNexClient
            ' ClientID must be set before the worker starts, because DoWork copies it into the
            ' request.
            ClientID = cl.GetClientIDByClientNo(args(0))
        End Using

        creds = Classes.Credentials.GetLinkCredentials(args(2))

        ' Needs both ClientID and creds, so it must stay after the two lines above.
        credsCollab = HelperFunctions.AuthenticateCollaborationCredentials(ClientID, creds, "TheFundCPLJacket")

        docsInCloud = APIFunctions.AreDocsInCloudForAClient(args(0))

        uxFromDate.Value = New DateTime(DateTime.Today.Year, DateTime.Today.Month, 1)
        uxToDate.Value = DateTime.Today
        remittanceFiles = New List(Of RemittanceFile)

        ' With the default range this check always passes, because the first of the month is never
        ' later than today.
        If uxFromDate.Value <= uxToDate.Value Then
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            ' A BackgroundWorker throws if RunWorkerAsync is called while it is busy, so a second
            ' request is skipped rather than queued.
            If Not _remittanceListThread.IsBusy Then
                _remittanceListThread.RunWorkerAsync()
            End If

        End If


        btnSubmit.Visible = True

    End Sub

    ''' <summary>
    ''' The grid reuses cell elements while painting, so Enabled is set on both branches. Otherwise
    ''' a recycled cell would keep the previous row's state.
    ''' </summary>
    Private Sub uxFilesList_CellFormatting(sender As Object, e As CellFormattingEventArgs) Handles uxFilesList.CellFormatting
        If e.CellElement.ColumnInfo.Name = "Select" AndAlso partner = "WestCor" Then
            Dim dis = CType(e.Row.DataBoundItem, ExportExcel)

            ' For this partner, a file with zero documents cannot be selected.
            If dis.DocsCount = 0 Then
                e.CellElement.Enabled = False
            Else
                e.CellElement.Enabled = True
            End If
        End If

        If e.CellElement.ColumnInfo.Name = "Docs" Then
            ' An exact type match is required, so subclasses of the command cell are not restyled.
            If e.CellElement.GetType() = GetType(GridCommandCellElement) Then
                Dim column = CType(e.CellElement, GridCommandCellElement)

                If column IsNot Nothing Then
                    ' Only buttons that already show an image lose their fill and border, leaving
                    ' just the image visible.
                    If DirectCast(e.CellElement.Children(0), RadButtonElement).Image IsNot Nothing Then
                        'note setting ch0 to transparent does NOT work, so tehre is no need to set the image
                        column.CommandButton.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                        column.CommandButton.BorderElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed
                    End If
                End If
            End If

        End If

        ' Nothing changes until policyDocs is loaded. matchPolicy is Nothing when the file
        ' number has no entry, and an entry with an empty list is treated the same way.
        If e.CellElement.ColumnInfo.Name = "Select" AndAlso partner = "WestCor" Then
            Dim dis = CType(e.Row.DataBoundItem, ExportExcel)

            If policyDocs IsNot Nothing Then
                ' If several entries share a file number, the first one decides. For example, with
                ' entries (101, empty list) and (101, two docs), file 101 is unchecked.
                Dim matchPolicy = policyDocs.Where(Function(i) i.Item1 = dis.FileNo).Select(Function(i) i.Item2).FirstOrDefault

                If matchPolicy Is Nothing OrElse matchPolicy.Count = 0 Then
                    e.Row.Cells("Select").Value = False
                End If
            End If
        End If

    End Sub

    Private Sub btnList_Click(sender As Object, e As EventArgs) Handles btnList.Click

        ' The list is reset so that a new listing does not mix with earlier results.
        remittanceFiles = New List(Of RemittanceFile)

        ' A user can pick reversed dates, and then no request is made. The Submit button is still
        ' shown in that case.
        If uxFromDate.Value <= uxToDate.Value Then
            uxFilesWaitingBar.StartWaiting()
            uxFilesWaitingBar.Visible = True
            If Not _remittanceListThread.IsBusy Then
                _remittanceListThread.RunWorkerAsync()
            End If


        End If
        btnSubmit.Visible = True

    End Sub

    ''' <summary>
    ''' Runs off the UI thread, so the date pickers are read through Me.Invoke. Any exception is
    ''' swallowed and leaves e.Result as Nothing, which the completion handler reports as a load
    ''' error.
    ''' </summary>
    Private Sub _remittanceListThread_DoWork(sender As Object, e As ComponentModel.DoWorkEventArgs) Handles _remittanceListThread.DoWork
        Try
            Dim request As RemittanceFileListRequest = New RemittanceFileListRequest()
            request.FromDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxFromDate.Value)))
            request.ToDate = CDate(Me.Invoke(New Func(Of DateTime)(Function() uxToDate.Value)))
            request.ClientID = ClientID
            request.partner = partner
            Dim response As String = String.Empty

            response = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Remittance\TheFundGetRemittanceFiles", Newtonsoft.Json.JsonConvert.SerializeObject(request))
            e.Result = Newtonsoft.Json.JsonConvert.DeserializeObject(Of RemitFilesResponse)(response)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs on the UI thread once DoWork finishes. It tells apart no result, success with files,
    ''' success with no files, and a failed response that carries an ErrorMessage.
    ''' </summary>
    Private Sub _remittanceListThread_RunWorkerCompleted(sender As Object, e As ComponentModel.RunWorkerCompletedEventArgs) Handles _remittanceListThread.RunWorkerCompleted


        SetButtons(True)

        If e.Result Is Nothing Then
            MessageBox.Show("Error loading Remittance files list")
        ElseIf e.Result.success = True AndAlso e.Result.files IsNot Nothing Then
            SetDataSource(e.Result.files, uxFilesList, True)
            uxFilesList.Visible = True
            btnReview.Visible = True
            rgMessage.Visible = False
        ElseIf e.Result.success = True AndAlso e.Result.files Is Nothing Then
            ' Clearing the data source removes rows left from an earlier listing.
            uxFilesList.DataSource = Nothing
            MessageBox.Show("No files found")
        Else
            MessageBox.Show("Error loading Remittance files list" & vbCrLf & e.Result.ErrorMessage)
        End If

        ' The waiting bar is stopped after every branch, including the error branches.
        uxFilesWaitingBar.StopWaiting()
        uxFilesWaitingBar.Visible = False
    End Sub

    Private Sub SetButtons(enable As Boolean)
        btnCredentials.Enabled = enable

        btnExport.Enabled = enable

        btnList.Enabled = enable

        btnRemittanceHistory.Enabled = enable

        btnReview.Enabled = enable

        btnSubmit.Enabled = enable

    End Sub


    ''' <summary>
    ''' The Select column and the Submit button are shown only when at least one file is ready to
    ''' remit.
    ''' </summary>
    Private Sub SetDataSource(files As List(Of ExportExcel))
        rgMessage.TableElement.BeginUpdate()

        dataSource = files

        rgMessage.DataSource = dataSource

        ' For example, three files with none ready to remit hide both Submit and the first column.
        If dataSource.Where(Function(i) i.readyToRemit = True).Count = 0 Then
            btnSubmit.Visible = False
            rgMessage.Columns(0).IsVisible = False
        Else
            btnSubmit.Visible = True
            rgMessage.Columns(0).IsVisible = True
        End If

        rgMessage.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill

        ' Existing child templates are cleared so that repeated calls do not stack extra detail
        ' levels.
        rgMessage.MasterTemplate.Templates.Clear()
        Dim newMasters As New List(Of remittance)

        For Each remitFiles As ExportExcel In files
            ' A file number that appears twice in files adds its remits entries twice.
            newMasters.AddRange(remits.Where(Function(i) remitFiles.FileNo = i.FileNo).ToList)
        Next

        Dim pchildTemplate As New GridViewTemplate()
        pchildTemplate.AllowAddNewRow = False
        pchildTemplate.EnableGrouping = False

        pchildTemplate.AutoSizeColumnsMode = Telerik.WinControls.UI.GridViewAutoSizeColumnsMode.Fill

        Dim colTxt5 As New GridViewTextBoxColumn()
        ' A narrow blank column that indents the child rows.
        colTxt5.Width = 2
        colTxt5.HeaderText = String.Empty
        pchildTemplate.Columns.Add(colTxt5)

        Dim colTxt9 As New GridViewTextBoxColumn()
        colTxt9.FieldName = "RemitType"
        colTxt9.HeaderText = "Remit Type"
        pchildTemplate.Columns.Add(colTxt9)

        Dim colTxt8 As New GridViewTextBoxColumn()
        colTxt8.FieldName = "Premium"
        colTxt8.HeaderText = "Premium"
        colTxt8.FormatString = "{0:C}"
        colTxt8.TextAlignment = ContentAlignment.MiddleRight
        pchildTemplate.Columns.Add(colTxt8)

        Dim colTxt84 As New GridViewDecimalColumn()
        colTxt84.FieldName = "RemitAmount"
        colTxt84.HeaderText = "Remit Amount"
        colTxt84.FormatString = "{0:C}"
        pchildTemplate.Columns.Add(colTxt84)

        Dim colTxt6 As New GridViewDecimalColumn()
        colTxt6.FieldName = "FileNo"
        ' Kept but hidden because the relation below joins on FileNo.
        colTxt6.IsVisible = False
        pchildTemplate.Columns.Add(colTxt6)

        pchildTemplate.AutoGenerateColumns = False

        pchildTemplate.DataSource = newMasters
        rgMessage.MasterTemplate.Templates.Add(pchildTemplate)

        ' Links each parent row's FileNo to the child rows with the same FileNo, so each file
        ' expands into its own remits.
        Dim relation As New GridViewRelation(rgMessage.MasterTemplate)
        relation.ChildTemplate = pchildTemplate
        relation.RelationName = "MsgFileToRemits"
        relation.ParentColumnNames.Add("FileNo")
        relation.ChildColumnNames.Add("FileNo")
        rgMessage.Relations.Add(relation)


        Dim countSummary = New CustomSummaryItem()
        countSummary.Name = "FileNo"


        countSummary.FormatString = " No of Files:" & Environment.NewLine & " {0}"
        Dim totalPremiumSummary = New CustomSummaryItem()
        totalPremiumSummary.Name = "TotalPremium"
        totalPremiumSummary.FormatString = "Premium Amount: " & Environment.NewLine & "{0:C}"
        ' valuetoReturn selects which total the custom summary item computes for its column.
        totalPremiumSummary.valuetoReturn = "TotalPremium"

        Dim totalRemitSummary = New CustomSummaryItem()
        totalRemitSummary.Name = "RemitAmount"
        totalRemitSummary.FormatString = "Remittance Amount: " & Environment.NewLine & "{0:C}"
        totalRemitSummary.valuetoReturn = "TotalRemit"

        Dim totalSummaryRowItem = New GridViewSummaryRowItem()
        totalSummaryRowItem.Add(countSummary)
        totalSummaryRowItem.Add(totalPremiumSummary)
        totalSummaryRowItem.Add(totalRemitSummary)

        ' Clearing first keeps exactly one summary row at the bottom.
        rgMessage.MasterTemplate.SummaryRowsBottom.Clear()
        rgMessage.MasterTemplate.SummaryRowsBottom.Add(totalSummaryRowItem)


        ' Makes the first child row current while layout is still suspended by the BeginUpdate
        ' above.
        If data.Count > 0 Then
            rgMessage.ChildRows(0).IsCurrent = True
        End If
        rgMessage.TableElement.EndUpdate()
        ' Column sizes are adjusted after EndUpdate, once the data and templates are in place.
        HelperFunctions.ResizeGridColumns(rgMessage)
    End Sub

End Class
