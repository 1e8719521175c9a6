' Builds a premium report for a chosen date range by posting the range and client ID to a web API,
' then grouping the returned rows per escrow officer or per customer into a summary grid linked to
' a detail grid. The report type set by the caller decides which columns show, which API route is
' called and how rows are grouped. Export writes the summary grid and the detail grid into two
' sheets of one xlsx file. Sync runs a background worker that reads local files with status "P" in
' the range and pushes each one through SaveCCMaster, which merges local records over the remote
' copy and saves it remotely. Load creates the dbEngine that the sync path uses, so Load must run
' before any sync.
Imports System.ComponentModel
Imports welteTix.Models
Imports welteTix.Models.Credentials
Imports Newtonsoft.Json
Imports Telerik.WinControls.UI

Public Class frmEscrowOffReport
    ''' <summary>
    ''' Sent with every report request and stamped onto each synced master record; a value of zero
    ''' makes SaveCCMaster return without syncing.
    ''' </summary>
    Public ClientID As Integer
    Public creds As LinkCredentials
    ''' <summary>
    ''' Index 0 is passed to the remote service as the client number, and index 2 is the data path
    ''' for dbEngine and every DAL object; Load fails if the array has fewer than three entries.
    ''' </summary>
    Public args() As String
    ''' <summary>
    ''' Set by the caller before the form shows; a value other than ClosingOfficer or Realtor leaves
    ''' the designer column settings and makes a search only clear the grid relations.
    ''' </summary>
    Public reportType As ReportType
    ''' <summary>
    ''' Created and initialized in Load, then shared with the sync worker and passed into
    ''' SaveCCMaster.
    ''' </summary>
    Private dbEngine As DbRoutines = Nothing
    ''' <summary>
    ''' Declared WithEvents so the DoWork and RunWorkerCompleted handlers below are bound through
    ''' Handles clauses.
    ''' </summary>
    Private WithEvents _syncThread As New BackgroundWorker

    Private Sub frmEscrowOffReport_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The CloseOffcr column holds the officer name in one mode and the customer name in the
        ' other, so only its header text changes between modes.
        If reportType = ReportType.ClosingOfficer Then
            uxReport.Columns("CustPhone").IsVisible = False
            uxReport.Columns("CustEmail").IsVisible = False
            uxReport.Columns("CustCode").IsVisible = False
            uxReport.Columns("AvgUPSFee").IsVisible = True
            uxDetail.Columns("UPSFee").IsVisible = True
            uxReport.Columns("CloseOffcr").HeaderText = "Escrow Officer"
            uxDetail.Columns("CloseOffcr").HeaderText = "Escrow Officer"
        ElseIf reportType = ReportType.Realtor Then
            uxReport.Columns("CustPhone").IsVisible = True
            uxReport.Columns("CustEmail").IsVisible = True
            uxReport.Columns("CustCode").IsVisible = True

            uxReport.Columns("AvgUPSFee").IsVisible = False
            uxDetail.Columns("UPSFee").IsVisible = False
            uxReport.Columns("CloseOffcr").HeaderText = "Broker"
            uxDetail.Columns("CloseOffcr").HeaderText = "Broker"
        End If

        ' Defaults to the whole previous calendar month: if today is in month 3, From becomes day
        ' 1 of month 2 and To adds DaysInMonth(month 2) - 1 days, which lands on its last day, the
        ' 28th or 29th.
        Dim today As DateTime = DateTime.Today.AddMonths(-1)
        Me.uxFromDate.Value = New DateTime(today.Year, today.Month, 1)
        Me.uxToDate.Value = Me.uxFromDate.Value.AddDays(DateTime.DaysInMonth(today.Year, today.Month) - 1)

        dbEngine = New DbRoutines
        dbEngine.InitializeCodebase(args(2))

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        ' Because the check uses >=, a range whose From and To fall on the same day is rejected.
        If uxFromDate.Value = DateTime.MinValue Then
            MessageBox.Show("Please select From Date")
            Return
        ElseIf uxToDate.Value = DateTime.MinValue Then
            MessageBox.Show("Please select To Date")
            Return
        ElseIf uxFromDate.Value >= uxToDate.Value Then
            MessageBox.Show("To Date should be after From Date")
            Return
        End If

        ' Serialized to JSON under the property names fromDate, toDate and ClientID; .Date drops
        ' the time part of both pickers.
        Dim p = New With {.fromDate = Me.uxFromDate.Value.Date, .toDate = Me.uxToDate.Value.Date, .ClientID = ClientID}
        ' Clearing first keeps repeated searches from stacking duplicate relations on the master
        ' template.
        uxReport.Relations.Clear()
        If reportType = ReportType.ClosingOfficer Then
            Dim presult As List(Of usp_PremiumReport_Result) = JsonConvert.DeserializeObject(Of List(Of usp_PremiumReport_Result))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Reports/PremiumReport", JsonConvert.SerializeObject(p)))

            uxReport.DataSource = presult

            Dim r As New List(Of Mastertable)
            ' Groups detail rows by officer name. For example, three rows with premiums 100, 200
            ' and 300, one of them with ccMasterID 0, give AvgPremium 200, TotalPremium 600 and
            ' ClosedFiles 2.
            r = presult.GroupBy(Function(i) i.CloseOffcr).Select(Function(g) New Mastertable With {.CloseOffcr = g.Key,
                                                                                                   .AvgPremium = g.Average(Function(i) i.Premium),
                                                                                                   .TotalPremium = g.Sum(Function(i) i.Premium),
                                                                                                   .AvgSetlFeeBuyer = g.Average(Function(i) i.SetlFeeBuyer),
                                                                                                   .AvgSetlFeeSeller = g.Average(Function(i) i.SetlFeeSeller),
                                                                                                   .AvgUPSFee = g.Average(Function(i) i.UPSFee),
                                                                                                   .ClosedFiles = g.Count(Function(i) i.ccMasterID <> 0)}).ToList()

            uxReport.DataSource = r
            ' The child template gets the full detail list, and the relation below filters it for
            ' each parent row by matching CloseOffcr.
            uxReport.Templates.Item(0).DataSource = presult
            uxDetail.DataSource = presult
            uxReport.Columns("AvgUPSFee").IsVisible = True
            uxDetail.Columns("UPSFee").IsVisible = True
            ' Links the master template to GridViewTemplate1 so each officer row expands into its
            ' own detail rows.
            Dim relEscrow As New GridViewRelation(uxReport.MasterTemplate)
            relEscrow.ChildTemplate = GridViewTemplate1
            relEscrow.RelationName = "Custname"
            relEscrow.ParentColumnNames.Add("CloseOffcr")
            relEscrow.ChildColumnNames.Add("CloseOffcr")
            uxReport.Relations.Add(relEscrow)
        ElseIf reportType = ReportType.Realtor Then
            Dim presult As List(Of usp_RealtorPremiumReport_Result) = JsonConvert.DeserializeObject(Of List(Of usp_RealtorPremiumReport_Result))(APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "Reports/RealtorPremiumReport", JsonConvert.SerializeObject(p)))
            Dim rep As New List(Of Mastertable)

            ' Key fields make grouping compare all four customer values together. The customer
            ' name goes into CloseOffcr so it appears under the Broker header, and
            ' GetValueOrDefault counts a null ccMasterID as zero, that is, not closed.
            Dim report = From i In presult
                         Group By x = New With {Key .CustCode = i.CustCode, Key .CustName = i.CustName, Key .CustPhone = i.CustPhone, Key .Custemail = i.custEmail} Into g = Group
                         Select New Mastertable With {.CloseOffcr = x.CustName, .CustCode = x.CustCode, .CustEmail = x.Custemail,
                                                      .CustPhone = x.CustPhone, .AvgPremium = g.Average(Function(i) i.Premium),
                                                      .TotalPremium = g.Sum(Function(i) i.Premium),
                                                      .AvgSetlFeeBuyer = g.Average(Function(i) i.SetlFeeBuyer),
                                                      .AvgSetlFeeSeller = g.Average(Function(i) i.SetlFeeSeller),
                                                      .ClosedFiles = g.Count(Function(i) i.ccMasterID.GetValueOrDefault() <> 0)}
            rep = report.ToList()
            uxReport.DataSource = rep
            uxReport.Templates.Item(0).DataSource = presult
            uxDetail.DataSource = presult
            ' Parent and child column names pair by position (CloseOffcr with CustName, then
            ' CustCode, CustEmail and CustPhone), so the Add calls on both lists must stay in the
            ' same order.
            Dim relRealtor As New GridViewRelation(uxReport.MasterTemplate)
            relRealtor.ChildTemplate = GridViewTemplate1
            relRealtor.RelationName = "Custname"
            relRealtor.ParentColumnNames.Add("CloseOffcr")
            relRealtor.ChildColumnNames.Add("CustName")
            relRealtor.ParentColumnNames.Add("CustCode")
            relRealtor.ParentColumnNames.Add("CustEmail")
            relRealtor.ParentColumnNames.Add("CustPhone")
            relRealtor.ChildColumnNames.Add("CustCode")
            relRealtor.ChildColumnNames.Add("CustEmail")
            relRealtor.ChildColumnNames.Add("CustPhone")
            uxReport.Relations.Clear()
            uxReport.Relations.Add(relRealtor)
        End If
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        Dim fileDialog As New SaveFileDialog

        ' The suggested name carries the From date as MMddyyyy; the filter lists xlsx first, so it
        ' is the default choice.
        fileDialog.FileName = "EscrowOfficerReport_" & uxFromDate.Value.ToString("MMddyyyy")
        fileDialog.Filter = "xlsx files (*.xlsx)|*.xlsx|All files (*.*)|*.*"
        If fileDialog.ShowDialog() = DialogResult.OK Then
            ' One renderer serves both exports, which write to the same file in turn.
            Dim renderer = New Telerik.WinControls.Export.SpreadExportRenderer

            Dim ExportView As Telerik.WinControls.Export.GridViewSpreadExport = New Telerik.WinControls.Export.GridViewSpreadExport(uxReport)
            ' The summary must be written first because CreateOrOverrideFile replaces any existing
            ' file; the detail export then appends a second sheet, and reversing the order would
            ' wipe out the detail sheet.
            ExportView.ExportHierarchy = False
            ExportView.FreezeHeaderRow = True
            ExportView.FreezePinnedColumns = True
            ExportView.FreezePinnedRows = True
            ExportView.ExportVisualSettings = True
            ExportView.SheetMaxRows = Telerik.WinControls.UI.Export.ExcelMaxRows._1048576
            ExportView.ExportFormat = Telerik.WinControls.Export.SpreadExportFormat.Xlsx
            ExportView.FileExportMode = Telerik.WinControls.Export.FileExportMode.CreateOrOverrideFile
            ExportView.SheetName = "Total"
            ExportView.RunExport(fileDialog.FileName, renderer)

            Dim ExportDetail As Telerik.WinControls.Export.GridViewSpreadExport = New Telerik.WinControls.Export.GridViewSpreadExport(uxDetail)
            ExportDetail.ExportHierarchy = False
            ExportDetail.FreezeHeaderRow = True
            ExportDetail.FreezePinnedColumns = True
            ExportDetail.FreezePinnedRows = True
            ExportDetail.ExportVisualSettings = True
            ExportDetail.SheetMaxRows = Telerik.WinControls.UI.Export.ExcelMaxRows._1048576
            ExportDetail.ExportFormat = Telerik.WinControls.Export.SpreadExportFormat.Xlsx
            ExportDetail.FileExportMode = Telerik.WinControls.Export.FileExportMode.NewSheetInExistingFile
            ExportDetail.SheetName = "Detail"
            ExportDetail.RunExport(fileDialog.FileName, renderer)

            ' Opens the saved workbook with whatever application the shell associates with its
            ' extension.
            Process.Start(fileDialog.FileName)

        End If
    End Sub

    Private Sub btnSync_Click(sender As Object, e As EventArgs) Handles btnSync.Click
        ' The IsBusy guard stops a second click from starting an overlapping run while the waiting
        ' bar is still showing.
        If Not _syncThread.IsBusy Then
            Me.rdWaitingBar.Visible = True
            Me.rdWaitingBar.StartWaiting()
            ' RunWorkerAsync takes a single argument, so both dates travel as a two-element array
            ' that DoWork casts back.
            _syncThread.RunWorkerAsync(New DateTime() {Me.uxFromDate.Value, Me.uxToDate.Value})
        End If
    End Sub

    Private Sub _syncThread_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _syncThread.DoWork
        'final grab of edited records

        Try
            Dim range As DateTime() = DirectCast(e.Argument, DateTime())
            ' Selects local master records with file status "P" whose dates fall between range(0)
            ' and range(1).
            Dim ccFiles As List(Of ccLink.CCMASTER) = (New CcMasterDAL(args(2), dbEngine)).GetRecordsByFileStatus("P", range(0), range(1))

            Dim ccd As New ccData

            For Each ccRecord As ccLink.CCMASTER In ccFiles
                ' Files sync one at a time and the returned status string is ignored; SaveCCMaster
                ' reports its own failures to the API instead of throwing.
                SaveCCMaster(ClientID, args(0), ccRecord.FILENO, args(2), dbEngine)
            Next
        Catch ex As Exception
            MsgBox("Error Synching" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork ends, so hiding the waiting bar here is safe for the
    ''' form's controls.
    ''' </summary>
    Private Sub _syncThread_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles _syncThread.RunWorkerCompleted
        Me.rdWaitingBar.Visible = False
        Me.rdWaitingBar.StopWaiting()
    End Sub

    ''' <summary>
    ''' Returns "Invalid Client Number" for client zero, "**ERROR**" when the fetch fails, an empty
    ''' string when the remote file is missing, and otherwise "**SUCCESS**" or "**ERROR**" depending
    ''' on whether the remote save reported success.
    ''' </summary>
    Shared Function SaveCCMaster(clientId As Integer, clientNo As String, fileNo As String, dataPath As String, dbEngine As DbRoutines) As String
        Dim rtn As String = String.Empty
        Dim full As ccLink.FullFile = Nothing
        Dim result As Boolean = False
        Dim errMsg As String = String.Empty
        Dim oldCCID As Long = 0

        ' A failed fetch is posted as a sync failure, and the method then returns "**ERROR**"
        ' without saving.
        Try
            If clientId = 0 Then
                rtn = "Invalid Client Number"
                Return rtn
            End If

            'Get the current records
            Using clnkClient As New ccLink.TelteNexClient
                ' Fetches the remote copy of the file; its IDs are reused below so the save
                ' updates existing remote rows.
                full = clnkClient.GetFullFileInfoByClientIDAndFileNo(clientNo, fileNo)
            End Using
        Catch ex As Exception
            ' oldCCID is still zero at this point because it is only read from the fetched file
            ' later.
            Dim fetchM = New With {.ccMasterID = oldCCID, .FileNo = fileNo, .ClientID = clientId, .exception = ex.Message & " " & ex.StackTrace.ToString()}
            APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/CCdata/SyncFailure", JsonConvert.SerializeObject(fetchM))
            Return "**ERROR**"
        End Try

        Try
            'Add the new records
            If full Is Nothing Then
                full = New ccLink.FullFile
                ' A missing remote file ends the sync with an empty string and nothing is saved.
                Return ""
            End If

            'set the CCMaster ID back to the original value
            oldCCID = full.CCMaster.CCMasterID

            'grab the most recent version
            Dim oCCM As New CcMasterDAL(dataPath, dbEngine)

            ' Replaces the remote master with the local record, then restores the remote ID,
            ' client and file number so the save targets the existing remote record.
            full.CCMaster = oCCM.GetRecord(fileNo)

            'reset the new CCMASTER back to the correct client and the original ID and fileno
            full.CCMaster.CCMasterID = oldCCID
            full.CCMaster.ClientID = clientId
            full.CCMaster.FILENO = fileNo

            'zero out unused objects
            full.BSInfo = Nothing
            full.Bscorp = Nothing
            full.CritItems = Nothing

            full.Deeds = Nothing
            full.DiscAssess = Nothing
            full.Disclosure = Nothing
            full.DiscPayoff = Nothing
            full.ExistMtg = Nothing
            full.ExistMtgAt = Nothing
            full.FileNote = Nothing

            full.Parcel = Nothing

            'process discount items
            If clientId = 857 Or clientId = 116 Or clientId = 117 Or clientId = 591 Then
                Dim oDiscItems As New DiscItemsDAL(dataPath, dbEngine)
                Dim recs = oDiscItems.GetRecord(fileNo)

                If Not full.DiscItems Is Nothing Then
                    Dim recList As List(Of ccLink.DISCITEM) = full.DiscItems.ToList()
                    ' Merges IDs by position. If the remote IDs are 10, 11 and 12 and there are
                    ' two local rows, those rows take 10 and 11, and a blank row with ID -12 is
                    ' appended. Local rows beyond the remote count keep their own IDs.
                    For x As Integer = 1 To recList.Count
                        If x <= recs.Count Then
                            recs.Item(x - 1).DiscItemsID = recList.Item(x - 1).DiscItemsID
                        Else
                            recs.Add(New ccLink.DISCITEM)
                            recs.Item(x - 1).DiscItemsID = 0 - recList.Item(x - 1).DiscItemsID
                        End If

                    Next
                End If
                full.DiscItems = recs.ToArray
            Else
                ' For every other client, each remote discount item becomes a blank row with its
                ' ID negated, and no local discount items are sent.
                If Not full.DiscItems Is Nothing Then

                    Dim t1 As New List(Of ccLink.DISCITEM)
                    For ii As Integer = 0 To full.DiscItems.Count - 1
                        t1.Add(New ccLink.DISCITEM)
                        t1.Item(ii).DiscItemsID = 0 - full.DiscItems(ii).DiscItemsID

                    Next
                    full.DiscItems = t1.ToArray

                End If

            End If

            ' Property rows are merged by position for every client, using the same negated-ID
            ' rule for surplus remote rows.
            Dim oProperty As New PropertyDAL(dataPath, dbEngine)
            Dim recs2 = oProperty.GetRecord(fileNo)
            If Not full.Property Is Nothing Then
                Dim recList As List(Of ccLink.PROPERTY) = full.Property.ToList()
                For x As Integer = 1 To recList.Count
                    If x <= recs2.Count Then
                        recs2.Item(x - 1).PropertyID = recList.Item(x - 1).PropertyID
                    Else
                        recs2.Add(New ccLink.PROPERTY)
                        recs2.Item(x - 1).PropertyID = 0 - recList.Item(x - 1).PropertyID
                    End If

                Next
            End If

            full.Property = recs2.ToArray

            full.TiCommit = Nothing
            full.TiLender = Nothing
            full.TiOwner = Nothing
            full.TiEndorsement = Nothing

            full.TrackAct = Nothing
            full.UserValue = Nothing
            full.TrackMstr = Nothing

            full.Judgement = Nothing
            'PROPTAX does not sync, so clear this table
            Dim t As New List(Of ccLink.PROPTAX)

            ' An empty array is sent rather than Nothing, so the save receives an empty tax
            ' collection.
            full.Proptax = t.ToArray()

            'process setl charges
            If clientId = 857 Or clientId = 116 Or clientId = 117 Or clientId = 591 Then
                Dim oSetlChrgs As New SetlChrgsDAL(dataPath, dbEngine)
                Dim recs = oSetlChrgs.GetRecord(fileNo)

                If Not full.SetlChrg Is Nothing Then
                    Dim recList As List(Of ccLink.SETLCHRG) = full.SetlChrg.ToList()
                    For x As Integer = 1 To recList.Count
                        If x <= recs.Count Then
                            recs.Item(x - 1).SetlChargsID = recList.Item(x - 1).SetlChargsID
                        Else
                            recs.Add(New ccLink.SETLCHRG)
                            recs.Item(x - 1).SetlChargsID = 0 - recList.Item(x - 1).SetlChargsID
                        End If

                    Next
                End If
                full.SetlChrg = recs.ToArray
            Else
                If Not full.SetlChrg Is Nothing Then
                    Dim t1 As New List(Of ccLink.SETLCHRG)
                    For ii As Integer = 0 To full.SetlChrg.Count - 1
                        t1.Add(New ccLink.SETLCHRG)
                        t1.Item(ii).SetlChargsID = 0 - full.SetlChrg(ii).SetlChargsID

                    Next
                    full.SetlChrg = t1.ToArray

                End If
            End If

            'SPECIAL PROCESSING FOR DISC VALUES
            Dim t2 As New List(Of ccLink.DISCVALUE)

            ' Like PROPTAX, disc values are sent as an empty array.
            full.DiscValues = t2.ToArray

            ' Always sends the same fixed minimal XML string in place of any remote value.
            full.SafeEscrowXML = "<xml></xml>"

            'save the full data object
            Using clnkClient As New ccLink.TelteNexClient
                ' result becomes True only when SaveFullFile reports success; an exception leaves
                ' it False.
                result = clnkClient.SaveFullFile(fileNo, clientNo, full)
            End Using
        Catch ex As Exception
            Dim hr As String = ex.Message

            ' Failures during the merge or the save are posted with oldCCID, which holds the
            ' remote master ID if it was read, and the method then returns "**ERROR**".
            Dim syncM = New With {.ccMasterID = oldCCID, .FileNo = fileNo, .ClientID = clientId, .exception = ex.Message & " " & ex.StackTrace.ToString()}

            Dim stmResult = APIFunctions.CallBrariZaAPI(WebMethods.POSTMethod, "/CCdata/SyncFailure", JsonConvert.SerializeObject(syncM))

        End Try

        If result = True Then
            errMsg = "**SUCCESS**"
        Else
            errMsg = "**ERROR**"
        End If

        rtn = errMsg

        Return rtn
    End Function

End Class
