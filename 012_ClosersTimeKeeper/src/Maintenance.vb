' Lets a user find a file number, list the timesheet entries recorded against it in a grouped
' grid, and add, edit or delete those entries. The file number box, by typing, Enter or its
' button, runs SearchFiles, which fills the list control with partial matches. Picking a match
' sets the file number text and calls GetFileActivities, which reads the TsData rows, joins them
' to the activity, group and operator lists and binds the result to the grid. Selecting a grid row
' copies it into the edit controls and stores it in _entActivityCurrent, and the update handler
' uses that field to choose between adding and updating. Elapsed time is kept in whole minutes.
' CalculateElapsedTime derives it from the date and time pickers, and
' ShowTimeCalculationDifference shows the derived value whenever it differs from the hours and
' minutes typed in.
Imports System.ComponentModel
Imports welteTix
Imports welteTix.ccLink
Imports Telerik.WinControls.Data
Imports Telerik.WinControls.UI
Imports Closers_Time_Keeper.Classes

Public Class Maintenance

    ''' <summary>
    ''' These lookup sources are read from Main by field initializers when the form is constructed.
    ''' Every later search, dropdown fill and name match uses them.
    ''' </summary>
    Private _operatorsList As List(Of [OPERATOR]) = Main.OperatorsList
    Private _activityList As List(Of TsActivity) = Main.ActivityList
    Private _groupList As List(Of TsGroups) = Main.GroupList
    ''' <summary>
    ''' Rebuilt from scratch by each GetFileActivities call and bound to the grid as its data
    ''' source.
    ''' </summary>
    Private _myCustomList As List(Of ActivitiesClass)
    Private _dataPaths As DataPathClass = Main.DataPaths
    Private _lastFiles As List(Of String) = Main.LastFiles
    Private _dbEngine As DbRoutines = Main.DbEngine

    Private _initFail As Boolean = False
    Private _loadFail As Boolean = False

    ''' <summary>
    ''' The entry being edited. Nothing means the update button creates a new record for the current
    ''' file number instead of rewriting an existing one.
    ''' </summary>
    Private _entActivityCurrent As ActivitiesClass = Nothing
    Private _entGroupCurrent As TsGroups = Nothing

    ''' <summary>
    ''' Returns the summary row at rowIndex and adds empty rows until that index exists, setting
    ''' updated to True when it adds any. For example, an empty collection with rowIndex 0 gets one
    ''' new row, which is returned. A Nothing collection or a negative index returns Nothing and
    ''' changes nothing.
    ''' </summary>
    Private Shared Function CollectionItem(ByVal collection As GridViewSummaryRowItemCollection, ByVal rowIndex As Integer, ByRef updated As Boolean) As GridViewSummaryRowItem
        If collection Is Nothing OrElse rowIndex < 0 Then
            Return Nothing
        End If

        While rowIndex >= collection.Count
            updated = True
            collection.Add(New GridViewSummaryRowItem())
        End While

        Return collection(rowIndex)
    End Function

    ''' <summary>
    ''' Sets up the grid's grouping and totals, fills the operator, activity and file number
    ''' dropdowns, and selects the first recent file number so that its matches are searched
    ''' straight away.
    ''' </summary>
    Private Sub Maintenance_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '<!--========================================================================-->
        '<!--This Turns off the little black arrow in the file number search combo...-->
        '<!--...Which got annoying-->
        '<!--========================================================================-->
        RadButton1.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed

        '<!--========================================================================-->
        '<!--This Turns off the little black arrow in the Elapsed calculator...-->
        '<!--...Which got annoying-->
        '<!--========================================================================-->
        uxCalculateElapsedButton.ButtonElement.ButtonFillElement.Visibility = Telerik.WinControls.ElementVisibility.Collapsed


        With RadGridView1
            ' DeferRefresh holds back grid redraws until the Using block ends, so all of these
            ' settings take effect in one pass.
            Using (.DeferRefresh())
                .SelectionMode = GridViewSelectionMode.FullRowSelect
                .EnableHotTracking = False
                .EnableCustomFiltering = True
                .EnableFiltering = True
                .ShowFilteringRow = False
                .EnableGrouping = True
                .ShowGroupPanel = True
                ' With sorting off, rows keep the order of the list built in GetFileActivities
                ' within each group.
                .EnableSorting = False
                .AutoExpandGroups = True
                .MasterTemplate.ShowTotals = True
                .MasterTemplate.ShowParentGroupSummaries = True 'shows sub summary totals for nested groups

                '<!--========================================================================-->
                ' Add aggregates at the bottom of the GRID
                '<!--========================================================================-->
                Dim summary = New GridViewSummaryRowItem()
                Dim item = New GridViewSummaryItem()

                'group  totals
                item.Name = "GROUPNAME"
                item.Aggregate = GridAggregateFunction.Count
                summary.Add(item)
                item = Nothing

                'activity totals
                item = New GridViewSummaryItem()
                item.Name = "ACTIVITYNAME"
                item.Aggregate = GridAggregateFunction.Count
                summary.Add(item)
                item = Nothing

                item = New GridViewSummaryItem()
                item.Name = "ELAPSEDTIME"
                item.Aggregate = GridAggregateFunction.Sum
                summary.Add(item)
                item = Nothing

                .SummaryRowsBottom.Add(summary)

            End Using


            '<!--========================================================================-->
            '<!--Takes the default group by that the theme provides and deletes all...-->
            '<!--===========================================================================-->
            While .GroupDescriptors.Count <> 0
                .GroupDescriptors.Clear()
            End While

            '<!--=========================================================================-->
            '<!--Add the group by on startup-->
            '<!--=========================================================================-->
            Dim descriptor = New GroupDescriptor()

            ' Groups rows by group name in ascending order, which is what the group header summary
            ' added below is computed over.
            descriptor.Expression = "GROUPNAME ASC"
            descriptor.Format = "{0}: {1}"

            descriptor.GroupNames.Add("GROUPNAME", ListSortDirection.Ascending)
            .GroupDescriptors.Add(descriptor)

            '<!--================================================================-->
            '<!--adds Average in group header and the formats the text-->
            '<!--================================================================-->
            CollectionItem(RadGridView1.MasterTemplate.SummaryRowGroupHeaders, 0, False).Add(New GridViewSummaryItem("ElapsedTime", String.Format("{0}: {1}", "Total Elapsed Time", "{0}"), GridAggregateFunction.Sum))
        End With

        '<!--===================================================================-->
        '<!--Load the Dropdown for Operators list    -->
        '<!--===================================================================-->
        With uxOperatorsDropDown
            ' Each item's Value is the OPERATOR object itself. This lets row selection set
            ' SelectedValue to an object from _operatorsList, and lets the update handler read
            ' operNumber back from it.
            .Items.Clear()
            For Each oper As [OPERATOR] In _operatorsList
                Dim itm As New Telerik.WinControls.UI.RadListDataItem()
                itm.Text = oper.operName
                itm.Value = oper
                .Items.Add(itm)
            Next
            ' Turning sorting off keeps the operators in the order of _operatorsList.
            .DropDownListElement.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None
        End With

        '<!--=================================================-->
        '<!--Load the Dropdown for activity list    -->
        '<!--=================================================-->
        With uxActivitiesDropDown
            .Items.Clear()
            ' As with operators, each item carries its TsActivity, whose tsActIdent is what gets
            ' saved.
            For Each tsAct In _activityList
                Dim itm As New Telerik.WinControls.UI.RadListDataItem()
                itm.Text = tsAct.tsActName
                itm.Value = tsAct
                .Items.Add(itm)
            Next
        End With

        '<!-- Add the File Numbers to the Dropdown list   -->
        RadDropDownList1.Items.Clear()
        ' File numbers come from _lastFiles, and each item uses the same string for its text and
        ' value.
        For Each file As String In _lastFiles
            Dim item = New Telerik.WinControls.UI.RadListDataItem
            item.Text = file
            item.Value = file
            RadDropDownList1.Items.Add(item)
        Next

        ' Selecting the first file number raises SelectedIndexChanged, whose handler runs
        ' SearchFiles for it.
        If RadDropDownList1.Items.Count > 0 Then
            RadDropDownList1.SelectedItem = RadDropDownList1.Items(0)
        End If

        '<!--round corners of panel-->
        Dim shape = New Telerik.WinControls.RoundRectShape(3) With {
            .BottomRightRounded = True,
            .BottomLeftRounded = True,
            .TopLeftRounded = True,
            .TopRightRounded = True
        }
        RadPanel1.PanelElement.Shape = shape

    End Sub

    ''' <summary>
    ''' Empties every edit control and hides the elapsed time mismatch display. It leaves
    ''' _entActivityCurrent and uxDataId as they are, so callers reset the current entry themselves.
    ''' </summary>
    Private Sub ClearForm()

        uxOperatorsDropDown.SelectedItem = Nothing
        uxOperatorsDropDown.Text = String.Empty

        uxActivitiesDropDown.SelectedItem = Nothing
        uxActivitiesDropDown.Text = String.Empty

        uxReferenceTextBox.Clear()
        uxReferenceTextBox.Text = String.Empty

        uxStartDatePicker.Value = Nothing
        uxStartTimePicker.Value = Nothing
        uxFinishedDatePicker.Value = Nothing
        uxFinishedTimePicker.Value = Nothing
        uxElapsedTimeHours.Value = Nothing
        uxElapsedTimeMinutes.Value = Nothing

        uxElapsedTimeLabelLabel.Visible = False
        uxElapsedTimeLabel.Text = String.Empty
        uxElapsedTimeLabel.Visible = False

    End Sub

    ''' <summary>
    ''' Looks up file numbers that partly match the typed text and lists them, each item carrying
    ''' its CCMASTER. Blank or whitespace-only text returns at once and leaves the current list
    ''' untouched.
    ''' </summary>
    Private Sub SearchFiles()
        '<!--================================================================================-->
        '<!--If the file number equals empty, nothing to do so exit-->
        '<!--================================================================================-->
        If RadDropDownList1.Text.Trim() = String.Empty Then Exit Sub

        '<!--=========================================================================================================-->
        '<!--Do Partial search based on what appears in the file number dropdown combo and populate listbox-->
        '<!--=========================================================================================================-->
        Dim returnMaster = New List(Of CCMASTER)
        ' A new data access object is created for each search over the shared database engine. The
        ' trimmed text is the partial key.
        returnMaster = (New CcMasterDAL(_dataPaths.DatabasesPath, _dbEngine).GetRecordPartial(RadDropDownList1.Text.Trim()))

        ' The list is cleared before refilling, so results from an earlier search never mix with
        ' the new ones.
        RadListControl1.Items.Clear()
        For Each m In returnMaster
            Dim item = New Telerik.WinControls.UI.RadListDataItem
            item.Text = m.FILENO
            item.Value = m
            RadListControl1.Items.Add(item)
        Next
        RadListControl1.SortStyle = Telerik.WinControls.Enumerations.SortStyle.None

        ' With no matches, focus goes back to the file number box so the user can retype.
        ' Otherwise it moves to the list of matches.
        If returnMaster.Count = 0 Then
            RadDropDownList1.Focus()
            Exit Sub
        End If
        RadListControl1.Focus()

    End Sub

    ''' <summary>
    ''' Enter runs the search. A lowercase letter is written in as uppercase through SelectedText,
    ''' which replaces the selection at the caret, and Handled stops the original character, so
    ''' typing "ab" shows "AB". Each of these changes raises TextChanged, which resets the edit
    ''' area.
    ''' </summary>
    Private Sub RadDropDownList1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles RadDropDownList1.KeyPress

        '<!-- Enter key was pressed so activate the popup screen   -->
        If e.KeyChar = ChrW(Keys.Enter) Then
            SearchFiles()
            Exit Sub
        End If

        If Char.IsLower(e.KeyChar) Then
            RadDropDownList1.SelectedText = Char.ToUpper(e.KeyChar)
            e.Handled = True
        End If

    End Sub

    Private Sub RadDropDownList1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadDropDownList1.SelectedIndexChanged

        SearchFiles()

    End Sub

    ''' <summary>
    ''' Loads the entries of the picked file. The grid is unbound first so that an empty selection
    ''' does not leave the previous file's rows showing.
    ''' </summary>
    Private Sub RadListControl1_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles RadListControl1.SelectedIndexChanged

        RadGridView1.DataSource = Nothing

        If RadListControl1.SelectedValue Is Nothing Then
            Exit Sub
        End If

        Dim currentMaster As CCMASTER = CType(RadListControl1.SelectedValue, CCMASTER)
        ' When this changes the text, TextChanged fires and clears the list and the grid.
        ' GetFileActivities therefore has to run after this assignment, reading the newly set file
        ' number.
        RadDropDownList1.Text = currentMaster.FILENO

        GetFileActivities()

    End Sub

    ''' <summary>
    ''' Turns summed minutes into hours:minutes text, with whole days counted as hours. For example,
    ''' 1500 minutes becomes a TimeSpan of 1 day 1 hour 0 minutes, shown as "25:00". An empty value,
    ''' or any exception, leaves the grid's default text.
    ''' </summary>
    Private Sub RadGridView1_GroupSummaryEvaluate(sender As Object, e As GroupSummaryEvaluationEventArgs) Handles RadGridView1.GroupSummaryEvaluate
        Try
            Select Case e.SummaryItem.Name

                Case "ELAPSEDTIME" 'Elapsed time per activity
                    If e.Value Is Nothing Then
                        Exit Sub
                    End If
                    Dim tm As TimeSpan = New TimeSpan(0, CInt(e.Value), 0)
                    e.FormatString = String.Format("{0}", (tm.Days * 24 + tm.Hours).ToString("D2") & ":" & tm.Minutes.ToString("D2"))

                ' The group header item created in the Load handler. Its format carries a label,
                ' while the bottom total's format is the bare time.
                Case "ElapsedTime" 'Elapsed time per group
                    If e.Value Is Nothing Then
                        Exit Sub
                    End If
                    Dim tm As TimeSpan = New TimeSpan(0, CInt(e.Value), 0)
                    e.FormatString = String.Format("Total Elapsed Time: {0}", (tm.Days * 24 + tm.Hours).ToString("D2") & ":" & tm.Minutes.ToString("D2"))
            End Select

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Copies the selected grid row into the edit controls. With nothing selected the form stays
    ''' cleared and only Add is enabled.
    ''' </summary>
    Private Sub RadGridView1_SelectionChanged(sender As Object, e As EventArgs) Handles RadGridView1.SelectionChanged

        _entActivityCurrent = Nothing
        ClearForm()

        If RadGridView1.SelectedRows.Count = 0 Then
            uxAddRecordButton.Enabled = True
            Exit Sub
        End If

        ' Grid rows are bound to ActivitiesClass objects from _myCustomList, so the bound item can
        ' be cast back directly.
        _entActivityCurrent = CType(RadGridView1.SelectedRows.Item(0).DataBoundItem, ActivitiesClass)

        'populate the screen
        uxDataId.Text = _entActivityCurrent.DataId

        If _entActivityCurrent.UserName <> String.Empty Then
            ' The operator is matched by name, not number. If no operator has that name the
            ' selection becomes Nothing, and if two share it SingleOrDefault throws.
            uxOperatorsDropDown.SelectedValue = (From _t In _operatorsList Where _t.operName = _entActivityCurrent.UserName).Select(Function(_t) _t).SingleOrDefault
        Else
            uxOperatorsDropDown.SelectedValue = Nothing
        End If

        If _entActivityCurrent.ActivityName <> String.Empty Then
            uxActivitiesDropDown.SelectedValue = (From _t In _activityList Where _t.tsActName = _entActivityCurrent.ActivityName).Select(Function(_t) _t).SingleOrDefault
        Else
            uxActivitiesDropDown.SelectedValue = Nothing
        End If

        uxReferenceTextBox.Text = _entActivityCurrent.Reference
        ' The same DateTime is given to the date picker and the time picker, and each shows only
        ' its own part.
        uxStartDatePicker.Value = _entActivityCurrent.StartDate
        uxStartTimePicker.Value = _entActivityCurrent.StartDate
        uxFinishedDatePicker.Value = _entActivityCurrent.FinishDate
        uxFinishedTimePicker.Value = _entActivityCurrent.FinishDate

        ' Stored minutes are split for the two edit boxes. For example, 135 becomes hours "02" and
        ' minutes "15", and 1500 becomes "25" and "00".
        Dim tm As TimeSpan = New TimeSpan(0, CInt(_entActivityCurrent.ElapsedTime), 0)
        uxElapsedTimeHours.Value = (tm.Days * 24 + tm.Hours).ToString("D2")
        uxElapsedTimeMinutes.Value = tm.Minutes.ToString("D2")

        ' Recomputes the span from the pickers so that a stored elapsed time that disagrees with
        ' the start and finish is flagged as soon as the row is shown.
        Dim myTimes = CalculateElapsedTime()

        If myTimes Is Nothing Then Exit Sub

        ShowTimeCalculationDifference(CDbl(_entActivityCurrent.ElapsedTime), myTimes.elapsed.TotalMinutes)

    End Sub

    ''' <summary>
    ''' Validates the form, then writes the entry back. It adds a new record when
    ''' _entActivityCurrent is Nothing and updates the stored one otherwise. Afterwards it reloads
    ''' the grid and unlocks navigation.
    ''' </summary>
    Private Sub uxUpdateRecordButton_Click(sender As Object, e As EventArgs) Handles uxUpdateRecordButton.Click

        If (uxOperatorsDropDown.Text = String.Empty) Then
            MessageBox.Show("Please select an Operator...")
            Exit Sub
        End If

        If (uxActivitiesDropDown.Text = String.Empty) Then
            MessageBox.Show("Please select an Activity...")
            Exit Sub
        End If

        If (uxStartDatePicker.Text = String.Empty) Then
            MessageBox.Show("Please select a Start Date...")
            Exit Sub
        End If

        If (uxStartTimePicker.Text = String.Empty) Then
            MessageBox.Show("Please select a Start Time...")
            Exit Sub
        End If

        If (uxFinishedDatePicker.Text = String.Empty) Then
            MessageBox.Show("Please select a End Date...")
            Exit Sub
        End If

        If (uxFinishedTimePicker.Text = String.Empty) Then
            MessageBox.Show("Please select a End Time...")
            Exit Sub
        End If

        ' If the date text cannot be parsed, CalculateElapsedTime still returns the object it
        ' created before parsing, with the fields it was constructed with.
        Dim myTimes = CalculateElapsedTime()
        If myTimes Is Nothing Then Exit Sub

        ' Rejects a finish earlier than the start. A zero span passes.
        If CLng(myTimes.elapsed.TotalMinutes) < 0 Then
            MessageBox.Show("Finish Date can not be before Start Date...")
            Exit Sub
        End If

        Dim myTsDt As TsData = Nothing
        Dim myTsDal As New TsDataDAL(_dataPaths.DatabasesPath, _dbEngine)

        'create the activity record
        If _entActivityCurrent Is Nothing Then

            ' A new record starts with tsDataId -1 and takes its file number from the current file
            ' number text.
            myTsDt = New TsData()
            myTsDt.tsDataId = -1
            myTsDt.tsFileNo = RadDropDownList1.Text.Trim()
        Else
            ' An existing record is re-read by DataId, so any stored fields that this form does
            ' not edit keep their values.
            myTsDt = myTsDal.GetRecord(_entActivityCurrent.DataId)
        End If

        ' If the record cannot be read, nothing is saved, but the databases are still closed and
        ' the grid is still reloaded below.
        If Not myTsDt Is Nothing Then

            'get the operation from the combo box on the screen.
            Dim myOper As [OPERATOR] = CType(uxOperatorsDropDown.SelectedValue, [OPERATOR])
            If Not myOper Is Nothing Then
                ' -1 is stored when no OPERATOR object is selected, even if the dropdown shows
                ' text.
                myTsDt.tsUserId = myOper.operNumber
            Else
                myTsDt.tsUserId = -1
            End If

            'set the activity record
            Dim currentActivity As TsActivity = CType(uxActivitiesDropDown.SelectedValue, TsActivity)
            If Not currentActivity Is Nothing Then
                myTsDt.tsActId = currentActivity.tsActIdent
            Else
                myTsDt.tsActId = -1
            End If

            myTsDt.tsReferenc = uxReferenceTextBox.Text
            ' Dates are stored as the picker's text, and times as HHmmss numbers. "093000" becomes
            ' 93000, losing its leading zero, and ValidateTime puts the zero back when the record
            ' is read.
            myTsDt.tsStartDat = uxStartDatePicker.Text
            myTsDt.tsStartTim = CLng(CDec(myTimes.startTime))
            myTsDt.tsEndDate = uxFinishedDatePicker.Text
            myTsDt.tsEndTime = CLng(CDec(myTimes.endTime))
            ' The stored elapsed time is the one typed in, not the computed span. For example, 2
            ' hours 15 minutes becomes 135. Zero is saved as 1, so every entry counts at least one
            ' minute.
            Dim ttlMins As Long = CLng(uxElapsedTimeHours.Value * 60 + uxElapsedTimeMinutes.Value)
            myTsDt.tsElapsed = ttlMins
            If myTsDt.tsElapsed = 0 Then myTsDt.tsElapsed = 1

            ' Shows the computed span when it disagrees with the minutes being saved.
            ShowTimeCalculationDifference(ttlMins, myTimes.elapsed.TotalMinutes)

            If _entActivityCurrent Is Nothing Then
                myTsDal.AddRecord(myTsDt)
            Else
                myTsDal.UpdateRecord(myTsDt)
            End If

        End If

        ' All databases are closed through the shared engine before the grid is reloaded with a
        ' fresh data access object.
        _dbEngine.CloseDatabasesAll()

        GetFileActivities()
        ' Re-enables the file selection, grid, Add and Delete controls that the Add handler
        ' locked.
        AddScreenSettings(True)

    End Sub

    ''' <summary>
    ''' Combines each date picker's text with its time picker's time of day to get the full start
    ''' and finish, and returns them with the span between them. For example, 09:30:00 to 11:45:00
    ''' on the same day gives startTime "093000", endTime "114500" and 135 TotalMinutes. CDate
    ''' parses with the current culture, and any parse failure is swallowed, so the first object is
    ''' returned unchanged.
    ''' </summary>
    Private Function CalculateElapsedTime() As TimeStructure
        Dim myTimes As New TimeStructure()
        Try
            ' The time picker's date part is dropped. Only its hours, minutes and seconds are
            ' kept, as a six-character string.
            Dim startTime As String = CDate(uxStartTimePicker.Text).ToString("HHmmss")
            Dim startDate As Date
            If (startTime.Length < 5) Then
                startDate = CDate(uxStartDatePicker.Text)
            Else
                If (startTime.Length = 5) Then startTime = "0" & startTime
                startDate = CDate(String.Format("{0} {1}:{2}:{3}", uxStartDatePicker.Text, startTime.Substring(0, 2), startTime.Substring(2, 2), startTime.Substring(4, 2)))
            End If

            Dim finishedTime As String = CDate(uxFinishedTimePicker.Text).ToString("HHmmss")
            Dim finishDate As Date
            If (finishedTime.Length < 5) Then
                finishDate = CDate(uxFinishedDatePicker.Text)
            Else
                If (finishedTime.Length = 5) Then finishedTime = "0" & finishedTime
                finishDate = CDate(String.Format("{0} {1}:{2}:{3}", uxFinishedDatePicker.Text, finishedTime.Substring(0, 2), finishedTime.Substring(2, 2), finishedTime.Substring(4, 2)))
            End If

            myTimes = New TimeStructure()
            myTimes.startTime = startTime
            myTimes.endTime = finishedTime
            ' Subtracting the dates gives the span, which is negative when the finish is before
            ' the start. The update handler rejects that case.
            myTimes.elapsed = finishDate - startDate
        Catch ex As Exception

        End Try

        Return myTimes

    End Function

    ''' <summary>
    ''' Rebuilds the grid for the current file number text. It reads every TsData row for that file,
    ''' turns each one into an ActivitiesClass row and binds the list. Any exception stops the
    ''' rebuild before binding, so the grid keeps whatever it showed before.
    ''' </summary>
    Public Sub GetFileActivities()


        Dim getAssignedActivities As List(Of TsData)
        Dim activityRow As ActivitiesClass
        Dim tsDataAct As TsActivity
        Dim groupData As TsGroups
        Dim operData As [OPERATOR]

        Try

            '<!--=======================================================================-->
            '<!--Go and Get all the activities assigned to the file-->
            '<!--=======================================================================-->
            getAssignedActivities = New TsDataDAL(_dataPaths.DatabasesPath, _dbEngine).GetRecord(RadDropDownList1.Text.Trim())

            ' A fresh list is made on every load, so the rows of the previous file are never
            ' reused.
            _myCustomList = Nothing
            _myCustomList = New List(Of ActivitiesClass)

            activityRow = Nothing
            For Each tsData As TsData In getAssignedActivities
                activityRow = Nothing
                activityRow = New ActivitiesClass

                '<!--================================================================================-->
                '<!--load the activity record so we can pass the required data to the RadgridView-->
                '<!--================================================================================-->
                activityRow.DataId = tsData.tsDataId
                activityRow.ActivityId = tsData.tsActId


                ' Looks up the activity by identifier to get its name and group. If the activity
                ' is missing, the row shows "(Not Found)" with group -1. If two activities share
                ' an identifier, SingleOrDefault throws and the whole load stops.
                tsDataAct = (From _t In _activityList Where _t.tsActIdent = tsData.tsActId).Select(Function(_t) _t).SingleOrDefault
                If Not tsDataAct Is Nothing Then
                    activityRow.ActivityName = tsDataAct.tsActName
                    activityRow.GroupID = tsDataAct.tsActGrpId

                    'now put in the activities group Id and Name
                    groupData = (From _t In _groupList Where _t.tsGrpIdent = activityRow.GroupID).Select(Function(_t) _t).SingleOrDefault
                    If Not groupData Is Nothing Then
                        activityRow.GroupName = groupData.tsGrpName
                    Else
                        activityRow.GroupName = "(Not Found)"
                    End If

                Else
                    activityRow.ActivityName = "(Not Found)"
                    activityRow.GroupID = -1
                    activityRow.GroupName = "(Not Found)"
                End If

                activityRow.FileNumber = tsData.tsFileNo


                'put start date and time together
                If tsData.tsStartDat <> String.Empty Then
                    Dim startTime As String = ValidateTime(tsData.tsStartTim)
                    If Not startTime = String.Empty Then
                        activityRow.StartDate = CDate(String.Format("{0} {1}", tsData.tsStartDat, startTime))
                    Else
                        activityRow.StartDate = CDate(tsData.tsStartDat)
                    End If
                Else
                    activityRow.StartDate = Nothing
                End If
                'put end date and time together
                If tsData.tsEndDate <> String.Empty Then
                    Dim finishedTime As String = ValidateTime(tsData.tsEndTime)
                    If Not finishedTime = String.Empty Then
                        activityRow.FinishDate = CDate(String.Format("{0} {1}", tsData.tsEndDate, finishedTime))
                    Else
                        activityRow.FinishDate = CDate(tsData.tsEndDate)
                    End If
                Else
                    activityRow.FinishDate = Nothing
                End If
                activityRow.ElapsedTime = tsData.tsElapsed
                '<!--=========================================================================-->
                '<!--load up the time in a nice formats to show the user in the GridView-->
                '<!--=========================================================================-->
                Dim tm As TimeSpan = New TimeSpan(0, tsData.tsElapsed, 0)
                activityRow.ElapsedTimePretty = (tm.Days * 24 + tm.Hours).ToString("D2") & ":" & tm.Minutes.ToString("D2")

                'now put in the operators Id and Name
                activityRow.UserId = tsData.tsUserId
                ' The operator is matched by number. When none matches, UserName is left unset, so
                ' the row shows no operator name.
                operData = (From _t In _operatorsList Where _t.operNumber = tsData.tsUserId).Select(Function(_t) _t).SingleOrDefault
                If Not operData Is Nothing Then activityRow.UserName = operData.operName
                activityRow.Reference = tsData.tsReferenc

                '<!--put this after loading into the collection-->
                _myCustomList.Add(activityRow)
            Next

            ' The edit controls are enabled only when the file has entries. Add is enabled either
            ' way, so a first entry can be created for an empty file.
            If _myCustomList.Count > 0 Then
                RadGridView1.Enabled = True
                uxOperatorsDropDown.Enabled = True
                uxActivitiesDropDown.Enabled = True
                uxReferenceTextBox.Enabled = True
                uxStartDatePicker.Enabled = True
                uxStartTimePicker.Enabled = True
                uxFinishedDatePicker.Enabled = True
                uxFinishedTimePicker.Enabled = True
                uxElapsedTimeHours.Enabled = True
                uxCancelRecordButton.Enabled = True
                uxUpdateRecordButton.Enabled = True
                uxDeleteRecordButton.Enabled = True

            End If

            '<!--=====================================================================-->
            '<!--This enables the ADD button to be used-->
            '<!--=====================================================================-->
            uxAddRecordButton.Enabled = True

            With RadGridView1
                '<!-- set the RadGrid to the collection-->
                .DataSource = Nothing
                ' Binding a new list and selecting the first row raises SelectionChanged, which
                ' fills the edit controls with that row.
                .DataSource = _myCustomList
                If .RowCount > 0 Then
                    .GridNavigator.SelectFirstRow()
                End If
            End With

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Turns a stored HHmmss number back into "HH:mm:ss" and restores the leading zeros lost when
    ''' it was saved as a number: 90530 becomes "090530", then "09:05:30", and 600 "00:06:00". Zero
    ''' or less gives an empty string, so the entry shows its date only.
    ''' </summary>
    Private Function ValidateTime(theTime As Integer) As String
        Dim myTime As String = String.Empty
        Try
            If theTime > 0 Then
                ' Values over six digits keep their full length, and only the first six digits are
                ' used.
                Dim str As String = theTime.ToString("000000")
                myTime = String.Format("{0}:{1}:{2}", str.Substring(0, 2), str.Substring(2, 2), str.Substring(4, 2))
            End If
        Catch ex As Exception

        End Try

        Return myTime

    End Function

    ''' <summary>
    ''' Formats grid cells as they are drawn. The data cell in column index 4 is treated as holding
    ''' minutes and shown as hours:minutes, so any change to the column order moves this formatting
    ''' onto another column. Summary and group header cells are made bold and aligned.
    ''' </summary>
    Private Sub RadGridView1_ViewCellFormatting(sender As Object, e As CellFormattingEventArgs) Handles RadGridView1.ViewCellFormatting
        Try
            If (TypeOf e.CellElement Is GridDataCellElement) Then
                If (e.ColumnIndex = 4) Then
                    ' A value that cannot be converted to an integer throws here. The exception is
                    ' swallowed, and the cell keeps its raw text.
                    Dim tm As TimeSpan = New TimeSpan(0, CInt(e.CellElement.Value), 0)
                    e.CellElement.Text = (tm.Days * 24 + tm.Hours).ToString("D2") & ":" & tm.Minutes.ToString("D2")
                End If
            ElseIf (TypeOf e.CellElement Is GridSummaryCellElement) Then
                e.CellElement.Font = New Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
                If e.ColumnIndex = 4 Then
                    CType(e.CellElement, LightVisualElement).TextAlignment = ContentAlignment.MiddleRight
                End If
            ElseIf (TypeOf e.CellElement Is GridGroupContentCellElement) Then
                e.CellElement.Font = New Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold)
                CType(e.CellElement, LightVisualElement).TextAlignment = ContentAlignment.MiddleLeft
            End If

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Runs when any of the four date and time pickers passes validation. It rechecks the typed
    ''' elapsed time against the span the pickers now give.
    ''' </summary>
    Private Sub uxStartDatePicker_Validated(sender As Object, e As EventArgs) Handles uxFinishedTimePicker.Validated, uxFinishedDatePicker.Validated, uxStartTimePicker.Validated, uxStartDatePicker.Validated
        Try

            Dim myTimes = CalculateElapsedTime()
            If Not myTimes Is Nothing Then
                Dim totalMinutes As Long = CLng(uxElapsedTimeHours.Value * 60 + uxElapsedTimeMinutes.Value)
                ShowTimeCalculationDifference(totalMinutes, myTimes.elapsed.TotalMinutes)
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Formats both values as hours:minutes and shows the computed one only when the two texts
    ''' differ. Because the comparison is made on rounded whole minutes, differences of less than a
    ''' minute are not shown. For example, 135 entered against 150 computed shows "02:30".
    ''' </summary>
    Private Sub ShowTimeCalculationDifference(totalMinutesEntered As Double, totalMinutesCalculated As Double)

        Try

            ' Zero is treated as one minute on both sides, matching the update handler, which
            ' saves zero as 1. CInt rounds to the nearest whole number, with halves going to the
            ' even number.
            If totalMinutesEntered = 0 Then totalMinutesEntered = 1
            Dim tmE As TimeSpan = New TimeSpan(0, CInt(totalMinutesEntered), 0)
            Dim ttlMinutesEntered As String = (tmE.Days * 24 + tmE.Hours).ToString("D2") & ":" & tmE.Minutes.ToString("D2")

            If totalMinutesCalculated = 0 Then totalMinutesCalculated = 1
            Dim tmC As TimeSpan = New TimeSpan(0, CInt(totalMinutesCalculated), 0)
            Dim ttlMinutesCalculated As String = (tmC.Days * 24 + tmC.Hours).ToString("D2") & ":" & tmC.Minutes.ToString("D2")

            If ttlMinutesEntered = ttlMinutesCalculated Then
                uxElapsedTimeLabelLabel.Visible = False
                uxElapsedTimeLabel.Text = String.Empty
                uxElapsedTimeLabel.Visible = False
            Else
                uxElapsedTimeLabelLabel.Visible = True
                uxElapsedTimeLabel.Text = ttlMinutesCalculated
                uxElapsedTimeLabel.Visible = True
            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the hours and minutes boxes from the pickers' span, counting days as hours and
    ''' dropping seconds. For example, 1 hour 5 minutes 40 seconds gives 1 and 5. A zero span gives
    ''' 0 and 1 to match the one-minute minimum. The mismatch display is hidden because the two
    ''' values now agree.
    ''' </summary>
    Private Sub uxCalculateElapsedButton_Click(sender As Object, e As EventArgs) Handles uxCalculateElapsedButton.Click
        Try

            Dim totalHrs As Long = 0
            Dim totalMins As Long = 0

            Dim myTimes = CalculateElapsedTime()
            If Not myTimes Is Nothing Then
                If myTimes.elapsed.TotalMinutes = 0 Then
                    totalHrs = 0
                    totalMins = 1
                Else
                    totalHrs = CLng((myTimes.elapsed.Days * 24) + myTimes.elapsed.Hours)
                    totalMins = CLng(myTimes.elapsed.Minutes)
                End If
                uxElapsedTimeHours.Value = totalHrs.ToString()
                uxElapsedTimeMinutes.Value = totalMins.ToString()
                uxElapsedTimeLabelLabel.Visible = False
                uxElapsedTimeLabel.Text = String.Empty
                uxElapsedTimeLabel.Visible = False
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Starts a new entry. Clearing _entActivityCurrent makes the update handler add a record
    ''' rather than change one. File selection, the grid, Add and Delete stay locked until Update or
    ''' Cancel is clicked.
    ''' </summary>
    Private Sub uxAddRecordButton_Click(sender As Object, e As EventArgs) Handles uxAddRecordButton.Click
        Try
            ClearForm()
            _entActivityCurrent = Nothing
            AddScreenSettings(False)

            uxOperatorsDropDown.Enabled = True
            uxActivitiesDropDown.Enabled = True
            uxReferenceTextBox.Enabled = True
            uxStartDatePicker.Enabled = True
            uxStartTimePicker.Enabled = True
            uxFinishedDatePicker.Enabled = True
            uxFinishedTimePicker.Enabled = True
            uxElapsedTimeHours.Enabled = True
            uxCalculateElapsedButton.Enabled = True
            uxCancelRecordButton.Enabled = True
            uxUpdateRecordButton.Enabled = True
            uxOperatorsDropDown.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns on or off together the controls that pick a file or an entry, and the Add and Delete
    ''' buttons.
    ''' </summary>
    Private Sub AddScreenSettings(ByVal enabled As Boolean)
        uxAddRecordButton.Enabled = enabled
        uxDeleteRecordButton.Enabled = enabled
        RadDropDownList1.Enabled = enabled
        RadButton1.Enabled = enabled
        RadListControl1.Enabled = enabled
        RadGridView1.Enabled = enabled

    End Sub

    ''' <summary>
    ''' Drops the unsaved edits by reloading the file's entries. That reselects the first row and
    ''' refills the edit controls from it.
    ''' </summary>
    Private Sub uxCancelRecordButton_Click(sender As Object, e As EventArgs) Handles uxCancelRecordButton.Click
        ClearForm()
        GetFileActivities()
        AddScreenSettings(True)
    End Sub

    ''' <summary>
    ''' Deletes the selected entry by its DataId. On success only the grid row is removed, and the
    ''' data is not read back from the database. On failure the user sees a message and the grid is
    ''' unchanged.
    ''' </summary>
    Private Sub uxDeleteRecordButton_Click(sender As Object, e As EventArgs) Handles uxDeleteRecordButton.Click

        If _entActivityCurrent Is Nothing Then Exit Sub

        Dim myTsDal As New TsDataDAL(_dataPaths.DatabasesPath, _dbEngine)

        If myTsDal.DeleteRecord(_entActivityCurrent.DataId) Then
            RadGridView1.SelectedRows.Item(0).Delete()
            Exit Sub
        End If

        MessageBox.Show("Could not delete selected record.")

    End Sub

    ''' <summary>
    ''' Any change to the file number text disables the editing controls and clears the results. New
    ''' records take their file number from this text, so this stops an entry loaded for one file
    ''' from being saved under a different one. On Error Resume Next lets each statement run even if
    ''' an earlier one fails.
    ''' </summary>
    Private Sub RadDropDownList1_TextChanged(sender As Object, e As EventArgs) Handles RadDropDownList1.TextChanged

        On Error Resume Next

        uxOperatorsDropDown.Enabled = False
        uxActivitiesDropDown.Enabled = False
        uxReferenceTextBox.Enabled = False
        uxStartDatePicker.Enabled = False
        uxStartTimePicker.Enabled = False
        uxFinishedDatePicker.Enabled = False
        uxFinishedTimePicker.Enabled = False
        uxElapsedTimeHours.Enabled = False

        uxCancelRecordButton.Enabled = False
        uxUpdateRecordButton.Enabled = False
        uxDeleteRecordButton.Enabled = False
        uxAddRecordButton.Enabled = False

        RadListControl1.Items.Clear()
        RadGridView1.DataSource = Nothing
        ClearForm()

    End Sub

    ''' <summary>
    ''' The search button does the same as pressing Enter in the file number box.
    ''' </summary>
    Private Sub RadButton1_Click(sender As Object, e As EventArgs) Handles RadButton1.Click

        SearchFiles()

    End Sub

    Private Sub uxElapsedTimeHours_TextChanged(sender As Object, e As EventArgs) Handles uxElapsedTimeHours.TextChanged
        Console.WriteLine("")
    End Sub
    ''' <summary>
    ''' Runs when the hours or minutes box passes validation. It compares the typed total with the
    ''' span the pickers give.
    ''' </summary>
    Private Sub uxElapsedTimeHours_Validated(sender As Object, e As EventArgs) Handles uxElapsedTimeHours.Validated, uxElapsedTimeMinutes.Validated
        Dim myTimes = CalculateElapsedTime()
        If Not myTimes Is Nothing Then
            Dim totalMinutes As Long = CLng(uxElapsedTimeHours.Value * 60 + uxElapsedTimeMinutes.Value)
            ShowTimeCalculationDifference(totalMinutes, myTimes.elapsed.TotalMinutes)
        End If

    End Sub

    ''' <summary>
    ''' Gives the closed dropdown the same font as its list items as they are drawn. The two
    ''' operator and activity handlers below do the same for their controls.
    ''' </summary>
    Private Sub RadDropDownList1_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles RadDropDownList1.VisualListItemFormatting
        RadDropDownList1.Font = args.VisualItem.Font
    End Sub

    Private Sub uxOperatorsDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxOperatorsDropDown.VisualListItemFormatting
        uxOperatorsDropDown.Font = args.VisualItem.Font
    End Sub

    Private Sub uxActivitiesDropDown_VisualListItemFormatting(sender As Object, args As VisualItemFormattingEventArgs) Handles uxActivitiesDropDown.VisualListItemFormatting
        uxActivitiesDropDown.Font = args.VisualItem.Font
    End Sub
End Class
