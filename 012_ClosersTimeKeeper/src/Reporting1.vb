' Builds a printable activity report for a chosen date range in a Windows Forms window. The start
' button reads time-keeping records for the period through a data-access layer and looks up each
' record's activity, group and operator names in lists taken from Main when the form is
' constructed. It turns the stored dates, HHMMSS times and minute counts into display values and
' binds the rows to an embedded local report with company and period parameters. Load sets the
' default period and the viewer toolbar before the user presses start.
Imports System.Security.Permissions
Imports welteTix
Imports System
Imports System.Collections.Generic

Imports Microsoft.Reporting.WinForms

Public Class Reporting1

#Region " Class Level Declarations "
    Private ReadOnly _operatorsList As List(Of [OPERATOR]) = Main.OperatorsList
    Private ReadOnly _activityList As List(Of TsActivity) = Main.ActivityList
    Private ReadOnly _groupList As List(Of TsGroups) = Main.GroupList
    ''' <summary>
    ''' Rebuilt from scratch on every start click; its rows are what the report receives as the
    ''' DataSet1 data source.
    ''' </summary>
    Public _myCustomList As List(Of Activity)
    Private ReadOnly _dataPaths As Classes.DataPathClass = Main.DataPaths
    Private ReadOnly _lastFiles As List(Of String) = Main.LastFiles
    Private ReadOnly _dbEngine As DbRoutines = Main.DbEngine
    Private _initFail As Boolean = False
    Private _loadFail As Boolean = False
    Private _started As Date
    Private _entActivityCurrent As ActivitiesClass = Nothing
    Private _entGroupCurrent As TsGroups = Nothing

#End Region

#Region "Reporting Grid formating"
    ''' <summary>
    ''' Nicely format a time stored as a HHMMSS number
    ''' as Hours:Minutes:Seconds.
    ''' </summary>
    ''' <param name="theTime">Time as a HHMMSS number</param>
    ''' <returns>Converted time as Hours:Minutes:Seconds or an empty string.</returns>
    ''' <remarks></remarks>
    Private Function ValidateTime(theTime As Integer) As String
        Dim retval As String

        ' Zero or less returns an empty string, which the start handler reads as "no time
        ' recorded" and then uses the date alone.
        If theTime > 0 Then
            ' A stored value has lost its leading zeros, so 93015 becomes "093015" and formats as
            ' "09:30:15", and 600 as "00:06:00".
            Dim interimTime As String = theTime.ToString("000000")

            retval = String.Format("{0}:{1}:{2}", interimTime.Substring(0, 2),
                                   interimTime.Substring(2, 2),
                                   interimTime.Substring(4, 2))

        Else
            retval = String.Empty
        End If

        Return retval

    End Function

#End Region

#Region " My Grid Formating "

    ''' <summary>
    ''' Hides the viewer's navigation, back, stop and refresh buttons, so the report content changes
    ''' only through the start button.
    ''' </summary>
    Private Sub SetReportView()

        Dim theReportView As ReportViewer

        theReportView = ReportViewer1

        theReportView.ShowPageNavigationControls = False
        theReportView.ShowBackButton = False
        theReportView.ShowStopButton = False
        theReportView.ShowRefreshButton = False

    End Sub

#End Region


    Private Sub Reporting1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' set default report period
        uxFromDatePicker.Value = New Date(Date.Today.Year, 1, 1)
        uxThruDatePicker.Value = Date.Today

        SetReportView()

    End Sub

    Private Sub ReportViewer1_Load(sender As Object, e As EventArgs)

    End Sub

    Private Sub uxCloseButton_Click(sender As Object, e As EventArgs) Handles uxCloseButton.Click

        Close()

    End Sub

    Private Sub uxStartButton_Click(sender As Object, e As EventArgs) Handles uxStartButton.Click

        Dim theCollection As List(Of TsData) = Nothing
        ' The data layer is built from the databases path and the shared engine.
        Dim accessLayer As New TsDataDAL(_dataPaths.DatabasesPath, _dbEngine)

        ' Get the data.
        theCollection = accessLayer.GetRecord(String.Empty, 0, 0, uxFromDatePicker.Text, uxThruDatePicker.Text)
        _myCustomList = Nothing
        _myCustomList = New List(Of Activity)

        Dim activityRow As Activity = Nothing
        For Each entTsData In theCollection

            activityRow = Nothing
            activityRow = New Activity

            activityRow.DataId = entTsData.tsDataId
            activityRow.ActivityId = entTsData.tsActId

            ' get activity data
            Dim _activityQuery = From _t In _activityList
                                 Where _t.tsActIdent = entTsData.tsActId
                                 Select _t
            ' SingleOrDefault gives Nothing when no activity matches, which is handled below. It
            ' throws if two activities share the identifier.
            Dim _activityResult = _activityQuery.SingleOrDefault

            If _activityResult IsNot Nothing Then

                ' load activity name
                activityRow.ActivityName = _activityResult.tsActName
                activityRow.GroupID = _activityResult.tsActGrpId

                ' get group data
                Dim _groupQuery = From _t In _groupList
                                  Where _t.tsGrpIdent = activityRow.GroupID
                                  Select _t

                Dim _groupResult = _groupQuery.SingleOrDefault

                If _groupResult IsNot Nothing Then
                    activityRow.GroupName = _groupResult.tsGrpName
                Else
                    activityRow.GroupName = "(Not Found)"
                End If
            Else
                activityRow.ActivityName = "(Not Found)"
                ' A group ID of -1 marks rows whose activity could not be resolved.
                activityRow.GroupID = -1
                activityRow.GroupName = "(Not Found)"
            End If

            ' load ordinary variables
            activityRow.FileNumber = entTsData.tsFileNo

            ' time management
            Dim myStartTime As String
            Dim myEndTime As String

            ' A valid time is appended to the date text after a space and parsed as one value. For
            ' example, 143000 becomes "14:30:00" on that date. A zero time falls back to the date
            ' alone, which is midnight. Text that cannot be parsed makes CType throw and ends the
            ' whole run.
            If entTsData.tsStartDat <> String.Empty Then
                myStartTime = ValidateTime(CType(entTsData.tsStartTim, Integer))
                If myStartTime <> String.Empty Then
                    activityRow.StartDate = CType(String.Format("{0} {1}", entTsData.tsStartDat, myStartTime), DateTime)
                Else
                    activityRow.StartDate = CType(entTsData.tsStartDat, DateTime)
                End If
            Else
                activityRow.StartDate = Nothing
            End If

            ' Finish values follow the same rules as start values, using the end date and end time
            ' fields.
            If entTsData.tsEndDate <> String.Empty Then
                myEndTime = ValidateTime(CType(entTsData.tsEndTime, Integer))
                If myEndTime <> String.Empty Then
                    activityRow.FinishDate = CType(String.Format("{0} {1}", entTsData.tsEndDate, myEndTime), DateTime)
                Else
                    activityRow.FinishDate = CType(entTsData.tsEndDate, DateTime)
                End If
            Else
                activityRow.FinishDate = Nothing
            End If

            ' lastly add elapsed time
            activityRow.ElapsedTime = CType(entTsData.tsElapsed, String)

            ' get elapsed as hours and minutes
            Dim duration As New TimeSpan(0, entTsData.tsElapsed, 0)
            activityRow.ElapsedTimePretty = duration.ToString("hh\:mm")

            ' add user name
            activityRow.UserId = entTsData.tsUserId
            Dim _operatorQuery = From _t In _operatorsList
                                 Where _t.operNumber = entTsData.tsUserId
                                 Select _t

            Dim _operatorResult = _operatorQuery.SingleOrDefault

            ' An unknown operator number leaves UserName unset instead of marking it "(Not
            ' Found)".
            If _operatorResult IsNot Nothing Then
                activityRow.UserName = _operatorResult.operName
            End If

            ' add the rest of our stuff
            activityRow.Reference = entTsData.tsReferenc

            ' add this record to our collection
            _myCustomList.Add(activityRow)
        Next

        ' set report permissions
        Dim permissionSet As New System.Security.PermissionSet(PermissionState.Unrestricted)
        permissionSet.AddPermission(New FileIOPermission(PermissionState.Unrestricted))
        permissionSet.AddPermission(New SecurityPermission(SecurityPermissionFlag.Execution))
        ' build reports
        With Me.ReportViewer1
            ' set report permissions
            .LocalReport.SetBasePermissionsForSandboxAppDomain(permissionSet)

            ' The name must match the embedded .rdlc resource in the assembly, or the report
            ' cannot load.
            .LocalReport.ReportEmbeddedResource = "Closers_Time_Keeper.Report3.rdlc"
            Dim CompanyInfo As String = "Example Title Services, Inc." & vbCrLf & _
                               "100 Sample Street" & vbCrLf & _
                               "Springfield, ST  00000"
            Dim ReportDate As String = "Report Period" & vbCrLf & uxFromDatePicker.Text & " - " & uxThruDatePicker.Text
            ' A VB upper bound of 1 gives a two-element array, one slot for each named parameter
            ' the report definition declares.
            Dim param(1) As ReportParameter
            param(0) = New ReportParameter("CompanyInfo", CompanyInfo)
            param(1) = New ReportParameter("ReportPeriod", ReportDate)
            .LocalReport.SetParameters(param)
            ' Clearing first stops repeated start clicks from stacking data sources. The name
            ' "DataSet1" must match the dataset in the report definition.
            .LocalReport.DataSources.Clear()
            Dim dataset1 As ReportDataSource = New ReportDataSource("DataSet1", _myCustomList)
            .LocalReport.DataSources.Add(dataset1)
            .LocalReport.Refresh()
            .LocalReport.DisplayName = "Data Call Report"

            ' Estimate mode lets the viewer show a page count without rendering every page first.
            .PageCountMode = PageCountMode.Estimate
            .RefreshReport()

        End With

    End Sub

End Class
