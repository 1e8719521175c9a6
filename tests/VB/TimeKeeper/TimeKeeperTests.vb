' Runs the time-keeping forms and data layer against a throwaway copy of the sample company, one
' copy per test. The constructor copies the sample folder and initialises the shared engine, and
' Dispose finishes the engine and deletes the copy. The forms' private handlers, controls and
' fields are reached by reflection through Run, Member and SetField, so each test can act as the
' user would. Maintenance and Reporting1 are built only after SetUpMain has filled Main's default
' instance with their lists. Entries are added through TsDataDAL and read back with it to check
' what each form wrote.
Imports System.Reflection
Imports Closers_Time_Keeper
Imports DbRoutines = CALMENO.DAL.DBF.DbRoutines

''' <summary>
''' 012's jobs on a temporary copy of the sample company (data/Company): the timer on Main writes
''' TSDATA, the groups and activities are kept in TSGROUPS and TSACTIVITY, the report gathers a
''' period's entries, and Rebuild copies the live entries into a fresh table.
''' These tests show forms, so they run apart from the other test classes (WinForms under Mono
''' is not safe across threads at once).
''' </summary>
<Collection("Forms")>
Public Class TimeKeeperTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder name per test instance, so tests never share or inherit each other's tables.
    ''' </summary>
    Private ReadOnly company As String = Path.Combine(Path.GetTempPath(), "tk-" & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' Built with a backslash and a trailing separator because the engine and the DAL classes take
    ''' this path as given.
    ''' </summary>
    Private ReadOnly dataPath As String = company & "\DATA\"
    Private ReadOnly engine As New DbRoutines

    Public Sub New()
        ' The sample company is looked up beside the test assembly, one directory up, under
        ' data/Company.
        Dim sample = Path.Combine(Path.GetDirectoryName(GetType(TimeKeeperTests).Assembly.Location), "..", "data", "Company")
        For Each f In Directory.GetFiles(sample, "*", SearchOption.AllDirectories)
            ' Cutting the sample prefix keeps each file's path relative to the sample, so the copy
            ' keeps the same subfolders, DATA among them.
            Dim target = company & f.Substring(sample.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(target))
            File.Copy(f, target)
        Next
        ' Every test needs an initialised engine, so a failed start stops the test here instead of
        ' failing later in a form.
        Assert.True(engine.InitializeCodebase(dataPath))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The engine is finished before the folder is removed, so its work on the copied files
        ' ends before they are deleted.
        engine.FinishCodebase()
        Directory.Delete(company, True)
    End Sub

    Private Shared Sub Run(form As Form, handler As String)
        ' Calls a private event handler by name with a Nothing sender and empty arguments; a
        ' misspelt name gives Nothing from GetMethod and so a NullReferenceException.
        form.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(form, {Nothing, EventArgs.Empty})
    End Sub

    Private Shared Function Member(form As Form, name As String) As Object
        ' Controls are read as non-public instance properties, which is how VB exposes WithEvents
        ' members; the Object result is then used late bound, as with .Text.
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(form)
    End Function

    Private Shared Sub SetField(form As Form, name As String, value As Object)
        form.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic).SetValue(form, value)
    End Sub

    Private Function Entry(file As String, user As Long, act As Long, start As String, time As Long, elapsed As Long) As TsData
        ' Makes a closed entry whose end is 100 after its start on the same day, e.g. time 615
        ' ends at 715. Id -1 is what each caller passes to AddRecord.
        Return New TsData With {.tsDataId = -1, .tsFileNo = file, .tsUserId = user, .tsActId = act, .tsStartDat = start,
                                .tsStartTim = time, .tsEndDate = start, .tsEndTime = time + 100, .tsElapsed = elapsed}
    End Function

    <Fact>
    Public Sub StartingAnActivityOpensAnEntryForTheOperatorAndFinishClosesIt()
        Using main As New Main()
            main.DataPaths = New Classes.DataPathClass(company & "\")
            main.DbEngine = engine
            SetField(main, "_entOperatorCurrent", New welteTix.OPERATOR With {.operNumber = 7, .operName = "Ann"})
            Member(main, "uxFileNumbersDropDown").Text = "T-1"
            Dim ts As New TsDataDAL(dataPath, engine)

            ' The first start creates TSDATA; starting another activity closes the running one.
            For Each act In {3, 4}
                ' The current activity is set straight into the form's field, standing in for a
                ' pick in its list.
                SetField(main, "_entActivityCurrent", New TsActivity With {.tsActIdent = act, .tsActName = "A" & act})
                Run(main, "uxStartTimerButton_Click")
                ' The open entry for operator 7 is the one whose end date is still empty, as the
                ' next assert checks.
                Dim open = ts.Get_Field_Values_Current(7)
                Assert.Equal({act, 7}, {open.tsActId, open.tsUserId})
                Assert.Equal({"T-1", Now.ToString("MM/dd/yyyy"), ""}, {open.tsFileNo, open.tsStartDat, open.tsEndDate})
            Next
            Assert.Equal("T-1 - A4", Member(main, "uxCurrentActivityLabel").Text)
            Run(main, "uxFinishButton_Click")

            ' After Finish no entry for operator 7 is open. The lookup below is given lower case
            ' and still finds both T-1 entries.
            Assert.Null(ts.Get_Field_Values_Current(7))
            Dim entries = ts.GetRecord("t-1")
            Assert.Equal({3L, 4L}, entries.Select(Function(e) e.tsActId).OrderBy(Function(a) a))
            Assert.All(entries, Sub(e) Assert.Equal(Now.ToString("MM/dd/yyyy"), e.tsEndDate))
            Assert.Equal("(Nothing Active)", Member(main, "uxCurrentActivityLabel").Text)
        End Using
    End Sub

    <Fact>
    Public Sub AnOpenEntryStartedBeforeOneInTheMorningIsTimedFromItsStart()
        Dim ts As New TsDataDAL(dataPath, engine)
        ' Yesterday at 00:06. The stored start time 600 reads as 00:06:00, the same HHMMSS form in
        ' which 615 shows as 00:06:15 elsewhere.
        Dim started = Today.AddDays(-1).AddMinutes(6)
        Dim open = ts.Initialize_Field_Values()
        open.tsFileNo = "T-2" : open.tsUserId = 7 : open.tsActId = 3 : open.tsStartDat = started.ToString("MM/dd/yyyy") : open.tsStartTim = 600 : open.tsEndDate = ""
        Assert.True(ts.AddRecord(open))
        Using main As New Main()
            main.DataPaths = New Classes.DataPathClass(company & "\")
            main.DbEngine = engine
            ' Choosing the operator restores the operator's open entry; Finish closes it.
            Dim operators = CType(Member(main, "uxOperatorDropDown"), Telerik.WinControls.UI.CommandBarDropDownList)
            operators.Items.Add(New Telerik.WinControls.UI.RadListDataItem("Ann", New welteTix.OPERATOR With {.operNumber = 7, .operName = "Ann"}))
            ' Selecting the item runs the form's own selection code, which is what brings back the
            ' open entry.
            operators.SelectedItem = operators.Items(0)
            Run(main, "uxFinishButton_Click")
        End Using
        ' The elapsed minutes must span from yesterday's start to now, within one minute either
        ' way for rounding and the time the test takes.
        Dim expected = (Now - started).TotalMinutes
        Assert.InRange(ts.GetRecord("T-2").Single().tsElapsed, CLng(expected) - 1, CLng(expected) + 1)
    End Sub

    <Fact>
    Public Sub AFileNumberPickedFromTheSearchListGoesIntoTheBoxWithItsReference()
        Dim files As New welteTix.CcMasterDAL(dataPath, engine)
        For Each f In {("S-1", "Smith sale"), ("S-2", "Jones refinance")}
            Dim closing = files.Initialize_Field_Values()
            closing.TRACKNAME = f.Item2
            Assert.True(files.AddRecord(closing, f.Item1))
        Next
        Using main As New Main()
            main.DataPaths = New Classes.DataPathClass(company & "\")
            main.DbEngine = engine
            ' The partial number "S-" is the search text; both added files match it.
            Member(main, "uxFileNumbersDropDown").Text = "S-"
            Run(main, "uxSearchButton_Click")
            Dim found = CType(Member(main, "RadGridView1"), Telerik.WinControls.UI.RadGridView)
            ' Row 1 is the second row found, so the double-click must bring over S-2 and its name,
            ' not the first match.
            main.GetType().GetMethod("RadGridView1_CellDoubleClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main,
                {found, New Telerik.WinControls.UI.GridViewCellEventArgs(found.Rows(1), found.Columns(0), Nothing)})
            Assert.Equal({"S-2", "Jones refinance"}, {Member(main, "uxFileNumbersDropDown").Text, Member(main, "uxReferenceTextBox").Text})
        End Using
    End Sub

    ''' <summary>
    ''' Maintenance and Reporting1 read the lists of Main's default instance, as when Main opens them:
    ''' operator 7 Ann, activity 1 Search in group 2 Closing.
    ''' </summary>
    Private Function SetUpMain() As Main
        ' My.Forms is a non-public static property of MyProject, so the default Main instance that
        ' the other forms use is only reachable by reflection.
        Dim forms = GetType(Main).Assembly.GetType("Closers_Time_Keeper.My.MyProject").GetProperty("Forms", BindingFlags.Static Or BindingFlags.NonPublic).GetValue(Nothing)
        Dim main = CType(forms.GetType().GetProperty("Main").GetValue(forms), Main)
        main.DataPaths = New Classes.DataPathClass(company & "\")
        main.DbEngine = engine
        main.LastFiles = New List(Of String)
        main.OperatorsList = New List(Of welteTix.OPERATOR) From {New welteTix.OPERATOR With {.operNumber = 7, .operName = "Ann"}}
        main.ActivityList = New List(Of TsActivity) From {New TsActivity With {.tsActIdent = 1, .tsActName = "Search", .tsActGrpId = 2}}
        main.GroupList = New List(Of TsGroups) From {New TsGroups With {.tsGrpIdent = 2, .tsGrpName = "Closing"}}
        Return main
    End Function

    <Fact>
    Public Sub EditRecordsListsAFilesEntriesAndAddsOne()
        ' Elapsed 135 minutes is expected back as 02:15, and start time 615 as 00:06:15 on the
        ' entry's date.
        Assert.True(New TsDataDAL(dataPath, engine).AddRecord(Entry("F-1", 7, 1, "03/02/2026", 615, 135)))
        Dim main = SetUpMain()
        Using edit As New Maintenance()
            edit.Show()
            Member(edit, "RadDropDownList1").Text = "F-1"
            edit.GetFileActivities()
            ' A function rather than a value, so each call reads the form's list again after it
            ' has been rebuilt.
            Dim rows = Function() CType(edit.GetType().GetField("_myCustomList", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(edit), List(Of ActivitiesClass))
            Assert.Equal({"Closing Search Ann 135 02:15 03/02/2026 00:06:15"},
                         rows().Select(Function(r) $"{r.GroupName} {r.ActivityName} {r.UserName} {r.ElapsedTime} {r.ElapsedTimePretty} {r.StartDate:MM/dd/yyyy HH:mm:ss}"))

            ' Add, then Update saves a new entry for the file; the elapsed time is hours and minutes.
            Run(edit, "uxAddRecordButton_Click")
            Member(edit, "uxOperatorsDropDown").SelectedValue = main.OperatorsList(0)
            Member(edit, "uxActivitiesDropDown").SelectedValue = main.ActivityList(0)
            Member(edit, "uxStartDatePicker").Value = #3/3/2026#
            Member(edit, "uxStartTimePicker").Value = #3/3/2026 8:05:00 AM#
            Member(edit, "uxFinishedDatePicker").Value = #3/3/2026#
            Member(edit, "uxFinishedTimePicker").Value = #3/3/2026 9:35:00 AM#
            ' One hour and thirty minutes must be stored as 90 elapsed minutes.
            Member(edit, "uxElapsedTimeHours").Value = "1"
            Member(edit, "uxElapsedTimeMinutes").Value = "30"
            Run(edit, "uxUpdateRecordButton_Click")
            ' The new entry is the second in the table, so it gets DataId 2. Its start joins the
            ' date and time pickers, and its finish time comes from the finish time picker.
            Assert.Equal("F-1 7 1 90 03/03/2026 08:05 09:35", rows().Where(Function(r) r.DataId = 2).Select(Function(r) $"{r.FileNumber.Trim} {r.UserId} {r.ActivityId} {r.ElapsedTime} {r.StartDate:MM/dd/yyyy HH:mm} {r.FinishDate:HH:mm}").Single())
        End Using
    End Sub

    <Fact>
    Public Sub AnEntrySelectedInTheGridFillsTheFormAndDeleteRemovesIt()
        Assert.True(New TsDataDAL(dataPath, engine).AddRecord(Entry("F-2", 7, 1, "03/02/2026", 615, 135)))
        SetUpMain()
        Using edit As New Maintenance()
            edit.Show()
            Member(edit, "RadDropDownList1").Text = "F-2"
            ' Listing the file's entries selects the first one.
            edit.GetFileActivities()
            ' Selecting the first listed entry fills the operator and activity boxes with the
            ' names from SetUpMain's lists.
            Assert.Equal({"Ann", "Search"}, {Member(edit, "uxOperatorsDropDown").Text, Member(edit, "uxActivitiesDropDown").Text})
            Run(edit, "uxDeleteRecordButton_Click")
            Assert.Empty(New TsDataDAL(dataPath, engine).GetRecord("F-2"))
            ' Delete removes the entry from the table and from the grid, which is left with no
            ' rows.
            Assert.Equal(0, CType(Member(edit, "RadGridView1"), Telerik.WinControls.UI.RadGridView).RowCount)
        End Using
    End Sub

    <Fact>
    Public Sub AfterAddTheEmptyPickersTakeTypingAPickedDayOrTheUpDownButtons()
        SetUpMain()
        Using edit As New Maintenance()
            edit.Show()
            Run(edit, "uxAddRecordButton_Click")
            Dim startDate = CType(Member(edit, "uxStartDatePicker"), Telerik.WinControls.UI.RadDateTimePicker)
            Dim startTime = CType(Member(edit, "uxStartTimePicker"), Telerik.WinControls.UI.RadDateTimePicker)
            Dim finishedDate = CType(Member(edit, "uxFinishedDatePicker"), Telerik.WinControls.UI.RadDateTimePicker)
            ' After Add the three pickers show no text, i.e. no value yet.
            Assert.Equal({"", "", ""}, {startDate.Text, startTime.Text, finishedDate.Text})
            ' The handle is kept so the test can show later that typing did not recreate the
            ' control's window.
            Dim window = startDate.Handle
            ' Calls a protected On... method of Control so the key and mouse events go through the
            ' control's own handling.
            Dim raise = Sub(control As Control, name As String, args As EventArgs) GetType(Control).GetMethod(name, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(control, {args})

            ' A month typed into the date box (its first part); a click on the time box's up-down buttons.
            Dim month = If(Today.Month = 7, 8, 7)
            For Each digit In month.ToString("00")
                ' Each digit of the two-digit month is sent as a key-down, Keys.D0 plus the digit,
                ' followed by its key-press character.
                raise(startDate, "OnKeyDown", New KeyEventArgs(Keys.D0 + Val(digit)))
                raise(startDate, "OnKeyPress", New KeyPressEventArgs(digit))
            Next
            ' A press 4 pixels from the right edge and 5 from the top lands on the up-down
            ' buttons.
            raise(startTime, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, startTime.Width - 4, 5, 0))
            ' The typed month replaces the current month in today's date, e.g. typing 07 in March
            ' moves it four months ahead.
            Assert.Equal(Today.AddMonths(month - Today.Month), CDate(startDate.Text))
            Assert.Equal(startTime.NullableValue.Value.ToString("hh:mm tt"), startTime.Text)
            Assert.Equal(window, startDate.Handle)

            ' A day picked from the finish date's drop-down calendar (Mono's own, under the picker).
            raise(finishedDate, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, finishedDate.Width - 4, 5, 0))
            ' The drop-down calendar is read from the picker's private month_calendar field.
            Dim calendar = CType(GetType(DateTimePicker).GetField("month_calendar", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(finishedDate), MonthCalendar)
            Assert.True(calendar.Visible)
            ' Day 10 of this month, or day 20 when today is the 10th, so the pick always changes
            ' the date.
            Dim day = New Date(Today.Year, Today.Month, If(Today.Day = 10, 20, 10))
            ' Every pixel is tested, row by row, for the first point that hits that day's cell;
            ' First throws if no such cell is shown.
            Dim spot = Enumerable.Range(0, calendar.Width * calendar.Height).Select(Function(i) New Point(i Mod calendar.Width, i \ calendar.Width)).
                First(Function(p) calendar.HitTest(p).HitArea = MonthCalendar.HitArea.Date AndAlso calendar.HitTest(p).Time = day)
            raise(calendar, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, spot.X, spot.Y, 0))
            ' Both press and release are sent, since a click on the calendar takes the two.
            raise(calendar, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, spot.X, spot.Y, 0))
            Assert.Equal(day, finishedDate.NullableValue.Value.Date)
            Assert.Equal(day, CDate(finishedDate.Text))
        End Using
    End Sub

    <Fact>
    Public Sub TheReportListsThePeriodsEntriesWithTheirNames()
        Dim ts As New TsDataDAL(dataPath, engine)
        Assert.True(ts.AddRecord(Entry("F-1", 7, 1, "03/02/2026", 615, 135)))
        Assert.True(ts.AddRecord(Entry("F-2", 8, 9, "03/05/2026", 140000, 5)))
        ' This entry falls after the chosen period, so the report must leave it out.
        Assert.True(ts.AddRecord(Entry("F-1", 7, 1, "04/01/2026", 80000, 1)))

        SetUpMain()
        Using report As New Reporting1()
            report.Show()
            Member(report, "uxFromDatePicker").Value = #3/1/2026#
            Member(report, "uxThruDatePicker").Value = #3/31/2026#
            Run(report, "uxStartButton_Click")
            ' Sorted by file number so the assert does not depend on the report's row order.
            Dim rows = report._myCustomList.OrderBy(Function(r) r.FileNumber).ToList()
            ' Operator 8 and activity 9 are in none of SetUpMain's lists. The activity and group
            ' show as "(Not Found)" and the operator name is left empty, hence the double space.
            Assert.Equal({"F-1 Search Closing Ann 02:15", "F-2 (Not Found) (Not Found)  00:05"},
                         rows.Select(Function(r) $"{r.FileNumber.Trim} {r.ActivityName} {r.GroupName} {r.UserName} {r.ElapsedTimePretty}"))
            Assert.Equal(#3/2/2026 12:06:15 AM#, rows(0).StartDate)
        End Using
    End Sub

    <Fact>
    Public Sub RebuildKeepsTheLiveEntriesAndGivesAnEmptyElapsedOneMinute()
        Dim ts As New TsDataDAL(dataPath, engine)
        Assert.True(ts.AddRecord(Entry("F-1", 7, 1, "03/02/2026", 90000, 0)))
        Assert.True(ts.AddRecord(Entry("F-2", 7, 1, "03/02/2026", 100000, 30)))
        ' Id 1 is the first entry added, the one with zero elapsed, so only F-2 is live when the
        ' rebuild runs.
        Assert.True(ts.DeleteRecord(1))
        Dim temp = company & "\TEMP\"
        Directory.CreateDirectory(temp)
        ' The rebuild is given TEMP as its work folder, and DATA\BACKUP must already exist for the
        ' old table's copy.
        Directory.CreateDirectory(dataPath & "BACKUP")

        Assert.True(ts.RebuildTsData(dataPath, temp))
        Assert.True(File.Exists(dataPath & "BACKUP\TsData.DBF"))
        ' With empty filters every row is read back: only F-2, with its id 2 and its 30 minutes
        ' unchanged.
        Assert.Equal({"F-2 2 30"}, ts.GetRecord("", 0, 0, "", "").Select(Function(e) $"{e.tsFileNo.Trim} {e.tsDataId} {e.tsElapsed}"))
    End Sub
End Class
